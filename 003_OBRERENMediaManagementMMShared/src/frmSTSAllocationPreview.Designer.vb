<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSTSAllocationPreview
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("GroupSTSAllocationList2", -1)
    Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tblGroupSTSAllocationID")
    Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("fk_tblGroupID")
    Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Typ")
    Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kategorie")
    Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("fk_tblKategorieID")
    Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Document")
    Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
    Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description3")
    Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Document2")
    Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("x")
    Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("fk_tblDocumentID")
    Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ToolDirection")
    Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KTXT")
    Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
    Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ucToolDirection", 0)
    Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ucCheck", 1)
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.ugNotAllocated = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.GroupSTSAllocationList2BindingSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.UltraGridExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
    Me.cmdExcelExportNotAllocated = New System.Windows.Forms.Button()
    Me.sfdExcel = New System.Windows.Forms.SaveFileDialog()
    Me.ListView1 = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.cmdAddToBlackList = New System.Windows.Forms.Button()
    Me.cmdSetCheckAllNotAllocated = New System.Windows.Forms.Button()
    Me.pbPreview = New System.Windows.Forms.PictureBox()
    Me.TblDocumentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
    CType(Me.ugNotAllocated, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupSTSAllocationList2BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TblDocumentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ugNotAllocated
    '
    Me.ugNotAllocated.Cursor = System.Windows.Forms.Cursors.Default
    Me.ugNotAllocated.DataSource = Me.GroupSTSAllocationList2BindingSource
    Appearance1.BackColor = System.Drawing.Color.White
    Me.ugNotAllocated.DisplayLayout.Appearance = Appearance1
    UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn1.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn1.Header.VisiblePosition = 0
    UltraGridColumn1.Hidden = True
    UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn2.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn2.Header.VisiblePosition = 1
    UltraGridColumn2.Hidden = True
    UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn3.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn3.Header.VisiblePosition = 4
    UltraGridColumn3.Width = 87
    UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn4.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn4.Header.VisiblePosition = 5
    UltraGridColumn4.Width = 93
    UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn5.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn5.Header.VisiblePosition = 7
    UltraGridColumn5.Hidden = True
    UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn6.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn6.Header.VisiblePosition = 6
    UltraGridColumn6.Width = 181
    UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn7.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn7.Header.VisiblePosition = 9
    UltraGridColumn7.Width = 173
    UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn8.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn8.Header.VisiblePosition = 11
    UltraGridColumn8.Width = 147
    UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn9.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn9.Header.VisiblePosition = 10
    UltraGridColumn9.Width = 142
    UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn10.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn10.Header.Caption = "X"
    UltraGridColumn10.Header.VisiblePosition = 8
    UltraGridColumn10.Width = 44
    UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn11.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn11.Header.VisiblePosition = 12
    UltraGridColumn11.Hidden = True
    UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn12.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn12.Header.VisiblePosition = 15
    UltraGridColumn12.Hidden = True
    UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn13.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn13.Header.VisiblePosition = 3
    UltraGridColumn13.Width = 222
    UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn14.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn14.Header.VisiblePosition = 13
    UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
    UltraGridColumn15.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridColumn15.Header.Caption = "Werkzeugausrichtung"
    UltraGridColumn15.Header.VisiblePosition = 14
    UltraGridColumn15.Width = 159
    UltraGridColumn16.DataType = GetType(Boolean)
    UltraGridColumn16.DefaultCellValue = False
    UltraGridColumn16.Header.Caption = ""
    UltraGridColumn16.Header.VisiblePosition = 2
    UltraGridColumn16.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
    UltraGridColumn16.Width = 27
    UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16})
    Me.ugNotAllocated.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
    Me.ugNotAllocated.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.ugNotAllocated.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
    Me.ugNotAllocated.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
    Me.ugNotAllocated.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
    Me.ugNotAllocated.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
    Appearance2.BackColor = System.Drawing.Color.Transparent
    Me.ugNotAllocated.DisplayLayout.Override.CardAreaAppearance = Appearance2
    Me.ugNotAllocated.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
    Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
    Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance3.FontData.BoldAsString = "True"
    Appearance3.FontData.Name = "Arial"
    Appearance3.FontData.SizeInPoints = 10.0!
    Appearance3.ForeColor = System.Drawing.Color.White
    Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
    Me.ugNotAllocated.DisplayLayout.Override.HeaderAppearance = Appearance3
    Me.ugNotAllocated.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
    Me.ugNotAllocated.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
    Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
    Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
    Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.ugNotAllocated.DisplayLayout.Override.RowSelectorAppearance = Appearance4
    Me.ugNotAllocated.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.ugNotAllocated.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
    Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
    Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(21, Byte), Integer))
    Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.ugNotAllocated.DisplayLayout.Override.SelectedRowAppearance = Appearance5
    Me.ugNotAllocated.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.ugNotAllocated.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.ugNotAllocated.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
    Me.ugNotAllocated.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
    Me.ugNotAllocated.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
    Me.ugNotAllocated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ugNotAllocated.Location = New System.Drawing.Point(12, 139)
    Me.ugNotAllocated.Name = "ugNotAllocated"
    Me.ugNotAllocated.Size = New System.Drawing.Size(1108, 455)
    Me.ugNotAllocated.TabIndex = 102
    Me.ugNotAllocated.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
    Me.ugNotAllocated.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'GroupSTSAllocationList2BindingSource
    '
    Me.GroupSTSAllocationList2BindingSource.DataMember = "GroupSTSAllocationList2"
    Me.GroupSTSAllocationList2BindingSource.DataSource = GetType(dsZuordnungenMaschinen)
    '
    'cmdExcelExportNotAllocated
    '
    Me.cmdExcelExportNotAllocated.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdExcelExportNotAllocated.Location = New System.Drawing.Point(12, 600)
    Me.cmdExcelExportNotAllocated.Name = "cmdExcelExportNotAllocated"
    Me.cmdExcelExportNotAllocated.Size = New System.Drawing.Size(82, 24)
    Me.cmdExcelExportNotAllocated.TabIndex = 113
    Me.cmdExcelExportNotAllocated.Text = "Excel Export"
    '
    'sfdExcel
    '
    Me.sfdExcel.DefaultExt = "xls"
    Me.sfdExcel.FileName = "*.xls"
    Me.sfdExcel.Filter = "Excel Arbeitsmappe|*.xls"
    '
    'ListView1
    '
    Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
    Me.ListView1.FullRowSelect = True
    Me.ListView1.GridLines = True
    Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
    Me.ListView1.HideSelection = False
    Me.ListView1.Location = New System.Drawing.Point(12, 12)
    Me.ListView1.MultiSelect = False
    Me.ListView1.Name = "ListView1"
    Me.ListView1.Size = New System.Drawing.Size(682, 109)
    Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
    Me.ListView1.TabIndex = 132
    Me.ListView1.UseCompatibleStateImageBehavior = False
    Me.ListView1.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = "Gruppen"
    Me.ColumnHeader1.Width = 570
    '
    'ColumnHeader2
    '
    Me.ColumnHeader2.Text = "Blacklist"
    Me.ColumnHeader2.Width = 77
    '
    'cmdAddToBlackList
    '
    Me.cmdAddToBlackList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdAddToBlackList.Location = New System.Drawing.Point(539, 599)
    Me.cmdAddToBlackList.Name = "cmdAddToBlackList"
    Me.cmdAddToBlackList.Size = New System.Drawing.Size(203, 24)
    Me.cmdAddToBlackList.TabIndex = 131
    Me.cmdAddToBlackList.Text = "Blacklist hinzufügen u. Kennzeichnen"
    Me.cmdAddToBlackList.UseVisualStyleBackColor = True
    '
    'cmdSetCheckAllNotAllocated
    '
    Me.cmdSetCheckAllNotAllocated.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdSetCheckAllNotAllocated.Location = New System.Drawing.Point(1045, 600)
    Me.cmdSetCheckAllNotAllocated.Name = "cmdSetCheckAllNotAllocated"
    Me.cmdSetCheckAllNotAllocated.Size = New System.Drawing.Size(75, 23)
    Me.cmdSetCheckAllNotAllocated.TabIndex = 129
    Me.cmdSetCheckAllNotAllocated.Text = "Markieren"
    Me.cmdSetCheckAllNotAllocated.UseVisualStyleBackColor = True
    '
    'pbPreview
    '
    Me.pbPreview.Location = New System.Drawing.Point(431, 139)
    Me.pbPreview.Name = "pbPreview"
    Me.pbPreview.Size = New System.Drawing.Size(522, 406)
    Me.pbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.pbPreview.TabIndex = 133
    Me.pbPreview.TabStop = False
    Me.pbPreview.Visible = False
    '
    'TblDocumentBindingSource
    '
    Me.TblDocumentBindingSource.DataMember = "tblDocument"
    Me.TblDocumentBindingSource.DataSource = GetType(OBREREN.MediaManagement.MMShared.tool.dsTool)
    '
    'frmSTSAllocationPreview
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1140, 639)
    Me.Controls.Add(Me.pbPreview)
    Me.Controls.Add(Me.ListView1)
    Me.Controls.Add(Me.cmdAddToBlackList)
    Me.Controls.Add(Me.cmdSetCheckAllNotAllocated)
    Me.Controls.Add(Me.cmdExcelExportNotAllocated)
    Me.Controls.Add(Me.ugNotAllocated)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.Name = "frmSTSAllocationPreview"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Preview"
    CType(Me.ugNotAllocated, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GroupSTSAllocationList2BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TblDocumentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ugNotAllocated As Infragistics.Win.UltraWinGrid.UltraGrid
  Friend WithEvents UltraGridExcelExporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
  Friend WithEvents cmdExcelExportNotAllocated As Button
  Friend WithEvents sfdExcel As SaveFileDialog
  Friend WithEvents TblDocumentBindingSource As BindingSource
  Friend WithEvents cmdSetCheckAllNotAllocated As System.Windows.Forms.Button
  Friend WithEvents GroupSTSAllocationList2BindingSource As System.Windows.Forms.BindingSource
  Friend WithEvents cmdAddToBlackList As System.Windows.Forms.Button
  Friend WithEvents ListView1 As System.Windows.Forms.ListView
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents pbPreview As PictureBox
  Friend WithEvents ColumnHeader2 As ColumnHeader
End Class
