' Dialog that fills two grids with specifications and themes on load and, on OK, stores the ID of
' each grid's single selected row in public fields for the caller to read once the dialog closes.
Imports OBREREN.Global.Enums

Public Class frmSpezificationThemeTitle
    Private _Specification As New clsSpecification
    Private _Theme As New clsTheme

    ''' <summary>
    ''' Keeps -1 unless exactly one row is selected in the matching grid, so the caller can tell
    ''' that nothing was chosen.
    ''' </summary>
    Public tblThemeID As Integer = -1
    Public tblSpezifikationID As Integer = -1

    Sub New()
        InitializeComponent()
    End Sub
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If Not ugSpezifikation.Selected Is Nothing Then
            If ugSpezifikation.Selected.Rows.Count = 1 Then
                ' A selection of zero or several rows leaves the previous value unchanged.
                tblSpezifikationID = CInt(ugSpezifikation.Selected.Rows(0).Cells("tblSpezifikationID").Value)
            End If
        End If

        If Not ugKategorie.Selected Is Nothing Then
            If ugKategorie.Selected.Rows.Count = 1 Then
                tblThemeID = CInt(ugKategorie.Selected.Rows(0).Cells("tblThemeID").Value)
            End If
        End If

        ' When the form is shown modally, setting DialogResult closes it and returns OK to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmSpezificationCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ugSpezifikation.DataSource = _Specification.SpecificationList.SpezifikationList
        ugKategorie.DataSource = _Theme.ThemeList
    End Sub
End Class
