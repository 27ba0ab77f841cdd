<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrSuggestionGraphics
    Inherits OBREREN.MediaManagement.MMShared.xrCorpSmallFooter

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrSuggestionGraphics))
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.xrtcPict = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xrpb3D = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xrtcQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrtcText = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xrlblToolText = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblToolHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.SuggestionReportGraphicBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSuggestion = New OBREREN.MediaManagement.MMShared.dsSuggestion()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        Me.Detail.HeightF = 500.2708!
        Me.Detail.KeepTogether = True
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 227.3333!
        '
        'xrlblFooterText
        '
        Me.xrlblFooterText.StylePriority.UseFont = False
        '
        'XrTable1
        '
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(71.4375!, 38.0!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(1897.062!, 420.0!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrtcPict, Me.XrTableCell1, Me.xrtcQuantity, Me.xrtcText})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 0.998365987587309R
        '
        'xrtcPict
        '
        Me.xrtcPict.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.xrtcPict.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrpb3D})
        Me.xrtcPict.Dpi = 254.0!
        Me.xrtcPict.Name = "xrtcPict"
        Me.xrtcPict.StylePriority.UseBackColor = False
        Me.xrtcPict.Weight = 0.8776729435910742R
        '
        'xrpb3D
        '
        Me.xrpb3D.BackColor = System.Drawing.Color.White
        Me.xrpb3D.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "SuggestionReportGraphic.Graphic"), New DevExpress.XtraReports.UI.XRBinding("NavigateUrl", Nothing, "SuggestionReportGraphic.NavigateURL")})
        Me.xrpb3D.Dpi = 254.0!
        Me.xrpb3D.Image = CType(resources.GetObject("xrpb3D.Image"), System.Drawing.Image)
        Me.xrpb3D.LocationFloat = New DevExpress.Utils.PointFloat(17.5!, 17.5!)
        Me.xrpb3D.Name = "xrpb3D"
        Me.xrpb3D.SizeF = New System.Drawing.SizeF(520.0!, 385.0!)
        Me.xrpb3D.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        Me.xrpb3D.StylePriority.UseBackColor = False
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Weight = 0.08467026360148287R
        '
        'xrtcQuantity
        '
        Me.xrtcQuantity.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.xrtcQuantity.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2})
        Me.xrtcQuantity.Dpi = 254.0!
        Me.xrtcQuantity.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.xrtcQuantity.Name = "xrtcQuantity"
        Me.xrtcQuantity.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 103, 0, 254.0!)
        Me.xrtcQuantity.StylePriority.UseBackColor = False
        Me.xrtcQuantity.StylePriority.UseFont = False
        Me.xrtcQuantity.StylePriority.UsePadding = False
        Me.xrtcQuantity.StylePriority.UseTextAlignment = False
        Me.xrtcQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.xrtcQuantity.Weight = 0.19665252309045964R
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "SuggestionDetail.Quantity", "{0}x"), New DevExpress.XtraReports.UI.XRBinding("NavigateUrl", Nothing, "SuggestionReportGraphic.NavigateURL")})
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(5.000061!, 25.00003!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(100.5416!, 227.5417!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseForeColor = False
        '
        'xrtcText
        '
        Me.xrtcText.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.xrtcText.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblToolText, Me.xrlblToolHeader})
        Me.xrtcText.Dpi = 254.0!
        Me.xrtcText.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xrtcText.Multiline = True
        Me.xrtcText.Name = "xrtcText"
        Me.xrtcText.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 50, 0, 254.0!)
        Me.xrtcText.StylePriority.UseBackColor = False
        Me.xrtcText.StylePriority.UseFont = False
        Me.xrtcText.StylePriority.UsePadding = False
        Me.xrtcText.Weight = 1.8410042697169835R
        '
        'xrlblToolText
        '
        Me.xrlblToolText.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.Solid
        Me.xrlblToolText.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.xrlblToolText.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "SuggestionReportGraphic.PosText"), New DevExpress.XtraReports.UI.XRBinding("NavigateUrl", Nothing, "SuggestionReportGraphic.NavigateURL")})
        Me.xrlblToolText.Dpi = 254.0!
        Me.xrlblToolText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.xrlblToolText.ForeColor = System.Drawing.Color.Black
        Me.xrlblToolText.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 128.6876!)
        Me.xrlblToolText.Multiline = True
        Me.xrlblToolText.Name = "xrlblToolText"
        Me.xrlblToolText.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblToolText.SizeF = New System.Drawing.SizeF(1123.021!, 266.3124!)
        Me.xrlblToolText.StylePriority.UseBorderDashStyle = False
        Me.xrlblToolText.StylePriority.UseBorders = False
        Me.xrlblToolText.StylePriority.UseFont = False
        Me.xrlblToolText.StylePriority.UseForeColor = False
        '
        'xrlblToolHeader
        '
        Me.xrlblToolHeader.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "SuggestionReportGraphic.PosHeader"), New DevExpress.XtraReports.UI.XRBinding("NavigateUrl", Nothing, "SuggestionReportGraphic.NavigateURL")})
        Me.xrlblToolHeader.Dpi = 254.0!
        Me.xrlblToolHeader.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.xrlblToolHeader.ForeColor = System.Drawing.Color.Black
        Me.xrlblToolHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00011!)
        Me.xrlblToolHeader.Name = "xrlblToolHeader"
        Me.xrlblToolHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblToolHeader.SizeF = New System.Drawing.SizeF(1123.021!, 79.37506!)
        Me.xrlblToolHeader.StylePriority.UseFont = False
        Me.xrlblToolHeader.StylePriority.UseForeColor = False
        '
        'XrLabel1
        '
        Me.XrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "SuggestionDetail.Quantity", "{0}x")})
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(9.395691!, 25.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(153.4583!, 346.6041!)
        Me.XrLabel1.StylePriority.UseForeColor = False
        Me.XrLabel1.Text = "XrLabel1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Dpi = 254.0!
        Me.GroupHeader1.HeightF = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'SuggestionReportGraphicBindingSource
        '
        Me.SuggestionReportGraphicBindingSource.DataMember = "SuggestionReportGraphic"
        Me.SuggestionReportGraphicBindingSource.DataSource = Me.DsSuggestion
        '
        'DsSuggestion
        '
        Me.DsSuggestion.DataSetName = "dsSuggestion"
        Me.DsSuggestion.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'xrSuggestionGraphics
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.GroupHeader1, Me.PageFooter})
        Me.Bookmark = "ISP"
        Me.DataSourceSchema = resources.GetString("$this.DataSourceSchema")
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.Version = "14.1"
        Me.Controls.SetChildIndex(Me.PageFooter, 0)
        Me.Controls.SetChildIndex(Me.GroupHeader1, 0)
        Me.Controls.SetChildIndex(Me.PageHeader, 0)
        Me.Controls.SetChildIndex(Me.BottomMargin, 0)
        Me.Controls.SetChildIndex(Me.TopMargin, 0)
        Me.Controls.SetChildIndex(Me.Detail, 0)
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrtcPict As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrtcQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrtcText As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrpb3D As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblToolHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblToolText As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SuggestionReportGraphicBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSuggestion As OBREREN.MediaManagement.MMShared.dsSuggestion
End Class
