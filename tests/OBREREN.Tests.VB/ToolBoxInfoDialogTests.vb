Imports System.Windows.Forms
Imports OBREREN.Global.ToolBox.InformationReader

' InformationReader.ShowAssemblyInfo collects PC, screen, drive, file and assembly data and shows it in the
' InfoViewer dialog (under Xvfb); the test reads the dialog's text and closes it.
<Collection("WinForms")>
Public Class ToolBoxInfoDialogTests

    <Fact>
    Public Sub SystemInformationIsShownInTheInfoViewer()
        Dim text As String = Nothing
        Dim reader As New InformationReader

        Assert.True(ModalDialogs.CloseWhenShown(Of InfoViewer)(AddressOf reader.ShowAssemblyInfo,
                        Sub(dlg) text = CType(dlg.Controls.Find("rtbInfo", True).Single(), RichTextBox).Text))

        Assert.Contains("Computername:", text)
        Assert.Contains(Environment.MachineName, text)
        Assert.Contains("Monitor 1", text)
        Assert.Contains("Laufwerk RootDirectory:", text)
        Assert.Contains("OBREREN.Global.ToolBox.dll", text)
    End Sub

End Class

''' <summary>
''' Opens a modal dialog on the test thread and closes it from a timer of that thread's message loop.
''' </summary>
Friend Module ModalDialogs

    ''' <summary>
    ''' Runs show, which is to open a modal dialog of type T; once it is visible, hands it to inspect and closes it.
    ''' Returns whether such a dialog was shown. After 30 s any form still open is closed, so a test cannot hang.
    ''' </summary>
    Friend Function CloseWhenShown(Of T As Form)(show As Action, inspect As Action(Of T)) As Boolean
        Dim seen As Boolean = False
        Dim failure As Exception = Nothing
        Dim started = DateTime.Now
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim dlg = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                    If dlg IsNot Nothing Then
                        timer.Stop()
                        seen = True
                        Try
                            inspect(dlg)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        dlg.Close()
                    ElseIf DateTime.Now - started > TimeSpan.FromSeconds(30) Then
                        timer.Stop()
                        For Each f In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                            f.Close()
                        Next
                    End If
                End Sub
            timer.Start()
            show()
            timer.Stop()
        End Using
        If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException("inspect failed: " & failure.ToString())
        Return seen
    End Function

End Module
