<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpezificationThemeTitle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ugSpezifikation As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ugKategorie As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents TblThemeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsTheme As OBREREN.MediaManagement.MMShared.dsTheme

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tblSpezikation", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tblSpezifikationID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Spezifikation", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_tblSpezifikationTranslationID")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("tblTheme", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tblThemeID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ugSpezifikation = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ugKategorie = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TblThemeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTheme = New OBREREN.MediaManagement.MMShared.dsTheme()
        Me.cmdOK = New System.Windows.Forms.Button()
        CType(Me.ugSpezifikation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugKategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblThemeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTheme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ugSpezifikation
        '
        Me.ugSpezifikation.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor = System.Drawing.Color.White
        Me.ugSpezifikation.DisplayLayout.Appearance = Appearance8
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn2.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 219
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3})
        Me.ugSpezifikation.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ugSpezifikation.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugSpezifikation.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.ugSpezifikation.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.ugSpezifikation.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.ugSpezifikation.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.ugSpezifikation.DisplayLayout.Override.CardAreaAppearance = Appearance1
        Me.ugSpezifikation.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.ugSpezifikation.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.ugSpezifikation.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ugSpezifikation.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugSpezifikation.DisplayLayout.Override.RowSelectorAppearance = Appearance3
        Me.ugSpezifikation.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.ugSpezifikation.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(21, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugSpezifikation.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.ugSpezifikation.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugSpezifikation.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugSpezifikation.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.ugSpezifikation.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
        Me.ugSpezifikation.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.ugSpezifikation.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.ugSpezifikation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugSpezifikation.Location = New System.Drawing.Point(12, 12)
        Me.ugSpezifikation.Name = "ugSpezifikation"
        Me.ugSpezifikation.Size = New System.Drawing.Size(258, 182)
        Me.ugSpezifikation.TabIndex = 148
        Me.ugSpezifikation.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.ugSpezifikation.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        '
        'ugKategorie
        '
        Me.ugKategorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ugKategorie.DataSource = Me.TblThemeBindingSource
        Appearance5.BackColor = System.Drawing.Color.White
        Me.ugKategorie.DisplayLayout.Appearance = Appearance5
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn4.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        UltraGridColumn5.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        UltraGridColumn5.Header.Caption = "Theme"
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn5.Width = 235
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5})
        Me.ugKategorie.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.ugKategorie.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugKategorie.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.ugKategorie.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.ugKategorie.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.ugKategorie.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.ugKategorie.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Me.ugKategorie.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Arial"
        Appearance7.FontData.SizeInPoints = 10.0!
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.ugKategorie.DisplayLayout.Override.HeaderAppearance = Appearance7
        Me.ugKategorie.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ugKategorie.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugKategorie.DisplayLayout.Override.RowSelectorAppearance = Appearance9
        Me.ugKategorie.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.ugKategorie.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(21, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugKategorie.DisplayLayout.Override.SelectedRowAppearance = Appearance10
        Me.ugKategorie.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugKategorie.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugKategorie.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.ugKategorie.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
        Me.ugKategorie.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.ugKategorie.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.ugKategorie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugKategorie.Location = New System.Drawing.Point(286, 12)
        Me.ugKategorie.Name = "ugKategorie"
        Me.ugKategorie.Size = New System.Drawing.Size(274, 182)
        Me.ugKategorie.TabIndex = 155
        Me.ugKategorie.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.ugKategorie.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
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
        Me.cmdOK.Location = New System.Drawing.Point(481, 201)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(79, 30)
        Me.cmdOK.TabIndex = 156
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmSpezificationThemeTitle
        '
        Me.ClientSize = New System.Drawing.Size(581, 240)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.ugKategorie)
        Me.Controls.Add(Me.ugSpezifikation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSpezificationThemeTitle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ugSpezifikation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugKategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblThemeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTheme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
