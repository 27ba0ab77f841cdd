Namespace Settings
    ''' <summary>
    ''' Settings dialog of AppSettingsWrapperBase.ShowSetupDialog: the wrapper in a property grid (its read-only
    ''' folders and the container a derived wrapper shows, e.g. NativSettingsObject, to expand);
    ''' OK saves it through the wrapper, Abbrechen closes without saving.
    ''' </summary>
    Public Class frmSetup

        Private ReadOnly _Wrapper As AppSettingsWrapperBase

        Public Sub New(Wrapper As AppSettingsWrapperBase)
            InitializeComponent()

            _Wrapper = Wrapper
            pgSettings.SelectedObject = _Wrapper
        End Sub

        Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
            _Wrapper.Save()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub

    End Class
End Namespace
