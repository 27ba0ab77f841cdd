Imports System.Windows.Forms
Imports OBREREN.Global.ToolBox.GUI
Imports OBREREN.Global.ToolBox.InformationReader

' The ToolBox windows under Xvfb: the main window base (title with version, menu ?->Info and Datei->Beenden),
' the multi-line input box and the web page window.
<Collection("WinForms")>
Public Class ToolBoxMainWindowTests

    <Fact>
    Public Sub MainWindowShowsVersionOpensInfoAndCloses()
        ' MasterForm appends the assembly version to whatever Text is set, as the pattern below
        ' requires.
        Dim frm As New MasterForm With {.Text = "Werkzeugverwaltung"}
        frm.Show()
        Application.DoEvents()
        ' DoEvents lets the form finish loading before the title is read; the title is the set
        ' text, a run of spaces, "Assembly Vers.:" and a four-part version.
        Assert.Matches("^Werkzeugverwaltung      Assembly Vers\.: \d+\.\d+\.\d+\.\d+$", frm.Text)

        Dim menu = CType(frm.Controls.Find("msMenu", True).Single(), MenuStrip)
        Dim help = CType(menu.Items("tsmiHelp"), ToolStripMenuItem)
        Dim title As String = Nothing
        ' The Info item opens InfoViewer modally, so the click runs inside CloseWhenShown, whose
        ' timer reads the title and closes the dialog.
        Assert.True(ModalDialogs.CloseWhenShown(Of InfoViewer)(Sub() help.DropDownItems("tsmiInfo").PerformClick(), Sub(dlg) title = dlg.Text))
        Assert.Equal("Info Viewer", title)

        ' Beenden closes and disposes the main window; DoEvents lets the close complete before
        ' IsDisposed is checked.
        CType(menu.Items("tsmiDatei"), ToolStripMenuItem).DropDownItems("tsmiBeenden").PerformClick()
        Application.DoEvents()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub MultilineInputboxReturnsTheEnteredText()
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so Using disposes
        ' the box once InputText has been read.
        Using box As New MultilineInputbox("Bemerkung zum Werkzeug:", "Bemerkung")
            Dim result As DialogResult
            Assert.True(ModalDialogs.CloseWhenShown(Of MultilineInputbox)(
                Sub() result = box.ShowDialog(),
                Sub(dlg)
                    Assert.Equal("Bemerkung", dlg.Text)
                    dlg.Controls.Find("txtInputText", True).Single().Text = "Zeile 1" & vbCrLf & "Zeile 2"
                    ' Clicking OK sets DialogResult.OK, which ends ShowDialog; the entered text
                    ' stays readable afterwards through box.InputText.
                    CType(dlg.Controls.Find("OK_Button", True).Single(), Button).PerformClick()
                End Sub))
            Assert.Equal(DialogResult.OK, result)
            Assert.Equal("Zeile 1" & vbCrLf & "Zeile 2", box.InputText)
        End Using
    End Sub

    <Fact>
    Public Sub WebPageWindowOpensWithTheBrowserFillingIt()
        ' The name is fully qualified because System.Windows.Forms, imported above, has its own
        ' WebBrowser.
        Using frm As New OBREREN.Global.ToolBox.GUI.WebBrowser
            frm.Show()
            Application.DoEvents()
            Assert.True(frm.wbMain.Visible)
            Assert.Equal(DockStyle.Fill, frm.wbMain.Dock)
            ' With Fill docking, the browser takes the whole client area once layout has run after
            ' Show and DoEvents.
            Assert.Equal(frm.ClientSize, frm.wbMain.Size)
            frm.Close()
        End Using
    End Sub

End Class
