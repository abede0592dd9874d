' Loads and saves the application's settings in an INI file next to the executing assembly, and
' runs a periodic license check. When the file has too few sections for the current app type,
' LoadConfiguration builds them, usually through a modal wizard, and writes them out with the
' connection string and email password encrypted. It then fills the public fields from the file.
' Save writes those fields back into whichever sections the file already holds. A timer starts a
' BackgroundWorker, and the worker's completion handler counts failed validations and can set
' GlobalInstances.StopApp.
Imports Telvanor.Types
Imports IniParser
Imports IniParser.Model
Imports Microsoft.Win32
Imports Telvanor.Security
Imports Telvanor.Languages
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports k = Krypton.Toolkit
Imports r = Telvanor.Reflection.Reflection

Partial Public Class Configurator
    ''' <summary>
    ''' LoadConfiguration fills these fields and Save writes them back; which ones get values
    ''' depends on App.GetAppType(), so the rest stay Nothing for the other app types.
    ''' </summary>
    Public ConnectionString As String
    Public EmailPassword As String
    Public EmailAddress As String
    Public ImageMagick As String
    Public ImapPort As String
    Public ImapServer As String
    Public InputDirectory As String
    Public IP As String
    Public Language As Telvanor.Languages.Languages
    Public LibreOffice As String
    Public OutputDirectory As String
    ''' <summary>
    ''' Used when the INI has no palette key or when the constructor skips loading.
    ''' </summary>
    Public Palette As k.PaletteModeManager = k.PaletteModeManager.Microsoft365Blue
    Public PaletteCustomName As String = String.Empty
    Public Port As String
    Public SmtpPort As String
    Public SmtpServer As String
    ''' <summary>
    ''' Ticks every 60,000 ms (once a minute) and starts disabled; each tick may start
    ''' _LicenseValidator.
    ''' </summary>
    Private WithEvents _LicenseTimer As New Timer() With {.Interval = 60000, .Enabled = False}
    Private WithEvents _LicenseValidator As BackgroundWorker = New BackgroundWorker
    ''' <summary>
    ''' Counts consecutive ErrorConnection results; a Valid result resets it to 0.
    ''' </summary>
    Private _LicenseIteration As Integer = 0
    ''' <summary>
    ''' Far-past sentinel, so the first tick always passes the one-hour check in _LicenseTimer_Tick;
    ''' it is restored after a connection error to force a retry on the next tick.
    ''' </summary>
    Private _LastLicenseSuccessfulValidation As DateTime = New DateTime(1800, 1, 1)
    ''' <summary>
    ''' DoWork writes this on the worker thread, and RunWorkerCompleted reads it after the work has
    ''' finished.
    ''' </summary>
    Private _LicenseStatus As LicenseStatus
    Private Function GetCurrentDirectory() As String
        ' CodeBase is a URI string, not a file path; the two Replace calls rewrite it before
        ' GetDirectoryName keeps only the folder, so the INI is found beside the assembly whatever
        ' the process working directory is.
        Return Path.GetDirectoryName(Assembly.GetExecutingAssembly().CodeBase.Replace(a.t.ct(), a.t.cu()).Replace(a.t.cv(), a.t.cw()))
    End Function

    Private Sub LoadConfiguration()
        Dim parser As New IniParser.FileIniDataParser()
        Dim IniPath As String = Path.Combine(GetCurrentDirectory(), a.t.cx())
        ' Creating and closing an empty file lets parser.ReadFile succeed on first run; the empty
        ' file has 0 sections, which sends each app type into its setup branch below.
        If Not File.Exists(IniPath) Then
            File.CreateText(IniPath).Close()
        End If
        Dim data As IniData = parser.ReadFile(IniPath)
        ' Worked example: Server setup adds the a.t.cy, a.t.db, a.t.dh and a.t.dk sections, 4 in
        ' all, so on the next start the count is no longer below 4 and the wizard is skipped.
        ' Client and Screenshot each add 2 sections, hence their threshold of 2.
        If data.Sections.Count < 4 And App.GetAppType() = AppType.Server Then
            data.Sections.AddSection(a.t.cy())
            ' SetCultureInfo also sets GlobalInstances.Language; the enum name it returns is what
            ' gets stored.
            Dim systemLanguage As String = SetCultureInfo()
            data.Sections(a.t.cy()).AddKey(a.t.cz(), systemLanguage)
            Dim m As r.Telvanor.Forms.__mysqlserverwizardform = ObjectFactory.ObjectFactory.CreateObject(a.t.cr(), a.t.da, Nothing)
            If CType(m, Form).ShowDialog() = DialogResult.OK Then
                Dim c As r.Telvanor.Forms.__mysqlserverwizardform = m
                Dim Server As String = c.__GetServer()
                Dim Login As String = c.__GetLogin()
                Dim Password As String = c.__GetPassword()
                data.Sections.AddSection(a.t.db)
                Using enc As New Encryptor
                    ' Server, login and password are joined with fixed a.t pieces and encrypted as
                    ' one string, so none of them is written in plain text.
                    Dim encryptedConnectionString As String = enc.Encrypt($"{a.t.dd}{Server}{a.t.de}{Login}{a.t.df}{Password}{a.t.dg}")
                    data.Sections(a.t.db).AddKey(a.t.dc, encryptedConnectionString)
                End Using
                data.Sections.AddSection(a.t.dh)
                data.Sections(a.t.dh).AddKey(a.t.di, c.__GetInputDirectory)
                data.Sections(a.t.dh).AddKey(a.t.dj, c.__GetOutputDirectory)
                data.Sections.AddSection(a.t.dk)
                data.Sections(a.t.dk).AddKey(a.t.dl, c.__GetEmailAddress)
                Using enc As New Encryptor
                    data.Sections(a.t.dk).AddKey(a.t.dm, enc.Encrypt(c.__GetEmailPassword))
                End Using
                data.Sections(a.t.dk).AddKey(a.t.dn, c.__GetSmtpServer)
                data.Sections(a.t.dk).AddKey(a.t.dp, c.__GetSmtpPort)
                data.Sections(a.t.dk).AddKey(a.t.dq, c.__GetImapServer)
                data.Sections(a.t.dk).AddKey(a.t.dr, c.__GetImapPort)
                CType(m, Form).Dispose()
                ' Nothing reaches disk until every key has been added, so the file is written only
                ' after the whole setup is in memory.
                parser.WriteFile(IniPath, data, Encoding.UTF8)
                c = Nothing
            Else
                ' Cancelling deletes the stub file so the next start runs the wizard again; Exit
                ' Sub keeps the code below from reading sections that were never written.
                File.Delete(IniPath)
                GlobalInstances.StopApp = True
                Application.Exit()
                Exit Sub
            End If
        End If
        ' Same flow as the Server branch, but a WebServer stores the a.t.dt and a.t.dw sections
        ' instead of folder and email settings.
        If data.Sections.Count < 4 And App.GetAppType() = AppType.WebServer Then
            data.Sections.AddSection(a.t.cy())
            Dim systemLanguage As String = SetCultureInfo()
            data.Sections(a.t.cy()).AddKey(a.t.cz(), systemLanguage)
            Dim m As r.Telvanor.Forms.__mysqlwebserverwizardform = ObjectFactory.ObjectFactory.CreateObject(a.t.cr(), a.t.ds, Nothing)
            If CType(m, Form).ShowDialog() = DialogResult.OK Then
                Dim c As r.Telvanor.Forms.__mysqlwebserverwizardform = m
                Dim Server As String = c.__GetServer()
                Dim Login As String = c.__GetLogin()
                Dim Password As String = c.__GetPassword()
                data.Sections.AddSection(a.t.db)
                Using enc As New Encryptor
                    Dim encryptedConnectionString As String = enc.Encrypt($"{a.t.dd}{Server}{a.t.de}{Login}{a.t.df}{Password}{a.t.dg}")
                    data.Sections(a.t.db).AddKey(a.t.dc, encryptedConnectionString)
                End Using
                data.Sections.AddSection(a.t.dt)
                data.Sections(a.t.dt).AddKey(a.t.du, c.__GetIP)
                data.Sections(a.t.dt).AddKey(a.t.dv, c.__GetPort)
                data.Sections.AddSection(a.t.dw)
                data.Sections(a.t.dw).AddKey(a.t.dx, c.__GetLibreOffice)
                data.Sections(a.t.dw).AddKey(a.t.dy, c.__GetImageMagick)
                CType(m, Form).Dispose()
                parser.WriteFile(IniPath, data, Encoding.UTF8)
                c = Nothing
            Else
                File.Delete(IniPath)
                GlobalInstances.StopApp = True
                Application.Exit()
                Exit Sub
            End If
        End If
        ' Client setup stores only the language and connection-string sections, so its threshold
        ' is 2 rather than 4.
        If data.Sections.Count < 2 And App.GetAppType() = AppType.Client Then
            data.Sections.AddSection(a.t.cy())
            Dim systemLanguage As String = SetCultureInfo()
            data.Sections(a.t.cy()).AddKey(a.t.cz(), systemLanguage)
            Dim m As r.Telvanor.Forms.__mysqlclientwizardform = ObjectFactory.ObjectFactory.CreateObject(a.t.cr(), a.t.dz, Nothing)
            If CType(m, Form).ShowDialog() = DialogResult.OK Then
                Dim Server As String = m.__GetServer()
                Dim Login As String = m.__GetLogin()
                Dim Password As String = m.__GetPassword()
                data.Sections.AddSection(a.t.db)
                Using enc As New Encryptor
                    Dim encryptedConnectionString As String = enc.Encrypt($"{a.t.dd}{Server}{a.t.de}{Login}{a.t.df}{Password}{a.t.dg}")
                    data.Sections(a.t.db).AddKey(a.t.dc, encryptedConnectionString)
                End Using
                CType(m, Form).Dispose()
                parser.WriteFile(IniPath, data, Encoding.UTF8)
            Else
                File.Delete(IniPath)
                GlobalInstances.StopApp = True
                Application.Exit()
                Exit Sub
            End If
        End If
        ' Screenshot setup shows no wizard and writes both folder keys directly.
        If data.Sections.Count < 2 And App.GetAppType() = AppType.Screenshot Then
            data.Sections.AddSection(a.t.cy())
            Dim systemLanguage As String = SetCultureInfo()
            data.Sections(a.t.cy()).AddKey(a.t.cz(), systemLanguage)
            data.Sections.AddSection(a.t.dh)
            data.Sections(a.t.dh).AddKey(a.t.di, a.t.cu())
            data.Sections(a.t.dh).AddKey(a.t.dj, a.t.cu())
            parser.WriteFile(IniPath, data, Encoding.UTF8)
        End If
        Try
            ' Enum.Parse throws on a missing or unknown language name, and a missing section or
            ' key fails when .Value is read; either case lands in the Catch below.
            Language = CType([Enum].Parse(GetType(Languages.Languages), data.Sections(a.t.cy).GetKeyData(a.t.cz).Value), Telvanor.Languages.Languages)
            ' The palette key is optional and falls back to the default when absent;
            ' PaletteCustomName is read only when a palette key exists.
            If data.Sections(a.t.cy).GetKeyData(a.t.ea) Is Nothing Then
                Palette = k.PaletteModeManager.Microsoft365Blue
            Else
                Palette = [Enum].Parse(GetType(k.PaletteModeManager), data.Sections(a.t.cy).GetKeyData(a.t.ea).Value)
                If data.Sections(a.t.cy).GetKeyData(a.t.eb) IsNot Nothing Then
                    PaletteCustomName = data.Sections(a.t.cy).GetKeyData(a.t.eb).Value
                End If
            End If
            ' Screenshot reads only the input folder, calls CheckLicense and returns early, so it
            ' skips the directory creation step below.
            If App.GetAppType() = AppType.Screenshot Then
                InputDirectory = data.Sections(a.t.dh).GetKeyData(a.t.di).Value
                CheckLicense()
                Exit Sub
            Else
                Using dec As New Encryptor
                    ' a.t.ec is appended after decryption and kept only in memory.
                    ConnectionString = $"{dec.Decrypt(data.Sections(a.t.db).GetKeyData(a.t.dc).Value)}{a.t.ec}"
                End Using
            End If
            If App.GetAppType() = AppType.Server Then
                InputDirectory = data.Sections(a.t.dh).GetKeyData(a.t.di).Value
                OutputDirectory = data.Sections(a.t.dh).GetKeyData(a.t.dj).Value
                EmailAddress = data.Sections(a.t.dk).GetKeyData(a.t.dl).Value
                Using dec As New Encryptor
                    EmailPassword = dec.Decrypt(data.Sections(a.t.dk).GetKeyData(a.t.dm).Value)
                End Using
                SmtpServer = data.Sections(a.t.dk).GetKeyData(a.t.dn).Value
                SmtpPort = data.Sections(a.t.dk).GetKeyData(a.t.dp).Value
                ImapServer = data.Sections(a.t.dk).GetKeyData(a.t.dq).Value
                ImapPort = data.Sections(a.t.dk).GetKeyData(a.t.dr).Value
            End If
            If App.GetAppType() = AppType.WebServer Then
                IP = data.Sections(a.t.dt).GetKeyData(a.t.du).Value
                Port = data.Sections(a.t.dt).GetKeyData(a.t.dv).Value
                LibreOffice = data.Sections(a.t.dw).GetKeyData(a.t.dx).Value
                ImageMagick = data.Sections(a.t.dw).GetKeyData(a.t.dy).Value
            End If
        Catch ex As Exception
            ' Any failure while reading offers a reset. Yes deletes the INI and calls
            ' LoadConfiguration again, which reruns first-time setup. No sets StopApp and returns
            ' without calling Application.Exit.
            Dim msg As String = a.t.ed()
            Dim caption As String = a.t.ee
            Dim Response As Windows.Forms.DialogResult = MsgBox.Show(msg, MessageboxStyle.Error, MessageboxButtonsStyle.YesNo, caption, 0)
            If Response = DialogResult.Yes Then
                If File.Exists(IniPath) Then File.Delete(IniPath)
                ' When this recursive call returns, this call goes on past the Try, so the
                ' directory step and CheckLicense below run here as well.
                LoadConfiguration()
            Else
                GlobalInstances.StopApp = True
                Exit Sub
            End If
        End Try
        Try
            ' Empty paths are skipped, and missing folders are created.
            If Not String.IsNullOrEmpty(InputDirectory) AndAlso Not Directory.Exists(InputDirectory) Then Directory.CreateDirectory(InputDirectory)
            If Not String.IsNullOrEmpty(OutputDirectory) AndAlso Not Directory.Exists(OutputDirectory) Then Directory.CreateDirectory(OutputDirectory)
        Catch ex As Exception
            ' A folder that cannot be created is reported but does not stop loading; the caption
            ' is translated into the language just read.
            Dim transl As Languages.Translator = New Languages.Translator
            Dim caption As String = transl.GetCaption(a.t.ee, Language)
            MsgBox.Show(ex.Message, MessageboxStyle.Error, MessageboxButtonsStyle.OK, caption, 0)
        End Try
        CheckLicense()
    End Sub

    Private Sub _LicenseTimer_Tick(sender As Object, e As EventArgs) Handles _LicenseTimer.Tick
        ' Skips while a validation is still running and for one hour after the last Valid result.
        ' With the one-minute interval, about 59 ticks after a success return early.
        If _LicenseValidator.IsBusy Then Exit Sub
        If Now.Subtract(_LastLicenseSuccessfulValidation).TotalHours < 1 Then Exit Sub
        _LicenseValidator.RunWorkerAsync()
    End Sub

    Private Sub _LicenseValidator_DoWork(sender As Object, e As DoWorkEventArgs) Handles _LicenseValidator.DoWork
        Dim LicenseType As LicenseType = LicenseType.None
        Dim AppCode As String = String.Empty
        ' A Client leaves AppCode empty.
        If App.GetAppType() = AppType.Server Then AppCode = a.t.co()
        If App.GetAppType() = AppType.WebServer Then AppCode = a.t.cp()
        If App.GetAppType() = AppType.Screenshot Then AppCode = a.t.cq()
        ' LicenseType starts as None and is copied to GlobalInstances after validation.
        _LicenseStatus = Licensor.ValidateLicense(LicenseType, AppCode)
        GlobalInstances.LicenseType = LicenseType
    End Sub

    Private Sub _LicenseValidator_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _LicenseValidator.RunWorkerCompleted
        ' The constant is True, so Select Case runs the first Case whose comparison is True, and
        ' each Case acts as an If on _LicenseStatus. Any other status matches no Case and leaves
        ' the counter and timestamp unchanged.
        Const DEBUG_MODE As Boolean = True
        Select Case DEBUG_MODE
            Case _LicenseStatus = Security.LicenseStatus.NotFound
                ' NotFound stops the app and returns before the retry-limit check.
                GlobalInstances.StopApp = True
                MsgBox.Show(a.t.ef(), MessageboxStyle.Error, MessageboxButtonsStyle.OK, a.t.ee, 0)
                Exit Sub
            Case _LicenseStatus = Security.LicenseStatus.ErrorConnection
                _LicenseIteration += 1
                ' Resetting to the sentinel makes the next tick retry at once instead of waiting
                ' an hour.
                _LastLicenseSuccessfulValidation = New DateTime(1800, 1, 1)
            Case _LicenseStatus = Security.LicenseStatus.Valid
                _LicenseIteration = 0
                _LastLicenseSuccessfulValidation = Now()
        End Select
        ' Example: at one attempt per minute, 601 consecutive connection errors (about ten hours)
        ' exceed this limit. The counter is not reset here, so each further error result shows the
        ' message again. The text from a.t.eg has a.t.eh replaced by the app type name.
        If _LicenseIteration > 600 Then
            GlobalInstances.StopApp = True
            Dim s As String = a.t.eg()
            Dim r As String = App.GetAppType().ToString()
            Dim result As String = s.Replace(a.t.eh(), r)
            MsgBox.Show(result, MessageboxStyle.Error, MessageboxButtonsStyle.OK, a.t.ee, 0)
        End If
    End Sub

    Private Function SetCultureInfo() As String
        ' The match is on the exact culture name, and any culture not listed falls back to
        ' English. LoadConfiguration later reads the returned name back with Enum.Parse.
        Select Case System.Globalization.CultureInfo.CurrentUICulture.Name
            Case a.t.ei
                GlobalInstances.Language = Languages.Languages.Italian
            Case a.t.ej
                GlobalInstances.Language = Languages.Languages.Portuguese
            Case a.t.ek
                GlobalInstances.Language = Languages.Languages.Spanish
            Case a.t.el
                GlobalInstances.Language = Languages.Languages.Romanian
            Case Else
                GlobalInstances.Language = Languages.Languages.English
        End Select
        Return GlobalInstances.Language.ToString
    End Function

    Sub New(Optional ByVal DoNotInit As Boolean = False)
        ' Passing True skips loading, so every field keeps its declared default: Nothing, except
        ' Palette and PaletteCustomName.
        If DoNotInit = False Then
            LoadConfiguration()
        End If
    End Sub

    Public Function GetTwainSourceName() As String
        Try
            ' The subkey is opened writable; if it is missing, it is created, disposed and opened
            ' again. A missing value gives an empty string through the GetValue default, and so
            ' does any registry exception.
            Using Key As RegistryKey = Registry.CurrentUser.OpenSubKey(a.t.em(), True)
                If Key Is Nothing Then
                    Registry.CurrentUser.CreateSubKey(a.t.em()).Dispose()
                End If
                Using key2 As RegistryKey = Registry.CurrentUser.OpenSubKey(a.t.em(), True)
                    Return key2.GetValue(a.t.en(), String.Empty).ToString
                End Using
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Public Sub Save()
        Dim parser As New IniParser.FileIniDataParser()
        Dim IniPath As String = Path.Combine(GetCurrentDirectory(), a.t.cx())
        ' Save reads the existing file and updates keys in place, so keys it does not touch
        ' survive. The language section is used without a null check, so Save expects a file that
        ' LoadConfiguration has already set up.
        Dim data As IniData = parser.ReadFile(IniPath)
        Dim k As New KeyData(a.t.cz()) With {
            .Value = Language.ToString
        }
        ' SetKeyData adds the key or replaces its value.
        data.Sections(a.t.cy).SetKeyData(k)
        k = New KeyData(a.t.ea) With {
            .Value = Palette.ToString
        }
        data.Sections(a.t.cy).SetKeyData(k)
        k = New KeyData(a.t.eb) With {
            .Value = PaletteCustomName
        }
        data.Sections(a.t.cy).SetKeyData(k)
        ' An empty connection string, as in Screenshot or after DoNotInit, leaves the stored value
        ' unchanged.
        If Not String.IsNullOrEmpty(ConnectionString) Then
            k = New KeyData(a.t.dc)
            ' Passwords are encrypted again on every save, so plain text never reaches the file. The
            ' a.t.ec suffix that loading appends is left out, so it is not stored twice.
            Using encr As New Encryptor
                k.Value = encr.Encrypt(If(ConnectionString.EndsWith(a.t.ec), ConnectionString.Substring(0, ConnectionString.Length - a.t.ec.Length), ConnectionString))
            End Using
            data.Sections(a.t.db).SetKeyData(k)
        End If
        ' Each optional section is written only if the file already has it, so Save never adds
        ' another app type's sections.
        If data.Sections(a.t.dh) IsNot Nothing Then
            k = New KeyData(a.t.di) With {
                .Value = InputDirectory
            }
            data.Sections(a.t.dh).SetKeyData(k)
            k = New KeyData(a.t.dj) With {
                .Value = OutputDirectory
            }
            data.Sections(a.t.dh).SetKeyData(k)
        End If
        If data.Sections(a.t.dk) IsNot Nothing Then
            k = New KeyData(a.t.dl) With {
                .Value = EmailAddress
            }
            data.Sections(a.t.dk).SetKeyData(k)
            k = New KeyData(a.t.dm)
            Using enc As New Encryptor
                k.Value = enc.Encrypt(EmailPassword)
            End Using
            data.Sections(a.t.dk).SetKeyData(k)
            k = New KeyData(a.t.dn) With {
                .Value = SmtpServer
            }
            data.Sections(a.t.dk).SetKeyData(k)
            k = New KeyData(a.t.dp) With {
                .Value = SmtpPort
            }
            data.Sections(a.t.dk).SetKeyData(k)
            k = New KeyData(a.t.dq) With {
                .Value = ImapServer
            }
            data.Sections(a.t.dk).SetKeyData(k)
            k = New KeyData(a.t.dr) With {
                .Value = ImapPort
            }
            data.Sections(a.t.dk).SetKeyData(k)
        End If
        If data.Sections(a.t.dt) IsNot Nothing Then
            k = New KeyData(a.t.du) With {
                .Value = IP
            }
            data.Sections(a.t.dt).SetKeyData(k)
            k = New KeyData(a.t.dv) With {
                .Value = Port
            }
            data.Sections(a.t.dt).SetKeyData(k)
        End If
        If data.Sections(a.t.dw) IsNot Nothing Then
            k = New KeyData(a.t.dx) With {
                .Value = LibreOffice
            }
            data.Sections(a.t.dw).SetKeyData(k)
            k = New KeyData(a.t.dy) With {
                .Value = ImageMagick
            }
            data.Sections(a.t.dw).SetKeyData(k)
        End If
        parser.WriteFile(IniPath, data)
    End Sub

    Public Function SetTwainSourceName(ByVal tcName As String) As Boolean
        Try
            ' Uses the same create-then-reopen step as GetTwainSourceName; returns True once the
            ' value is written and False on any registry exception.
            Using key2 As RegistryKey = Registry.CurrentUser.OpenSubKey(a.t.em(), True)
                If key2 Is Nothing Then
                    Registry.CurrentUser.CreateSubKey(a.t.em()).Dispose()
                End If
                Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(a.t.em(), True)
                    key.SetValue(a.t.en(), tcName)
                End Using
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
