Imports System.IO
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Net.Smtp
Imports MailKit.Search
Imports MailKit.Security
Imports MimeKit
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.Mail

''' <summary>
''' Mail in and out with the server, address and password that Configurator holds: IMAP for the
''' incoming documents, SMTP for the rules that send files.
''' </summary>
Public Class Mailer
    Implements __mailer

    Private Function ConnectImap() As ImapClient
        Dim loClient As New ImapClient
        loClient.Connect(GlobalInstances.Configurator.ImapServer, CInt(GlobalInstances.Configurator.ImapPort), SecureSocketOptions.Auto)
        loClient.Authenticate(GlobalInstances.Configurator.EmailAddress, GlobalInstances.Configurator.EmailPassword)
        Return loClient
    End Function

    Private Function ConnectSmtp() As SmtpClient
        Dim loClient As New SmtpClient
        loClient.Connect(GlobalInstances.Configurator.SmtpServer, CInt(GlobalInstances.Configurator.SmtpPort), SecureSocketOptions.Auto)
        ' A server that offers no login takes the mail without one.
        If loClient.Capabilities.HasFlag(SmtpCapabilities.Authentication) Then
            loClient.Authenticate(GlobalInstances.Configurator.EmailAddress, GlobalInstances.Configurator.EmailPassword)
        End If
        Return loClient
    End Function

    ''' <summary>
    ''' True when the client connects and logs in; a failure is logged.
    ''' </summary>
    Private Function CanConnect(toConnect As Func(Of MailService)) As Boolean
        Try
            Using loClient As MailService = toConnect()
                loClient.Disconnect(True)
            End Using
            Return True
        Catch ex As Exception
            GlobalInstances.Logger.__Write(ex.Message, MessageType.Debug)
            Return False
        End Try
    End Function

    Public Function __CheckImapServerSettings() As Boolean Implements __mailer.__CheckImapServerSettings
        Return CanConnect(AddressOf ConnectImap)
    End Function

    Public Function __CheckSmtpServerSettings() As Boolean Implements __mailer.__CheckSmtpServerSettings
        Return CanConnect(AddressOf ConnectSmtp)
    End Function

    ''' <summary>
    ''' Queues the attachments of every unread message in the inbox, one group per message with
    ''' the sender as comment, and marks the message read.
    ''' </summary>
    Public Sub __CheckMails() Implements __mailer.__CheckMails
        Try
            Using loClient As ImapClient = ConnectImap()
                loClient.Inbox.Open(FolderAccess.ReadWrite)
                For Each loUid As UniqueId In loClient.Inbox.Search(SearchQuery.NotSeen)
                    Dim loMessage As MimeMessage = loClient.Inbox.GetMessage(loUid)
                    Dim lcGroupId As String = Guid.NewGuid.ToString
                    Dim lcDirectory As String = Path.Combine(Path.GetTempPath(), lcGroupId)
                    Directory.CreateDirectory(lcDirectory)
                    For Each loPart As MimePart In loMessage.Attachments.OfType(Of MimePart)()
                        Dim lcFile As String = Path.Combine(lcDirectory, Path.GetFileName(loPart.FileName))
                        Using loStream As FileStream = File.Create(lcFile)
                            loPart.Content.DecodeTo(loStream)
                        End Using
                        FileExecutor.AddDocumentToQueue(lcFile, lcGroupId, True, loMessage.From.ToString())
                    Next
                    loClient.Inbox.AddFlags(loUid, MessageFlags.Seen, True)
                Next
                loClient.Disconnect(True)
            End Using
        Catch ex As Exception
            GlobalInstances.Logger.__Write(ex.Message & vbCrLf & ex.StackTrace, MessageType.Critical)
        End Try
    End Sub

    Public Sub __SendMail(tcRecipient As String, tcSubject As String, lcAttachmentFile As String) Implements __mailer.__SendMail
        Dim loBuilder As New BodyBuilder
        loBuilder.Attachments.Add(lcAttachmentFile)
        Dim loMessage As New MimeMessage
        loMessage.From.Add(MailboxAddress.Parse(GlobalInstances.Configurator.EmailAddress))
        loMessage.To.Add(MailboxAddress.Parse(tcRecipient))
        loMessage.Subject = tcSubject
        loMessage.Body = loBuilder.ToMessageBody()
        Try
            Using loClient As SmtpClient = ConnectSmtp()
                loClient.Send(loMessage)
                loClient.Disconnect(True)
            End Using
        Catch ex As Exception
            GlobalInstances.Logger.__Write(ex.Message & vbCrLf & ex.StackTrace, MessageType.Critical)
        End Try
    End Sub
End Class
