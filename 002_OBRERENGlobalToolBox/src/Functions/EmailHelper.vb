Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Functions
    ''' <summary>
    ''' Sends mail over SMTP (port 25 of MailServer). Errors are raised as ErrorOccurred, never thrown.
    ''' </summary>
    Public Class EmailHelper

        Public Shared Event ErrorOccurred(ErrorArgs As ErrorArgs)

        ''' <summary>
        ''' Returns True when the server took the mail. MailCC and the attachments are optional ("" / Nothing);
        ''' without default credentials, UserName and Password log in when UserName is not empty.
        ''' </summary>
        Public Shared Function SendEmail(MailServer As String, Subject As String, MailTo As String, MailFrom As String,
                                         Body As String, DisplayName As String, MailCC As String, Priority As MailPriority,
                                         Attachments As List(Of FileInfo), IsBodyHtml As Boolean,
                                         UseDefaultCredentials As Boolean, UserName As String, Password As String) As Boolean
            Try
                Using Message As New MailMessage()
                    Message.From = New MailAddress(MailFrom, DisplayName)
                    Message.To.Add(MailTo)
                    If MailCC <> "" Then Message.CC.Add(MailCC)
                    Message.Subject = Subject
                    Message.Body = Body
                    Message.IsBodyHtml = IsBodyHtml
                    Message.Priority = Priority
                    If Attachments IsNot Nothing Then
                        For Each File As FileInfo In Attachments
                            Message.Attachments.Add(New Attachment(File.FullName))
                        Next
                    End If

                    Using Client As New SmtpClient(MailServer)
                        If UseDefaultCredentials Then
                            ' Same as UseDefaultCredentials = True, which Mono's SmtpClient rejects (NotImplementedException).
                            Client.Credentials = CredentialCache.DefaultNetworkCredentials
                        ElseIf UserName <> "" Then
                            Client.Credentials = New NetworkCredential(UserName, Password)
                        End If
                        Client.Send(Message)
                    End Using
                    ' Mono's MailMessage.Dispose leaves the attachment files open; the next report must write them again.
                    Message.Attachments.Dispose()
                End Using
                Return True
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("EmailHelper", "SendEmail", ex, "Die E-Mail konnte nicht gesendet werden."))
                Return False
            End Try
        End Function

    End Class
End Namespace
