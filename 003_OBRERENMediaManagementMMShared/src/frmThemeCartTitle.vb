''' <summary>
''' Dialog that shows the theme list of a clsTheme in grid ugKategorie; on OK it puts the tblThemeID
''' of the single selected row into tblThemeID, and otherwise leaves that value unchanged (initially
''' -1).
''' </summary>
Public Class frmThemeCartTitle

#Region "Variablen"
	Private _Theme As New clsTheme
	Public tblThemeID As Integer = -1
#End Region

#Region "Methoden"
	Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
		If Not ugKategorie.Selected Is Nothing Then
			If ugKategorie.Selected.Rows.Count = 1 Then
				tblThemeID = CInt(ugKategorie.Selected.Rows(0).Cells("tblThemeID").Value)
			End If
		End If

		DialogResult = DialogResult.OK
	End Sub
#End Region

#Region "Form"

	Private Sub frmSpezificationCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		ugKategorie.DataSource = _Theme.ThemeList
	End Sub

#End Region

End Class
