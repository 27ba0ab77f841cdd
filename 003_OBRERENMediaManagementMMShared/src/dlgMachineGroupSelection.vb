''' <summary>
''' Picks one machine group (tblGroup).
''' </summary>
Public Class dlgMachineGroupSelection
    Inherits System.Windows.Forms.Form

    Private WithEvents lbGroups As New ListBox With {.Left = 12, .Top = 12, .Width = 300, .Height = 240}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Left = 156, .Top = 262, .Width = 75}
    Private btnCancel As New Button With {.Text = "Abbrechen", .Left = 237, .Top = 262, .Width = 75, .DialogResult = DialogResult.Cancel}

    Public ReadOnly Property GroupID As Integer
        Get
            ' Returns -1 with no selection, which btnOK_Click refuses.
            Return If(lbGroups.SelectedValue Is Nothing, -1, CInt(lbGroups.SelectedValue))
        End Get
    End Property

    Public Sub New()
        Text = "Gruppe auswählen"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(324, 298)
        Controls.AddRange(New Control() {lbGroups, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private Sub dlgMachineGroupSelection_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The groups are bound straight from a new clsGroupList's GroupList. Name is shown, and
        ' tblGroupID is the value GroupID returns.
        Dim groups As New clsGroupList
        lbGroups.DisplayMember = "Name"
        lbGroups.ValueMember = "tblGroupID"
        lbGroups.DataSource = groups.GroupList
    End Sub

    ''' <summary>
    ''' A double-click on an entry confirms like OK. With nothing selected, both return and the
    ''' dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lbGroups.DoubleClick
        If GroupID < 0 Then Exit Sub
        DialogResult = DialogResult.OK
    End Sub
End Class
