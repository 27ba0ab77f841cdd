' Shows, for each group passed in through Groups, the tools that are not yet allocated, with a
' preview picture, and lets the user add checked tools to that group's blacklist. The caller sets
' Groups before the form loads, and Load lists every group with its blacklist date. Selecting a
' group binds the grid to its ToolAllocation, loads _Group and _BlackList by GroupID, and marks
' rows that are already blacklisted. cmdAddToBlackList then writes every checked row into _Group's
' blacklist and stamps the date.
Imports Infragistics.Win.UltraWinGrid
Imports OBREREN.Cad.Profile.Logic.Document
Imports OBREREN.Global.Enums
Public Class frmSTSAllocationPreview
    ''' <summary>
    ''' Keyed by group name, because ListView1 item text is used as the lookup key when a group is
    ''' selected.
    ''' </summary>
    Private _colGroups As New Dictionary(Of String, clsGroupToolSTSAllocationContainer)
    ''' <summary>
    ''' Reloaded on each group selection. The add-to-blacklist handler does nothing while its
    ''' GroupID is -1.
    ''' </summary>
    Private _Group As New clsGroup
    Private _BlackList As New clsGroupSTSTAllocationBlackListBase

    ''' <summary>
    ''' Must be assigned before Load runs, since Load reads it only once to fill ListView1.
    ''' </summary>
    Public Property Groups As Dictionary(Of String, clsGroupToolSTSAllocationContainer)
        Get
            Return _colGroups
        End Get
        Set(value As Dictionary(Of String, clsGroupToolSTSAllocationContainer))
            _colGroups = value
        End Set
    End Property

    ''' <summary>
    ''' Runs only with exactly one selected row and an already visible preview. It swaps the picture
    ''' but never shows the preview itself.
    ''' </summary>
    Private Sub ugNotAllocated_AfterSelectChange(sender As Object, e As AfterSelectChangeEventArgs) Handles ugNotAllocated.AfterSelectChange
        If Not ugNotAllocated.Selected Is Nothing Then
            If Not ugNotAllocated.Selected.Rows Is Nothing Then
                If ugNotAllocated.Selected.Rows.Count = 1 Then
                    If pbPreview.Visible = True Then

                        Dim objtool As New clsTool("OBREREN", "de")
                        If objtool.Load(ugNotAllocated.Selected.Rows(0).Cells("fk_tblDocumentID").Value) Then
                            pbPreview.Image = objtool.Files.FilePreview.Picture
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the double-clicked cell's value to the clipboard, skipping DBNull and Nothing.
    ''' </summary>
    Private Sub ugNotAllocated_DoubleClickCell(sender As Object, e As DoubleClickCellEventArgs) Handles ugNotAllocated.DoubleClickCell
        If IsDBNull(e.Cell.Value) = False Then
            If Not e.Cell.Value Is Nothing Then
                My.Computer.Clipboard.SetText(e.Cell.Value)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Exports the grid to the chosen file. Cancelling the dialog does nothing.
    ''' </summary>
    Private Sub cmdExcelExportNotAllocated_Click(sender As Object, e As EventArgs) Handles cmdExcelExportNotAllocated.Click
        With sfdExcel
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.UltraGridExcelExporter.Export(ugNotAllocated, .FileName)

            End If
        End With
    End Sub

    Private Sub frmProjekteKatalogSTS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With ListView1
            For Each objGroup As clsGroupToolSTSAllocationContainer In _colGroups.Values
                ' The blacklist date becomes sub-item 1, which cmdAddToBlackList overwrites with
                ' today's date.
                .Items.Add(objGroup.Name).SubItems.Add(objGroup.BlacklistDate)
            Next
        End With
    End Sub

    Private Sub ugNotAllocated_ClickCell(sender As Object, e As ClickCellEventArgs) Handles ugNotAllocated.ClickCell
        ' Clicking the check column hides the preview and skips loading a tool.
        If e.Cell.Column.Key = "ucCheck" Then
            Me.pbPreview.Visible = False
            Exit Sub
        End If
        Dim objTool As New clsTool("OBREREN", "de")
        ' Hidden first, so the preview stays hidden when the tool fails to load or has no preview
        ' file.
        pbPreview.Visible = False

        If objTool.Load(e.Cell.Row.Cells("fk_tblDocumentID").Value) Then
            If objTool.Files.Exists_Preview.Exists = True Then
                pbPreview.Image = objTool.Files.FilePreview.Picture
                pbPreview.SizeMode = PictureBoxSizeMode.Zoom
                pbPreview.Location = Me.Location
                pbPreview.Visible = True
                pbPreview.Show()
                pbPreview.BringToFront()

            End If
        End If

    End Sub

    Private Sub ugNotAllocated_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles ugNotAllocated.InitializeRow
        If IsDBNull(e.Row.Cells.Item("ToolDirection").Value) = False Then
            ' Fills the display column with the enum member name for the stored ToolDirection
            ' number. DBNull leaves it untouched.
            e.Row.Cells.Item("ucToolDirection").Value = CType(e.Row.Cells.Item("ToolDirection").Value, enumToolDirection).ToString
        End If
    End Sub

    Private Sub cmdSetCheckAllNotAllocated_Click(sender As Object, e As EventArgs) Handles cmdSetCheckAllNotAllocated.Click
        With Me.ugNotAllocated
            For Each objRow As UltraGridRow In .Rows
                ' Rows hidden by the current grid filter stay unchecked.
                If objRow.IsFilteredOut = False Then
                    objRow.Cells("ucCheck").Value = True
                End If
            Next
        End With

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' The grid is bound before the loop below, because the loop walks the newly bound rows.
        ugNotAllocated.DataSource = _colGroups(Me.ListView1.SelectedItems(0).Text).ToolAllocation
        _Group.Load(_colGroups(Me.ListView1.SelectedItems(0).Text).GroupID)
        _BlackList.Load(_colGroups(Me.ListView1.SelectedItems(0).Text).GroupID)

        ' Rows whose document ID appears in the loaded blacklist are coloured and pre-checked, so
        ' a later add includes them again.
        For Each objRow As UltraGridRow In (From x As UltraGridRow In Me.ugNotAllocated.Rows Where _BlackList.BlackList.Rows.Cast(Of DataRow).Select(Function(y) y.Item("fk_tblDocumentID")).Contains(CType(x.Cells("fk_tblDocumentID").Value, Integer)))
            objRow.Appearance.BackColor = Color.Black
            objRow.Appearance.ForeColor = Color.Red
            objRow.Cells("ucCheck").Value = 1
        Next

    End Sub

    Private Sub cmdAddToBlackList_Click(sender As Object, e As EventArgs) Handles cmdAddToBlackList.Click

        If _Group.GroupID = -1 Then
            Exit Sub
        End If

        ' Updates the selected list item, if any; with MultiSelect off, index 0 is the only one.
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.SelectedItems(0).SubItems(1).Text = Now.ToShortDateString
        End If

        ' Every checked row is added, whether filtered out or not.
        For Each objRow As UltraGridRow In Me.ugNotAllocated.Rows
            If objRow.Cells("ucCheck").Value = True Then
                _Group.STSAllocationBlackList.AddNew(CType(objRow.Cells.Item("fk_tblDocumentID").Value, Integer))
            End If
        Next
        ' Called once, after all rows are added.
        _Group.SetBlacklistDate()
        MessageBox.Show("Hinzufügen zur Blacklist erfolgreich abgeschlossen.")
    End Sub

    Private Sub pbPreview_Click(sender As Object, e As EventArgs) Handles pbPreview.Click
        ' Clicking the preview hides it.
        Me.pbPreview.Visible = False
    End Sub
End Class
