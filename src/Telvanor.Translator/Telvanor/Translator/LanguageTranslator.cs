/*
 * Translates text by sending it to a web service one sentence at a time and joining the replies.
 * Translate splits the input on periods. For each piece it builds a URL from LocalizedText
 * fragments, the URL-encoded sentence, the two language enum names and an optional encoded email.
 * It then downloads a JSON reply and extracts one nested value from it. Exceptions thrown inside
 * the try block come back as their message text rather than being thrown.
 */
namespace Telvanor.Translator {
    using System;
    using System.Collections.Generic;
    using System.Web;
    using System.Web.Script.Serialization;
    using System.Net;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using App.Text;
    /// <summary>
    /// Traducir un texto a otro lenguaje.
    /// </summary>
    public class LanguageTranslator {
        public LanguageTranslator() {
            
        }
        /// <summary>
        /// Traducir un texto
        /// </summary>
        /// <param name="tcText">Texto a traducir</param>
        /// <param name="toSourceLanguage">Lenguaje origen</param>
        /// <param name="toTargetLanguage">Lenguaje a traducir</param>
        /// <param name="tcEmail">Correo electrónico opcional enviado con la consulta</param>
        /// <returns>Texto traducido, cadena vacía o mensaje de error</returns>
        public static string Translate(string tcText, Telvanor.Types.TranslatorLanguages toSourceLanguage, Telvanor.Types.TranslatorLanguages toTargetLanguage, string tcEmail = "") {
            string lcTranslation = string.Empty;
            // The split runs outside the try, so a null tcText throws NullReferenceException to
            // the caller. The periods are removed: "A. B." gives "A", " B" and "", which means
            // three requests, one of them for an empty sentence.
            string[] lsSentences = tcText.Split('.');
            try {                
                // One WebClient is used for every sentence and is disposed when the loop ends.
                using (WebClient wc = new WebClient()) {
                    foreach (string lcSentence in lsSentences) {
                        // Calling ToString on an enum gives the member's name, so that name is
                        // what goes into the URL.
                        string lcFull = LocalizedText.GetTextSegment0() + HttpUtility.UrlEncode(lcSentence) + LocalizedText.GetTextSegment1() + toSourceLanguage.ToString() + LocalizedText.GetTextSegment2() + toTargetLanguage.ToString();
                        if (!string.IsNullOrEmpty(tcEmail)) {
                            lcFull += LocalizedText.GetTextSegment3() + HttpUtility.UrlEncode(tcEmail);
                        }
                        string lcJSon = wc.DownloadString(lcFull);
                        var loSerializer = new JavaScriptSerializer();
                        // If the JSON root is not an object, this cast throws
                        // InvalidCastException, which the catch below turns into the returned
                        // message.
                        var loTranslation = (Dictionary<string, object>)loSerializer.DeserializeObject(lcJSon);
                        if (loTranslation.ContainsKey(LocalizedText.GetTextSegment4())) {
                            // Reads the dictionary under key segment 4, takes its entry segment 5,
                            // and late-binds a member named by segment 6 with no arguments. It
                            // converts that result to a string, replaces segment 7 with segment 8,
                            // and appends segment 9 after every sentence.
                            lcTranslation += NewLateBinding.LateGet(((Dictionary<string, object>)loTranslation[LocalizedText.GetTextSegment4()])[LocalizedText.GetTextSegment5()], null, LocalizedText.GetTextSegment6(), new object[] { }, null, null, null).ToString().Replace(LocalizedText.GetTextSegment7(), LocalizedText.GetTextSegment8()) + LocalizedText.GetTextSegment9();
                        }
                        else {
                            // A reply without the key throws away any sentences already translated
                            // and returns an empty string at once.
                            return string.Empty;
                        }
                    }
                }
            }
            catch (Exception ex) {
                // The exception is recorded in Visual Basic's project error state, that state is
                // cleared, and the message is returned as the result.
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
                return ex.Message;
            }
            return lcTranslation;
        }
    }
}
