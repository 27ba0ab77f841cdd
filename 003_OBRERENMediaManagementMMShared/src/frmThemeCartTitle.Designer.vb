<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmThemeCartTitle
	Inherits System.Windows.Forms.Form

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	Friend WithEvents ugKategorie As Infragistics.Win.UltraWinGrid.UltraGrid
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents TblThemeBindingSource As System.Windows.Forms.BindingSource
	Friend WithEvents DsTheme As OBREREN.MediaManagement.MMShared.dsTheme

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tblTheme", -1)
		Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tblThemeID")
		Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
		Dim AppearanceCard1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim AppearanceHeader1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim AppearanceRow1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim AppearanceSelectedRow1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Me.ugKategorie = New Infragistics.Win.UltraWinGrid.UltraGrid()
		Me.TblThemeBindingSource = New System.Windows.Forms.BindingSource()
		Me.DsTheme = New OBREREN.MediaManagement.MMShared.dsTheme()
		Me.cmdOK = New System.Windows.Forms.Button()
		CType(Me.ugKategorie, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TblThemeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsTheme, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ugKategorie
		'
		Me.ugKategorie.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ugKategorie.DataSource = Me.TblThemeBindingSource
		Appearance2.BackColor = System.Drawing.Color.White
		Me.ugKategorie.DisplayLayout.Appearance = Appearance2
		UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
		UltraGridColumn6.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
		UltraGridColumn6.Header.VisiblePosition = 0
		UltraGridColumn6.Hidden = True
		UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
		UltraGridColumn9.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
		UltraGridColumn9.Header.Caption = "Theme"
		UltraGridColumn9.Header.VisiblePosition = 1
		UltraGridColumn9.Width = 235
		UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn6, UltraGridColumn9})
		Me.ugKategorie.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
		Me.ugKategorie.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
		Me.ugKategorie.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
		Me.ugKategorie.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
		Me.ugKategorie.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
		Me.ugKategorie.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
		AppearanceCard1.BackColor = System.Drawing.Color.Transparent
		Me.ugKategorie.DisplayLayout.Override.CardAreaAppearance = AppearanceCard1
		Me.ugKategorie.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
		AppearanceHeader1.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
		AppearanceHeader1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
		AppearanceHeader1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		AppearanceHeader1.FontData.BoldAsString = "True"
		AppearanceHeader1.FontData.Name = "Arial"
		AppearanceHeader1.FontData.SizeInPoints = 10.0!
		AppearanceHeader1.ForeColor = System.Drawing.Color.White
		AppearanceHeader1.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
		Me.ugKategorie.DisplayLayout.Override.HeaderAppearance = AppearanceHeader1
		Me.ugKategorie.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
		Me.ugKategorie.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
		AppearanceRow1.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
		AppearanceRow1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
		AppearanceRow1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.ugKategorie.DisplayLayout.Override.RowSelectorAppearance = AppearanceRow1
		Me.ugKategorie.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
		Me.ugKategorie.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
		AppearanceSelectedRow1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
		AppearanceSelectedRow1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(21, Byte), Integer))
		AppearanceSelectedRow1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		Me.ugKategorie.DisplayLayout.Override.SelectedRowAppearance = AppearanceSelectedRow1
		Me.ugKategorie.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
		Me.ugKategorie.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
		Me.ugKategorie.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
		Me.ugKategorie.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
		Me.ugKategorie.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
		Me.ugKategorie.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
		Me.ugKategorie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ugKategorie.Location = New System.Drawing.Point(15, 9)
		Me.ugKategorie.Name = "ugKategorie"
		Me.ugKategorie.Size = New System.Drawing.Size(274, 182)
		Me.ugKategorie.TabIndex = 155
		Me.ugKategorie.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
		Me.ugKategorie.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'TblThemeBindingSource
		'
		Me.TblThemeBindingSource.DataMember = "tblTheme"
		Me.TblThemeBindingSource.DataSource = Me.DsTheme
		'
		'DsTheme
		'
		Me.DsTheme.DataSetName = "dsTheme"
		Me.DsTheme.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(210, 198)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(79, 30)
		Me.cmdOK.TabIndex = 156
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'frmSpezificationThemeCartTitle
		'
		Me.ClientSize = New System.Drawing.Size(310, 240)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.ugKategorie)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSpezificationThemeCartTitle"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.ugKategorie, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TblThemeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsTheme, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
