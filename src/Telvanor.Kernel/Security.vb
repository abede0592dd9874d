Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Telvanor.Security

    ''' <summary>
    ''' AES with a key derived from a fixed phrase: it guards the connection string and the mail and
    ''' user passwords written to the settings and the database. Output is Base64 with the IV first.
    ''' </summary>
    Public Class Encryptor
        Implements IDisposable

        Private ReadOnly _aes As Aes = Aes.Create()

        Public Sub New()
            Using loKey As New Rfc2898DeriveBytes("Telvanor.Kernel.Encryptor", Encoding.UTF8.GetBytes("Telvanor.Salt"), 1000)
                _aes.Key = loKey.GetBytes(32)
            End Using
        End Sub

        Public Function Encrypt(tcText As String) As String
            _aes.GenerateIV()
            Using loStream As New MemoryStream()
                loStream.Write(_aes.IV, 0, 16)
                Using loCrypto As New CryptoStream(loStream, _aes.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim laData As Byte() = Encoding.UTF8.GetBytes(If(tcText, String.Empty))
                    loCrypto.Write(laData, 0, laData.Length)
                End Using
                Return Convert.ToBase64String(loStream.ToArray())
            End Using
        End Function

        Public Function Decrypt(tcText As String) As String
            Dim laData As Byte() = Convert.FromBase64String(tcText)
            Using loCrypto As New CryptoStream(New MemoryStream(laData, 16, laData.Length - 16), _aes.CreateDecryptor(_aes.Key, laData.Take(16).ToArray()), CryptoStreamMode.Read)
                Using loReader As New StreamReader(loCrypto, Encoding.UTF8)
                    Return loReader.ReadToEnd()
                End Using
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _aes.Dispose()
        End Sub
    End Class

End Namespace
