''' <summary>
''' Picks one existing machine (manufacturer, type and specification) from the machine list.
''' </summary>
Public Class dlgMachineSelect
    Inherits System.Windows.Forms.Form

    Private WithEvents lbMachines As New ListBox With {.Left = 12, .Top = 12, .Width = 420, .Height = 300}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Left = 276, .Top = 322, .Width = 75}
    Private btnCancel As New Button With {.Text = "Abbrechen", .Left = 357, .Top = 322, .Width = 75, .DialogResult = DialogResult.Cancel}

    Public ReadOnly Property tblSpezifikationTypHerstellerID As Integer
        Get
            ' Returns the tblSpezifikationTypHerstellerID of the selected row, or -1 with no
            ' selection.
            Return If(lbMachines.SelectedValue Is Nothing, -1, CInt(lbMachines.SelectedValue))
        End Get
    End Property

    Public Sub New()
        Text = "Maschine auswählen"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(444, 358)
        Controls.AddRange(New Control() {lbMachines, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private Sub dlgMachineSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim machines As New clsMachineList
        machines.Load()
        Dim dt As DataTable = machines.MachineList
        ' The expression column joins the three names with spaces. For example, "Hersteller X",
        ' "Typ Y" and "Spez Z" become "Hersteller X Typ Y Spez Z".
        dt.Columns.Add("Machine", GetType(String), "Hersteller + ' ' + Typ + ' ' + Spezifikation")
        ' Sorting the view on the joined name lists machines alphabetically, while each entry's
        ' value stays its row ID.
        dt.DefaultView.Sort = "Machine"
        lbMachines.DisplayMember = "Machine"
        lbMachines.ValueMember = "tblSpezifikationTypHerstellerID"
        lbMachines.DataSource = dt.DefaultView
    End Sub

    ''' <summary>
    ''' A double-click on a machine confirms like OK. With no selection, the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lbMachines.DoubleClick
        If tblSpezifikationTypHerstellerID < 0 Then Exit Sub
        DialogResult = DialogResult.OK
    End Sub
End Class
