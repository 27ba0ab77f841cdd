Imports System.Windows.Forms
Imports MM = OBREREN.MediaManagement.MMShared

' Mail a file (Outlook stand-in: a shown mail lands as .eml in $OUTLOOK_OUTBOX), lookup-key
' normalisation, log window: part 003's own helpers as the program calls them.
<Collection("MMShared settings")>
Public Class MMSharedSupportTests

    <Fact>
    Public Sub SendMail_OpensOutlookDraftWithSubjectAndAttachment()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim outbox = Environment.GetEnvironmentVariable("OUTLOOK_OUTBOX")
        If String.IsNullOrEmpty(outbox) Then outbox = Path.Combine(Path.GetTempPath(), "Outlook", "Outbox")
        Dim attachment = Path.Combine(Path.GetTempPath(), "Katalog " & key & ".pdf")
        File.WriteAllText(attachment, "%PDF-1.4 " & key)
        MM.clsSupportFunctions.SendMail("Katalog " & key, attachment)

        Dim eml = Directory.GetFiles(outbox, "*.eml").Single(Function(f) File.ReadAllText(f).Contains("Subject: Katalog " & key))
        Dim mail = File.ReadAllText(eml)
        Assert.Contains("filename=""Katalog " & key & ".pdf""", mail)
        Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("%PDF-1.4 " & key)), mail)
        File.Delete(eml)
        File.Delete(attachment)
    End Sub

    <Fact>
    Public Sub SendMail_MissingFileIsNotMailed()
        Dim missing = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        ' The file's length is read for the attachment, so a missing file fails before any mail is made.
        Assert.Throws(Of FileNotFoundException)(Sub() MM.clsSupportFunctions.SendMail("x", missing))
    End Sub

    <Fact>
    Public Sub PrepareKey_FoldsUmlautsDropsOthersAndLowers()
        Assert.Equal("muellerstrasse12aerger", MM.clsOptimizationLibHelper.PrepareKey("Müller-Straße 12 / Ärger!"))
        Assert.Equal("oefen", MM.clsOptimizationLibHelper.PrepareKey("Öfen"))
        Assert.Equal("", MM.clsOptimizationLibHelper.PrepareKey(" .-_ "))
    End Sub

    <Fact>
    Public Sub LogWindow_ShowsHeaderAndLogSetBeforeLoad()
        Using log As New MM.frmCommonLog
            log.Header = "Zuordnung Gruppe 7"
            log.LogText = "Werkzeug 4711 zugeordnet" & vbCrLf & "Werkzeug 4712 gesperrt"
            log.Show()
            Application.DoEvents()
            Assert.Equal("Zuordnung Gruppe 7", log.Controls.Find("lblHeader", True).Single().Text)
            Assert.Equal("Werkzeug 4711 zugeordnet" & vbCrLf & "Werkzeug 4712 gesperrt", log.Controls.Find("txtLogText", True).Single().Text)
            ' Set after Load, a text no longer reaches the window.
            log.Header = "später"
            Assert.Equal("Zuordnung Gruppe 7", log.Controls.Find("lblHeader", True).Single().Text)
            log.Close()
        End Using
    End Sub

End Class
