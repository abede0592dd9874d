Imports System.IO
Imports System.Net.Sockets
Imports MailKit
Imports MailKit.Net.Imap
Imports MimeKit
Imports Xunit
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Reflection.Reflection.Telvanor.Mail

''' <summary>
''' Mailer against local servers that mail_servers.py starts: dovecot IMAP on 10143 and an SMTP
''' receiver on 10025 that keeps each mail as a file.
''' </summary>
<Collection("Database")>
Public Class MailTests
    Implements IClassFixture(Of MailTests.MailServers)

    Public Class MailServers
        Implements IDisposable

        Public ReadOnly Directory As String = Path.Combine(Path.GetTempPath(), "telvanor-mail-" & Guid.NewGuid.ToString("N"))
        Private ReadOnly mProcess As Process

        Public Sub New()
            TestDb.Reset()
            mProcess = Process.Start(New ProcessStartInfo("python3", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "mail_servers.py")}"" ""{Directory}""") With {
                .UseShellExecute = False, .RedirectStandardInput = True})
            For Each lnPort As Integer In {10143, 10025}
                For lnTry As Integer = 1 To 100
                    Try
                        Using loClient As New TcpClient("127.0.0.1", lnPort)
                        End Using
                        Exit For
                    Catch ex As SocketException When lnTry < 100
                        Threading.Thread.Sleep(100)
                    End Try
                Next
            Next
            If mProcess.WaitForExit(500) Then Throw New InvalidOperationException("mail_servers.py ended (ports 10143/10025 taken?)")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mProcess.StandardInput.Close()
            mProcess.WaitForExit(10000)
        End Sub
    End Class

    Private ReadOnly mDirectory As String
    Private ReadOnly mMailer As __mailer

    Public Sub New(toServers As MailServers)
        mDirectory = toServers.Directory
        TestDb.Connect()
        With GlobalInstances.Configurator
            .EmailAddress = "test@localhost"
            .EmailPassword = "test"
            .ImapServer = "127.0.0.1"
            .ImapPort = "10143"
            .SmtpServer = "127.0.0.1"
            .SmtpPort = "10025"
        End With
        GlobalInstances.Logger = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Logs.dll", "Telvanor.Logs.Logger")
        mMailer = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Mail.dll", "Telvanor.Mail.Mailer")
    End Sub

    <Fact>
    Public Sub SettingsChecksAnswerByServerAndSendMailDeliversTheAttachment()
        Assert.True(mMailer.__CheckImapServerSettings())
        Assert.True(mMailer.__CheckSmtpServerSettings())
        Dim lcFile As String = Path.Combine(mDirectory, "invoice.pdf")
        File.WriteAllBytes(lcFile, {37, 80, 68, 70, 13, 10})

        mMailer.__SendMail("office@example.org", "Rule Invoices", lcFile)

        Dim loMessage As MimeMessage = MimeMessage.Load(Path.Combine(mDirectory, "smtp", "0.eml"))
        Assert.Equal("Rule Invoices", loMessage.Subject)
        Dim loPart As MimePart = loMessage.Attachments.OfType(Of MimePart)().Single()
        Assert.Equal("invoice.pdf", loPart.FileName)
        Using loStream As New MemoryStream
            loPart.Content.DecodeTo(loStream)
            Assert.Equal(File.ReadAllBytes(lcFile), loStream.ToArray())
        End Using

        GlobalInstances.Configurator.EmailPassword = "wrong"
        Assert.False(mMailer.__CheckImapServerSettings())
    End Sub

    <Fact>
    Public Sub CheckMailsQueuesEachAttachmentOfANewMessageOnce()
        Dim lcName As String = "mail" & Guid.NewGuid.ToString("N")
        Dim loBuilder As New BodyBuilder With {.TextBody = "see attachment"}
        loBuilder.Attachments.Add(lcName & ".txt", System.Text.Encoding.UTF8.GetBytes("Contract 12"))
        Dim loMessage As New MimeMessage
        loMessage.From.Add(MailboxAddress.Parse("customer@example.org"))
        loMessage.To.Add(MailboxAddress.Parse("test@localhost"))
        loMessage.Body = loBuilder.ToMessageBody()
        Using loClient As New ImapClient
            loClient.Connect("127.0.0.1", 10143, MailKit.Security.SecureSocketOptions.None)
            loClient.Authenticate("test@localhost", "test")
            loClient.Inbox.Append(loMessage)
        End Using

        mMailer.__CheckMails()
        mMailer.__CheckMails()

        Dim loTasks As __tasks = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects.dll", "Telvanor.BusinessObjects.Tasks")
        loTasks.__GetAll()
        Dim loDocuments As New List(Of __document)
        For Each loTask As __task In loTasks.__Items
            Dim loFound As __documents = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects.dll", "Telvanor.BusinessObjects.Documents")
            loFound.__GetById(loTask.__Fk_Document)
            loDocuments.AddRange(loFound.__Items.Where(Function(d) d.__Name = lcName))
        Next
        Dim loDocument As __document = Assert.Single(loDocuments)
        Assert.Equal("Contract 12", System.Text.Encoding.UTF8.GetString(loDocument.__Content))
        Assert.Contains("customer@example.org", loDocument.__Comment)
    End Sub

End Class
