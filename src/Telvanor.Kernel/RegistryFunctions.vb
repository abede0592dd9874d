' Finds the program registered to open a file by its extension and builds a command line for that
' file. The extension's default value under HKEY_CLASSES_ROOT names a file type, and that type's
' shell\open\command default value gives the command. Any failure makes the function return False.
Imports System.IO
Imports Microsoft.Win32

Public Class RegistryFunctions
    Public Shared Function GetRegisteredApplication(tcParamFileName As String, ByRef tcAppName As String, ByRef tcShellAppName As String) As Boolean
        Dim lcExtension As String = Path.GetExtension(tcParamFileName)
        Dim lcKey As String

        Try
            ' A leading dot is ensured, because the extension keys under HKEY_CLASSES_ROOT start
            ' with one.
            If lcExtension.StartsWith(".") Then
                lcKey = lcExtension
            Else
                lcKey = "." & lcExtension
            End If

            Dim hRegistry As RegistryKey
            Dim hKey As RegistryKey
            Dim lcFile As String
            Dim lcParamName As String

            Try
                hRegistry = Registry.ClassesRoot
                hKey = hRegistry.OpenSubKey(lcKey)
                If hKey Is Nothing Then Return False
                Dim oValue = hKey.GetValue(Nothing)
                If oValue Is Nothing Then hKey.Close() : Return False
                lcFile = oValue.ToString()
                hKey.Close()
            Catch ex As Exception
                Return False
            End Try

            Try
                hKey = hRegistry.OpenSubKey(lcFile & "\shell\open\command")
                If hKey Is Nothing Then Return False
                ' A missing default value makes ToString throw, and the Catch turns that into
                ' False after closing the key.
                lcParamName = hKey.GetValue(Nothing).ToString()
                hKey.Close()
            Catch ex As Exception
                hKey?.Close()
                Return False
            End Try

            Dim lnIndex As Integer = lcParamName.IndexOf("%1")
            ' When %1 appears after the first character, the command is cut before it and the
            ' quoted file path is appended; otherwise the quoted path is appended to the whole
            ' command.
            If lnIndex > 0 Then
                lcParamName = lcParamName.Substring(0, lnIndex)
                tcAppName = lcParamName
                ' The file path is quoted, so a path with spaces stays one argument.
                lcParamName += " " & ControlChars.Quote & tcParamFileName & ControlChars.Quote
                tcShellAppName = lcParamName
            Else
                tcAppName = lcParamName
                tcShellAppName = lcParamName & " " & ControlChars.Quote & tcParamFileName & ControlChars.Quote
            End If

            Return True
        Catch e As Exception
            Return False
        End Try
    End Function
End Class
