' Dialog for a new entry: the constructor fills the step combo box from the SolidSTEP enum, and
' saving closes with DialogResult.Yes only when a description is entered.
Imports OBREREN.MediaManagement.MMShared.tool.solid
Namespace tool.solid
Public Class frmNeuanlage
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        cbStep.DisplayMember = "Value"
        cbStep.ValueMember = "Key"
        cbStep.DataSource = OBREREN.Global.Enums.Functions.EnumHelper.ToListWithDescription(GetType(clsDefinition.SolidSTEP))
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If txtDescription.Text = "" Then
            MessageBox.Show("Das Beschreibungsfeld ist leer." & ControlChars.NewLine & "Bitte füllen Sie das Feld oder klicken Sie auf abbrechen.")
            Exit Sub
        End If
        ' Yes tells the caller that the input passed the description check.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

End Class
End Namespace
