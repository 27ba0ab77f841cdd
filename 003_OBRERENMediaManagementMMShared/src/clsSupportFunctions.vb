''' <summary>
''' Static helpers: GetLanguages reads every row of tblSprache into a new DataTable named Languages,
''' and SendMail opens a new Outlook mail with the given file attached for the user to finish.
''' </summary>
Public Class clsSupportFunctions
    Public Shared Function GetLanguages() As DataTable
        Dim dtReturn As New DataTable("Languages")
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("Select * from tblSprache", cn)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dtReturn)
                End Using
            End Using
            cn.Close()
        End Using
        Return dtReturn
    End Function
    Public Shared Sub SendMail(Subject As String, File As String)
        Dim flFileToSend As New IO.FileInfo(File)
        ' Late-bound COM automation, so Outlook must be installed; display shows the mail without
        ' sending it.
        Dim objApp As Object = CreateObject("Outlook.Application")
        Dim objMail As Object = objApp.CreateItem(0)
        With objMail
            .subject = Subject
            .attachments.add(flFileToSend.FullName, , flFileToSend.Length + 1, flFileToSend.Name)
            .display()
        End With
    End Sub
End Class
