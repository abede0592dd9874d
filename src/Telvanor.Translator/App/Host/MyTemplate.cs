/*
 * Provides the Visual Basic "My" objects for this assembly: the application, computer, user, form
 * and web service accessors, a shared settings instance and a lazily built resource manager. Each
 * MyProject property hands off to a static ContextObjectProvider, which creates its object on the
 * first read and returns that same object on later reads within the same ContextValue context.
 * MyForms creates form instances on demand and refuses to re-enter construction of a form type on
 * the same thread, taking its error messages from LocalizedText. No call order is required,
 * because every accessor builds what it returns when it is first read.
 */
namespace App.Host {
    using System;
    using System.Collections;
    using System.ComponentModel;
    using System.ComponentModel.Design;
    using System.Configuration;
    using System.Diagnostics;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic.ApplicationServices;
    using Microsoft.VisualBasic.Devices;
    using Microsoft.VisualBasic.MyServices.Internal;
    using System.CodeDom.Compiler;
    using App.Text;
    /// <summary>
    /// The application object for the application.
    /// </summary>
    [
    EditorBrowsable(EditorBrowsableState.Never),
    GeneratedCode("MyTemplate", "11.0.0.0")
    ]
    internal class MyApplication : ApplicationBase {
        public MyApplication() {}
    }
    [
    EditorBrowsable(EditorBrowsableState.Never),
    GeneratedCode("MyTemplate", "11.0.0.0")
    ]
    internal class MyComputer : Computer {
        [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
        public MyComputer() {}
    }
    [
    StandardModule(),
    HideModuleName(),
    GeneratedCode("MyTemplate", "11.0.0.0")
    ]
    internal sealed class MyProject {
        /// <summary>
        /// These providers are static, so they are shared by every caller in the assembly. Each one
        /// keeps its instance in its own ContextValue.
        /// </summary>
        private static readonly ContextObjectProvider<MyComputer> computerProvider = new ContextObjectProvider<MyComputer>();
        private static readonly ContextObjectProvider<MyApplication> applicationProvider = new ContextObjectProvider<MyApplication>();
        private static readonly ContextObjectProvider<User> userProvider = new ContextObjectProvider<User>();
        private static ContextObjectProvider<MyForms> formsProvider = new ContextObjectProvider<MyForms>();
        private static readonly ContextObjectProvider<MyWebServices> webServicesProvider = new ContextObjectProvider<MyWebServices>();
        [HelpKeyword("My.Computer"), DebuggerHidden()]
        internal static MyComputer Computer {
            get {
                // The first read creates a MyComputer, and later reads in the same context return
                // that same object.
                return MyProject.computerProvider.GetInstance();
            }
        }
        [HelpKeyword("My.Application"), DebuggerHidden()]
        internal static MyApplication Application {
            get {
                return MyProject.applicationProvider.GetInstance();
            }
        }
        [HelpKeyword("My.User"), DebuggerHidden()]
        internal static User User {
            get {
                return MyProject.userProvider.GetInstance();
            }
        }
        [HelpKeyword("My.Forms"), DebuggerHidden()]
        internal static MyForms Forms {
            get {
                return MyProject.formsProvider.GetInstance();
            }
        }
        [HelpKeyword("My.WebServices"), DebuggerHidden()]
        internal static MyWebServices WebServices {
            get {
                return MyProject.webServicesProvider.GetInstance();
            }
        }
        /// <summary>
        /// The attribute names the Form base type and the create and dispose methods that the
        /// Visual Basic form grouping calls for each form type.
        /// </summary>
        [MyGroupCollection("System.Windows.Forms.Form", "Create__Instance__", "Dispose__Instance__", "My.MyProject.Forms"), EditorBrowsable(EditorBrowsableState.Never)]
        internal sealed class MyForms {
            [ThreadStatic()]
            private static Hashtable formBeingCreated;
            [DebuggerHidden()]
            private static T Create__Instance__<T>(T o) where T : Form, new() {
                // This local function is used as an exception filter. It records the exception
                // with ProjectData and always returns true, so the filter's outcome depends only
                // on the InnerException check, and it runs before the finally block.
                bool SetProjectError(Exception exception) {
                    ProjectData.SetProjectError(exception);
                    return true;
                }
                T instance;
                // A disposed form is treated the same as null and is replaced with a new instance.
                if (((o != null)) && !o.IsDisposed) {
                    instance = o;
                }
                else {
                    if (MyProject.MyForms.formBeingCreated != null) {
                        if (MyProject.MyForms.formBeingCreated.ContainsKey(typeof(T))) {
                            throw new InvalidOperationException(Utils.GetResourceString(LocalizedText.GetTextSegment10()));
                        }
                    }
                    else {
                        MyProject.MyForms.formBeingCreated = new Hashtable();
                    }
                    // Add would throw on a duplicate key, but the ContainsKey check above has
                    // already ruled that case out.
                    MyProject.MyForms.formBeingCreated.Add(typeof(T), null);
                    try {
                        instance = Activator.CreateInstance<T>();
                    }
                    catch (System.Reflection.TargetInvocationException ex) when (SetProjectError(ex) && ex.InnerException != null) {
                        throw new InvalidOperationException(Utils.GetResourceString(LocalizedText.GetTextSegment11(), ex.InnerException.Message), ex.InnerException);
                    }
                    finally {
                        // The finally block removes the type whether construction succeeded or
                        // threw, so a form that failed can be created again later.
                        MyProject.MyForms.formBeingCreated.Remove(typeof(T));
                    }
                }
                return instance;
            }
            [DebuggerHidden()]
            private void Dispose__Instance__<T>(ref T o) where T : Form {
                o.Dispose();
                o = default(T);
            }
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public MyForms() {
            }
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override bool Equals(object o) {
                return base.Equals(o);
            }
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override int GetHashCode() {
                return base.GetHashCode();
            }
            [EditorBrowsable(EditorBrowsableState.Never)]
            internal Type GetMyFormsType() {
                return typeof(MyProject.MyForms);
            }
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override string ToString() {
                return base.ToString();
            }
        }
        [MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", ""), EditorBrowsable(EditorBrowsableState.Never)]
        internal sealed class MyWebServices {
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public override bool Equals(object o) {
                return base.Equals(o);
            }
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public override int GetHashCode() {
                return base.GetHashCode();
            }
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            internal Type GetMyWebServicesType() {
                return typeof(MyProject.MyWebServices);
            }
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public override string ToString() {
                return base.ToString();
            }
            [DebuggerHidden()]
            private static T Create__Instance__<T>(T o) where T : new() {
                if (o == null) {
                    return Activator.CreateInstance<T>();
                }
                else {
                    return o;
                }
            }
            [DebuggerHidden()]
            private void Dispose__Instance__<T>(ref T o) {
                // This only clears the reference. The proxy object is not disposed here.
                o = default(T);
            }
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public MyWebServices() {
            }
        }
        [EditorBrowsable(EditorBrowsableState.Never), ComVisible(false)]
        internal sealed class ContextObjectProvider<T> where T : new() {
            private readonly ContextValue<T> _Context;
            [EditorBrowsable(EditorBrowsableState.Never), DebuggerHidden()]
            public ContextObjectProvider() {
                this._Context = new ContextValue<T>();
            }
            [DebuggerHidden()]
            internal T GetInstance() {
                T Instance = this._Context.Value;
                // On the first call Value is null, so a new T is created and stored. A second call
                // in the same context finds it and returns the same object.
                if (Instance == null) {
                    Instance = this._Context.Value = Activator.CreateInstance<T>();
                }
                return Instance;
            }
        }
    }
    /// <summary>
    /// Generated designer application settings base
    /// </summary>
    [
    GeneratedCode("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"),
    EditorBrowsable(EditorBrowsableState.Advanced)
    ]
    internal sealed class AppSettings : ApplicationSettingsBase {
        /// <summary>
        /// This is created once, when the type is initialized, and wrapped by
        /// SettingsBase.Synchronized. Every caller gets this single wrapper.
        /// </summary>
        private static AppSettings defaultInstance = ((AppSettings)(SettingsBase.Synchronized(new AppSettings())));
        public AppSettings() {
        }
        public static AppSettings GetDefaultInstance() {
            return defaultInstance;
        }
    }
    [
    StandardModule(),
    HideModuleName(),
    DebuggerNonUserCode()
    ]
    internal sealed class MySettingsModule {
        [HelpKeyword("My.Settings")]
        internal static AppSettings MySettings {
            get {
                // Returns the same default instance on every call.
                return global::App.Host.AppSettings.GetDefaultInstance();
            }
        }
    }
    /// <summary>
    ///   A strongly-typed resource class, for looking up localized strings, etc.
    /// </summary>
    // This class was auto-generated by the StronglyTypedResourceBuilder
    // class via a tool like ResGen or Visual Studio.
    // To add or remove a member, edit your .ResX file then rerun ResGen
    // with the /str option, or rebuild your VS project.
    [
    GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),
    DebuggerNonUserCode(),
    HideModuleName(),
    StandardModule()
    ]
    internal sealed class Resources {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        /// <summary>
        ///   Returns the cached ResourceManager instance used by this class.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager {
            get {
                // The manager is created on the first access, for the base name shown, and it
                // looks up resources in this class's own assembly. Later reads reuse the cached
                // manager.
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("Telvanor.Translator.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        /// <summary>
        ///   Overrides the current thread's CurrentUICulture property for all
        ///   resource lookups using this strongly typed resource class.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture {
            get {
                // This stays null until something sets it.
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
    }
}
