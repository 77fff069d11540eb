' Stand-in for the outside Chilkat mail library (MailMan, Email), which no registry here serves.
' Only the members that MassMailer calls. UnlockComponent is the library's licence check: it
' refuses every code, and SendEmail sends nothing until the component is unlocked.
Imports System.Collections.Generic
Imports System.Net.Mail

Namespace Chilkat

    Public Class Email
        Public Property Subject As String = ""
        Public Property From As String = ""
        Friend HtmlBody As String = ""
        Friend ReadOnly Recipients As New List(Of String())
        Friend ReadOnly Attachments As New List(Of String)

        Public Sub SetHtmlBody(ByVal html As String)
            HtmlBody = html
        End Sub

        Public Sub AddTo(ByVal name As String, ByVal address As String)
            Recipients.Add(New String() {name, address})
        End Sub

        Public Sub AddFileAttachment(ByVal path As String)
            Attachments.Add(path)
        End Sub
    End Class

    Public Class MailMan
        Private unlocked As Boolean

        Public Property SmtpHost As String = ""
        Public Property SmtpUsername As String = ""
        Public Property SmtpPassword As String = ""
        Public Property SmtpPort As Integer = 25
        Public Property SmtpSsl As Boolean
        Public Property LastErrorText As String = ""

        ' No unlock code is valid for this stand-in.
        Public Function UnlockComponent(ByVal code As String) As Boolean
            unlocked = False
            LastErrorText = "UnlockComponent: unlock code not valid."
            Return unlocked
        End Function

        Public Function SendEmail(ByVal email As Email) As Boolean
            If Not unlocked Then
                LastErrorText = "SendEmail: component is not unlocked."
                Return False
            End If
            Try
                Using message As New MailMessage(), smtp As New SmtpClient(SmtpHost, SmtpPort)
                    message.From = New MailAddress(email.From)
                    For Each recipient As String() In email.Recipients
                        message.To.Add(New MailAddress(recipient(1), recipient(0)))
                    Next
                    message.Subject = email.Subject
                    message.Body = email.HtmlBody
                    message.IsBodyHtml = True
                    For Each path As String In email.Attachments
                        message.Attachments.Add(New Attachment(path))
                    Next
                    smtp.EnableSsl = SmtpSsl
                    If SmtpUsername <> "" Then smtp.Credentials = New Net.NetworkCredential(SmtpUsername, SmtpPassword)
                    smtp.Send(message)
                End Using
                LastErrorText = ""
                Return True
            Catch ex As Exception
                LastErrorText = "SendEmail: " & ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' This stub has an empty body, because its SendEmail opens and disposes its own SmtpClient
        ''' each time and leaves nothing open. In Chilkat, this call closes the SMTP connection that
        ''' MailMan keeps open between sends.
        ''' </summary>
        Public Sub CloseSmtpConnection()
        End Sub
    End Class

End Namespace
