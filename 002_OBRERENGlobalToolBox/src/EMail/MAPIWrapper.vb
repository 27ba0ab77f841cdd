Namespace EMail
    ''' <summary>
    ''' A new mail that the desktop's mail program (Outlook.Application, late bound) shows to the
    ''' user to check and send: recipient, subject, HTML body and attached files.
    ''' </summary>
    Public Class MAPIWrapper

        Private ReadOnly _Attachments As New List(Of String)

        Public Property Recipient As String = ""
        Public Property Subject As String = ""
        Public Property HTMLBody As String = ""

        Public Sub AddAttachment(ByVal FileName As String)
            _Attachments.Add(FileName)
        End Sub

        ''' <summary>
        ''' Opens the mail. Throws when there is no mail program or an attachment is missing.
        ''' </summary>
        Public Sub Display()
            Dim objApp As Object = CreateObject("Outlook.Application")
            Dim objMail As Object = objApp.CreateItem(0)
            objMail.To = Recipient
            objMail.Subject = Subject
            objMail.HTMLBody = HTMLBody
            For Each attachmentFile As String In _Attachments
                objMail.Attachments.Add(attachmentFile)
            Next
            objMail.Display()
        End Sub

    End Class
End Namespace
