''' <summary>
''' Creates an object of a named class at run time from an assembly given by its file name. The
''' assembly is first sought among those already loaded in the current application domain, then
''' loaded from that file in the application base directory, and last loaded by its name without
''' ".dll". The constructor is chosen from the runtime types of the arguments supplied. The constant
''' classes hold the assembly file names and namespace-qualified class names that callers pass in as
''' those two strings.
''' </summary>
Public Class ObjectFactory

    ''' <summary>
    ''' Tạo ra đối tượng 
    ''' </summary>
    Public Shared Function CreateObject(ByVal tcAssemblyDLL As String, ByVal tcClassName As String _
                                        , Optional ByVal toParamArray As Object() = Nothing) As Object
        Dim lObject As Object = Nothing

        If IsNothing(lObject) Then
            'lấy assembly
            Dim aAssembly As System.Reflection.Assembly = Nothing
            For Each loAssembly As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                ' Matches by prefix of the full name after stripping ".dll", so
                ' "Telvanor.Forms.dll" becomes "Telvanor.Forms" and matches a full name that
                ' starts "Telvanor.Forms".
                If loAssembly.FullName.StartsWith(Replace(tcAssemblyDLL, ".dll", "")) = True Then
                    ' Both branches require the name to end in ".dll", so a name without that
                    ' suffix never takes a loaded assembly and goes on to loading.
                    If tcAssemblyDLL.EndsWith(".dll") = True And _
                        loAssembly.ExportedTypes.Count > 0 Then
                        aAssembly = loAssembly
                        Exit For
                    ElseIf tcAssemblyDLL.EndsWith(".dll") = True Then
                        aAssembly = loAssembly
                        Exit For
                    End If
                End If
            Next

            If aAssembly Is Nothing Then
                'load file dll chứa chương trình
                Dim lcPathDLL As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, tcAssemblyDLL)
                If System.IO.File.Exists(lcPathDLL) Then
                    aAssembly = System.Reflection.Assembly.LoadFrom(lcPathDLL)
                Else
                    ' Loads by display name, e.g. "Telvanor.Mail.dll" gives "Telvanor.Mail".
                    aAssembly = AppDomain.CurrentDomain.Load(Split(tcAssemblyDLL, ".dll")(0))
                    If aAssembly Is Nothing _
                    Then Throw New Exception(tcAssemblyDLL & " does not exist")
                End If
            End If

            ' Needs the namespace-qualified name, as in the CLASSES_ constants; returns Nothing
            ' when the type is not found.
            Dim tpType As Type = aAssembly.GetType(tcClassName)
            'Gọi tên hàm khởi tạo 
            If IsNothing(toParamArray) Then
                Dim paramsType As Type() = {}
                ' With no arguments, the public parameterless constructor is called.
                lObject = tpType.GetConstructor(paramsType).Invoke(New Object() {})
            Else
                Dim paramsType As Type() = {}
                ' Builds the constructor signature from each argument's runtime type, e.g. {"x",
                ' 5} gives {String, Integer}; a Nothing argument leaves a Nothing entry.
                For intI As Integer = 0 To toParamArray.Length - 1
                    ReDim Preserve paramsType(intI)
                    paramsType(intI) = toParamArray(intI)?.GetType
                Next
                ' An argument of Nothing has no type to look the constructor up by, so the binder
                ' picks one that takes it.
                lObject = If(paramsType.Contains(Nothing), Activator.CreateInstance(tpType, toParamArray), tpType.GetConstructor(paramsType).Invoke(toParamArray))
            End If
        End If

        ' Returned as Object, so callers cast to the type they asked for.
        Return lObject
    End Function

End Class

''' <summary>
''' Full names of form classes, for use as tcClassName together with ASSEMBLY_FORMS.
''' </summary>
Public Class CLASSES_FORMS
    Public Const CLASS_ACTIVATION_WIZARD_FORM As String = "Telvanor.Forms.frmActivationWizard"
    Public Const CLASS_MESSAGEBOX_FORM As String = "Telvanor.Forms.frmMessagebox"
    Public Const CLASS_MYSQL_CLIENT_WIZARD_FORM As String = "Telvanor.Forms.frmMySQLClientWizard"
    Public Const CLASS_MYSQL_SERVER_WIZARD_FORM As String = "Telvanor.Forms.frmMySQLServerWizard"
    Public Const CLASS_MYSQL_WEB_SERVER_WIZARD_FORM As String = "Telvanor.Forms.frmMySQLWebServerWizard"
    Public Const CLASS_NOTIFICATION_FORM As String = "Telvanor.Forms.frmNotification"
    Public Const CLASS_PROGRESS_FORM As String = "Telvanor.Forms.frmProgress"
    Public Const CLASS_SCANNING_WIZARD_FORM As String = "Telvanor.Forms.frmScanningWizard"
End Class

''' <summary>
''' Control class names, used with ASSEMBLY_CONTROLS.
''' </summary>
Public Class CLASSES_CONTROLS
    Public Const CLASS_TASKFORGRID As String = "Telvanor.Controls.TaskForGrid"
End Class

Public Class CLASSES_LOGS
    Public Const CLASS_LOGGER As String = "Telvanor.Logs.Logger"
End Class

Public Class CLASSES_KERNEL
    Public Const CLASS_APP As String = "Telvanor.Kernel.App"
End Class

Public Class CLASSES_MAIL
    Public Const CLASS_MAILER As String = "Telvanor.Mail.Mailer"
End Class

''' <summary>
''' File names passed as tcAssemblyDLL; the ".dll" suffix is stripped for name matching and kept for
''' the file path.
''' </summary>
Public Class TELVANOR_ASSEMBLY
    Public Const ASSEMBLY_BUSINESS_OBJECTS As String = "Telvanor.BusinessObjects.dll"
    Public Const ASSEMBLY_CONTROLS As String = "Telvanor.Controls.dll"
    Public Const ASSEMBLY_FORMS As String = "Telvanor.Forms.dll"
    Public Const ASSEMBLY_KERNEL As String = "Telvanor.Kernel.dll"
    Public Const ASSEMBLY_LOGS As String = "Telvanor.Logs.dll"
    Public Const ASSEMBLY_MAIL As String = "Telvanor.Mail.dll"
End Class

''' <summary>
''' Business object class names, used with ASSEMBLY_BUSINESS_OBJECTS.
''' </summary>
Public Class CLASSES_BUSINESS_OBJECTS
    Public Const CLASS_CATEGORIES As String = "Telvanor.BusinessObjects.Categories"
    Public Const CLASS_CATEGORY As String = "Telvanor.BusinessObjects.Category"
    Public Const CLASS_DOCUMENT As String = "Telvanor.BusinessObjects.Document"
    Public Const CLASS_DOCUMENTS As String = "Telvanor.BusinessObjects.Documents"
    Public Const CLASS_RULE As String = "Telvanor.BusinessObjects.Rule"
    Public Const CLASS_RULES As String = "Telvanor.BusinessObjects.Rules"
    Public Const CLASS_STATUSES As String = "Telvanor.BusinessObjects.Statuses"
    Public Const CLASS_TASK As String = "Telvanor.BusinessObjects.Task"
    Public Const CLASS_TASKS As String = "Telvanor.BusinessObjects.Tasks"
End Class
