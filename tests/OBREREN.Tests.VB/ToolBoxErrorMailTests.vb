Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.ToolBox.InformationReader

' An error report mailed to the admin. InformationHelper.SendAdminEmail has InformationReader write the system
' report and the body, and EmailHelper send them through mailserver.example, which /etc/hosts points at 127.0.0.1,
' where stubs/Smtp receives every mail into its Maildir.
<Collection("WinForms")>
Public Class ToolBoxErrorMailTests

    Private Const Maildir As String = "/var/mail/obreren-smtp/new"

    <Fact>
    Public Sub ErrorReportIsMailedToTheAdmin()
        Dim project = "OBREREN.Tests " & Guid.NewGuid().ToString("N")
        Dim err As New ErrorArgsException("clsTool", "Save", New InvalidOperationException("Werkzeug gesperrt"), "Speichern fehlgeschlagen")

        ' Two reports in a row: each writes AssemblyInfo.rtf anew, so the first mail must have let go of the file.
        For Each n In {1, 2}
            Assert.True(InformationHelper.SendAdminEmail("admin@company.example", project & n, err))
        Next

        Dim mails = Directory.GetFiles(Maildir).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains("Subject: " & project)).ToList()
        Assert.Equal(2, mails.Count)
        Assert.All(mails, Sub(m) Assert.Contains("AssemblyInfo.rtf", m))
        Dim mail = mails(0)
        Assert.Contains("X-RcptTo: admin@company.example", mail)
        ' Without directory data of the sender the helpdesk address is the sender.
        Assert.Contains("X-MailFrom: helpdesk@company.example", mail)
        Assert.Contains("Es ist ein Fehler in der Klasse clsTool in der Funktion Save aufgetreten.", mail)
        Assert.Contains("Speichern fehlgeschlagen", mail)

        ' Without a project name nothing is sent.
        Assert.False(New InformationReader().SendAdminEmail("admin@company.example", "", err))
    End Sub

End Class
