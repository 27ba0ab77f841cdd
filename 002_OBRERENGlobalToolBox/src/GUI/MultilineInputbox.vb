' Dialog that shows a prompt and collects multiline text. The constructor sets the label and
' title, OK or Cancel sets DialogResult and closes the form, and the caller then reads InputText.
Namespace GUI
Public Class MultilineInputbox
    'https://www.vbforums.com/showthread.php?236109-Creating-a-Multiline-InputBox
    Public ReadOnly Property InputText() As String
        Get
            ' Reads the text box directly, so the value stays readable after Close until the form
            ' is disposed.
            Return txtInputText.Text
        End Get
    End Property
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Sub New(ByVal Prompt As String, ByVal Tital As String)
        InitializeComponent()
        Me.lblCaption.Text = Prompt
        Me.Text = Tital
    End Sub
End Class
End Namespace
