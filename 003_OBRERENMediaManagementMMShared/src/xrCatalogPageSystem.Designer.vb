<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrCatalogPageSystem
    Inherits OBREREN.MediaManagement.MMShared.xrCorpSmallFooter

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport Designer
    'It can be modified using the XtraReport Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrCatalogPageSystem))
        Me.SuggestionReportGraphicBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSuggestion = New OBREREN.MediaManagement.MMShared.dsSuggestion()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrTableOfContents1 = New DevExpress.XtraReports.UI.XRTableOfContents()
        Me.drAGW = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.DetailAGW = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.drAGWParams = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.DetailAGWParams = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.drAGWDorveren = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.DetailAGWDorveren = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.drAGWFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.PageBreakAGWFooter = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.drParamsPage = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.drParamsPageDetail = New DevExpress.XtraReports.UI.DetailBand()
        Me.xrpnlParamsRight = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrPanel3 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox2 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox3 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.xrpnlParamsLeft = New DevExpress.XtraReports.UI.XRPanel()
        Me.xrpnlParamsHeader = New DevExpress.XtraReports.UI.XRPanel()
        Me.xrlblParamsHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpictParamsTool = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpictParamsDrawing = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.drParamsPageFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.PageBreakParamsFooter = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.drStatisch = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.DetailStatisch = New DevExpress.XtraReports.UI.DetailBand()
        Me.drStatischFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.PageBreakStatischFooter = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.drStatischParams = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.DetailStatischParams = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrParamsRowEven = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.xrParamsRowOdd = New DevExpress.XtraReports.UI.XRControlStyle()
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8})
        Me.Detail.Dpi = 96.0!
        Me.Detail.HeightF = 24.0!
        Me.Detail.KeepTogether = True
        Me.Detail.PageBreak = DevExpress.XtraReports.UI.PageBreak.BeforeBandExceptFirstEntry
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.PageFooter.Dpi = 96.0!
        Me.PageFooter.HeightF = 32.0!
        Me.PageFooter.Controls.SetChildIndex(Me.xrlblFooterText, 0)
        Me.PageFooter.Controls.SetChildIndex(Me.xrlineFooter, 0)
        Me.PageFooter.Controls.SetChildIndex(Me.XrPageInfo1, 0)
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 96.0!
        Me.TopMargin.HeightF = 11.0!
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 96.0!
        Me.BottomMargin.HeightF = 11.0!
        '
        'PageHeader
        '
        Me.PageHeader.Dpi = 96.0!
        Me.PageHeader.HeightF = 53.0!
        '
        'xrlblFooterText
        '
        Me.xrlblFooterText.Dpi = 96.0!
        Me.xrlblFooterText.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 18.83466!)
        Me.xrlblFooterText.SizeF = New System.Drawing.SizeF(770.6457!, 12.70504!)
        Me.xrlblFooterText.StylePriority.UseFont = False
        '
        'xrlineFooter
        '
        Me.xrlineFooter.Dpi = 96.0!
        Me.xrlineFooter.LineWidth = 1
        Me.xrlineFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 15.43307!)
        Me.xrlineFooter.SizeF = New System.Drawing.SizeF(771.0236!, 3.401575!)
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
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 96.0!
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(7.629395E-06!, 0.3530569!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(771.0236!, 15.08!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTableOfContents1})
        Me.ReportFooter.Dpi = 96.0!
        Me.ReportFooter.HeightF = 58.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(189, 189, 189, 189, 96.0!)
        Me.ReportFooter.StylePriority.UsePadding = False
        '
        'XrTableOfContents1
        '
        Me.XrTableOfContents1.Dpi = 96.0!
        Me.XrTableOfContents1.LevelDefault.Height = 19.97908!
        Me.XrTableOfContents1.LevelTitle.Height = 18.69291!
        Me.XrTableOfContents1.LevelTitle.Text = "Inhaltsverzeichnis"
        Me.XrTableOfContents1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 9.448792!)
        Me.XrTableOfContents1.Name = "XrTableOfContents1"
        Me.XrTableOfContents1.Padding = New DevExpress.XtraPrinting.PaddingInfo(3780, 3780, 3780, 3780, 96.0!)
        '
        'drAGW
        '
        Me.drAGW.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailAGW, Me.drAGWParams, Me.drAGWDorveren, Me.drAGWFooter})
        Me.drAGW.DataMember = "NeededDimensions"
        Me.drAGW.Dpi = 96.0!
        Me.drAGW.Expanded = False
        Me.drAGW.FilterString = "[PrintOnDemandTyp] = 0"
        Me.drAGW.Level = 1
        Me.drAGW.Name = "drAGW"
        '
        'DetailAGW
        '
        Me.DetailAGW.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel10, Me.XrLabel9})
        Me.DetailAGW.Dpi = 96.0!
        Me.DetailAGW.Expanded = False
        Me.DetailAGW.HeightF = 22.0!
        Me.DetailAGW.Name = "DetailAGW"
        '
        'XrLabel10
        '
        Me.XrLabel10.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel10.Dpi = 96.0!
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(177.0!, 0.0!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(96.00003!, 22.08!)
        Me.XrLabel10.Text = "XrLabel10"
        '
        'XrLabel9
        '
        Me.XrLabel9.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.PrintOnDemandTyp")})
        Me.XrLabel9.Dpi = 96.0!
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(72.0!, 0.0!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(96.0!, 22.08!)
        Me.XrLabel9.Text = "XrLabel9"
        '
        'drAGWParams
        '
        Me.drAGWParams.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailAGWParams})
        Me.drAGWParams.DataMember = "NeededDimensions"
        Me.drAGWParams.Dpi = 96.0!
        Me.drAGWParams.Expanded = False
        Me.drAGWParams.FilterString = "[PrintOnDemandTyp] = 0"
        Me.drAGWParams.Level = 0
        Me.drAGWParams.Name = "drAGWParams"
        '
        'DetailAGWParams
        '
        Me.DetailAGWParams.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel6})
        Me.DetailAGWParams.Dpi = 96.0!
        Me.DetailAGWParams.Expanded = False
        Me.DetailAGWParams.HeightF = 15.0!
        Me.DetailAGWParams.Name = "DetailAGWParams"
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 96.0!
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(103.0!, 0.0!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(152.0!, 15.0!)
        Me.XrLabel6.Text = "AGW Params"
        '
        'drAGWDorveren
        '
        Me.drAGWDorveren.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailAGWDorveren})
        Me.drAGWDorveren.DataMember = "NeededDimensions"
        Me.drAGWDorveren.Dpi = 96.0!
        Me.drAGWDorveren.Expanded = False
        Me.drAGWDorveren.FilterString = "[PrintOnDemandTyp] = 0"
        Me.drAGWDorveren.Level = 1
        Me.drAGWDorveren.Name = "drAGWDorveren"
        '
        'DetailAGWDorveren
        '
        Me.DetailAGWDorveren.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel7})
        Me.DetailAGWDorveren.Dpi = 96.0!
        Me.DetailAGWDorveren.Expanded = False
        Me.DetailAGWDorveren.HeightF = 15.0!
        Me.DetailAGWDorveren.Name = "DetailAGWDorveren"
        '
        'XrLabel7
        '
        Me.XrLabel7.Dpi = 96.0!
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(103.0!, 0.0!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(152.0!, 15.0!)
        Me.XrLabel7.Text = "AGW Dorveren"
        '
        'drAGWFooter
        '
        Me.drAGWFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.PageBreakAGWFooter})
        Me.drAGWFooter.Dpi = 96.0!
        Me.drAGWFooter.HeightF = 1.0!
        Me.drAGWFooter.Name = "drAGWFooter"
        '
        'PageBreakAGWFooter
        '
        Me.PageBreakAGWFooter.Dpi = 96.0!
        Me.PageBreakAGWFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.PageBreakAGWFooter.Name = "PageBreakAGWFooter"
        '
        'drParamsPage
        '
        Me.drParamsPage.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.drParamsPageDetail, Me.drAGW, Me.drParamsPageFooter, Me.drStatisch})
        Me.drParamsPage.DataMember = "NeededDimensions"
        Me.drParamsPage.Dpi = 96.0!
        Me.drParamsPage.Level = 0
        Me.drParamsPage.Name = "drParamsPage"
        '
        'drParamsPageDetail
        '
        Me.drParamsPageDetail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrpnlParamsRight, Me.xrpnlParamsLeft})
        Me.drParamsPageDetail.Dpi = 96.0!
        Me.drParamsPageDetail.HeightF = 423.307!
        Me.drParamsPageDetail.Name = "drParamsPageDetail"
        '
        'xrpnlParamsRight
        '
        Me.xrpnlParamsRight.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox2, Me.XrPanel3, Me.XrLabel4, Me.XrPictureBox3})
        Me.xrpnlParamsRight.Dpi = 96.0!
        Me.xrpnlParamsRight.LocationFloat = New DevExpress.Utils.PointFloat(1.354309!, 0.0!)
        Me.xrpnlParamsRight.Name = "xrpnlParamsRight"
        Me.xrpnlParamsRight.SizeF = New System.Drawing.SizeF(770.6457!, 423.307!)
        Me.xrpnlParamsRight.Visible = False
        '
        'XrPanel3
        '
        Me.XrPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.XrPanel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.XrPanel3.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2})
        Me.XrPanel3.Dpi = 96.0!
        Me.XrPanel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2.286804!)
        Me.XrPanel3.Name = "XrPanel3"
        Me.XrPanel3.SizeF = New System.Drawing.SizeF(771.0236!, 37.79527!)
        Me.XrPanel3.StylePriority.UseBackColor = False
        Me.XrPanel3.StylePriority.UseBorderColor = False
        Me.XrPanel3.StylePriority.UseBorders = False
        '
        'XrLabel2
        '
        Me.XrLabel2.BackColor = System.Drawing.Color.Transparent
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment"), New DevExpress.XtraReports.UI.XRBinding("Bookmark", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel2.Dpi = 96.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(15.80978!, 11.55118!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(489.5747!, 20.0!)
        Me.XrLabel2.StylePriority.UseBackColor = False
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseFont = False
        '
        'XrPictureBox2
        '
        Me.XrPictureBox2.BackColor = System.Drawing.Color.White
        Me.XrPictureBox2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.XrPictureBox2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPictureBox2.BorderWidth = 1.0!
        Me.XrPictureBox2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Tool")})
        Me.XrPictureBox2.Dpi = 96.0!
        Me.XrPictureBox2.Image = CType(resources.GetObject("XrPictureBox2.Image"), System.Drawing.Image)
        Me.XrPictureBox2.LocationFloat = New DevExpress.Utils.PointFloat(565.1171!, 12.86949!)
        Me.XrPictureBox2.Name = "XrPictureBox2"
        Me.XrPictureBox2.SizeF = New System.Drawing.SizeF(188.9764!, 148.1575!)
        Me.XrPictureBox2.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        Me.XrPictureBox2.StylePriority.UseBackColor = False
        Me.XrPictureBox2.StylePriority.UseBorderColor = False
        Me.XrPictureBox2.StylePriority.UseBorders = False
        Me.XrPictureBox2.StylePriority.UseBorderWidth = False
        '
        'XrLabel4
        '
        Me.XrLabel4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel4.Dpi = 96.0!
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(565.1171!, 186.6732!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(96.0!, 22.08!)
        Me.XrLabel4.Text = "XrLabel3"
        '
        'XrPictureBox3
        '
        Me.XrPictureBox3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Katalog")})
        Me.XrPictureBox3.Dpi = 96.0!
        Me.XrPictureBox3.Image = CType(resources.GetObject("XrPictureBox3.Image"), System.Drawing.Image)
        Me.XrPictureBox3.LocationFloat = New DevExpress.Utils.PointFloat(2.809775!, 43.06752!)
        Me.XrPictureBox3.Name = "XrPictureBox3"
        Me.XrPictureBox3.SizeF = New System.Drawing.SizeF(542.3074!, 377.9527!)
        Me.XrPictureBox3.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'xrpnlParamsLeft
        '
        Me.xrpnlParamsLeft.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrpictParamsTool, Me.xrpnlParamsHeader, Me.XrLabel3, Me.xrpictParamsDrawing})
        Me.xrpnlParamsLeft.Dpi = 96.0!
        Me.xrpnlParamsLeft.LocationFloat = New DevExpress.Utils.PointFloat(7.629395E-06!, 0.0!)
        Me.xrpnlParamsLeft.Name = "xrpnlParamsLeft"
        Me.xrpnlParamsLeft.SizeF = New System.Drawing.SizeF(770.6457!, 423.307!)
        '
        'xrpnlParamsHeader
        '
        Me.xrpnlParamsHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.xrpnlParamsHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.xrpnlParamsHeader.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xrpnlParamsHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblParamsHeader})
        Me.xrpnlParamsHeader.Dpi = 96.0!
        Me.xrpnlParamsHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 2.286804!)
        Me.xrpnlParamsHeader.Name = "xrpnlParamsHeader"
        Me.xrpnlParamsHeader.SizeF = New System.Drawing.SizeF(771.0236!, 37.79527!)
        Me.xrpnlParamsHeader.StylePriority.UseBackColor = False
        Me.xrpnlParamsHeader.StylePriority.UseBorderColor = False
        Me.xrpnlParamsHeader.StylePriority.UseBorders = False
        '
        'xrlblParamsHeader
        '
        Me.xrlblParamsHeader.BackColor = System.Drawing.Color.Transparent
        Me.xrlblParamsHeader.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.xrlblParamsHeader.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment"), New DevExpress.XtraReports.UI.XRBinding("Bookmark", Nothing, "NeededDimensions.Comment")})
        Me.xrlblParamsHeader.Dpi = 96.0!
        Me.xrlblParamsHeader.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrlblParamsHeader.LocationFloat = New DevExpress.Utils.PointFloat(217.4486!, 11.55118!)
        Me.xrlblParamsHeader.Name = "xrlblParamsHeader"
        Me.xrlblParamsHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.xrlblParamsHeader.SizeF = New System.Drawing.SizeF(489.5747!, 20.0!)
        Me.xrlblParamsHeader.StylePriority.UseBackColor = False
        Me.xrlblParamsHeader.StylePriority.UseBorders = False
        Me.xrlblParamsHeader.StylePriority.UseFont = False
        '
        'xrpictParamsTool
        '
        Me.xrpictParamsTool.BackColor = System.Drawing.Color.White
        Me.xrpictParamsTool.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.xrpictParamsTool.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.xrpictParamsTool.BorderWidth = 1.0!
        Me.xrpictParamsTool.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Tool")})
        Me.xrpictParamsTool.Dpi = 96.0!
        Me.xrpictParamsTool.Image = CType(resources.GetObject("xrpictParamsTool.Image"), System.Drawing.Image)
        Me.xrpictParamsTool.LocationFloat = New DevExpress.Utils.PointFloat(15.80977!, 12.86949!)
        Me.xrpictParamsTool.Name = "xrpictParamsTool"
        Me.xrpictParamsTool.SizeF = New System.Drawing.SizeF(188.9764!, 148.1575!)
        Me.xrpictParamsTool.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        Me.xrpictParamsTool.StylePriority.UseBackColor = False
        Me.xrpictParamsTool.StylePriority.UseBorderColor = False
        Me.xrpictParamsTool.StylePriority.UseBorders = False
        Me.xrpictParamsTool.StylePriority.UseBorderWidth = False
        '
        'XrLabel3
        '
        Me.XrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel3.Dpi = 96.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(71.81103!, 186.6732!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(96.0!, 22.08!)
        Me.XrLabel3.Text = "XrLabel3"
        '
        'xrpictParamsDrawing
        '
        Me.xrpictParamsDrawing.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Katalog")})
        Me.xrpictParamsDrawing.Dpi = 96.0!
        Me.xrpictParamsDrawing.Image = CType(resources.GetObject("xrpictParamsDrawing.Image"), System.Drawing.Image)
        Me.xrpictParamsDrawing.LocationFloat = New DevExpress.Utils.PointFloat(226.5827!, 43.06752!)
        Me.xrpictParamsDrawing.Name = "xrpictParamsDrawing"
        Me.xrpictParamsDrawing.SizeF = New System.Drawing.SizeF(542.3074!, 377.9527!)
        Me.xrpictParamsDrawing.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'drParamsPageFooter
        '
        Me.drParamsPageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.PageBreakParamsFooter})
        Me.drParamsPageFooter.Dpi = 96.0!
        Me.drParamsPageFooter.HeightF = 1.0!
        Me.drParamsPageFooter.Name = "drParamsPageFooter"
        '
        'PageBreakParamsFooter
        '
        Me.PageBreakParamsFooter.Dpi = 96.0!
        Me.PageBreakParamsFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.PageBreakParamsFooter.Name = "PageBreakParamsFooter"
        '
        'drStatisch
        '
        Me.drStatisch.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailStatisch, Me.drStatischFooter, Me.drStatischParams})
        Me.drStatisch.DataMember = "NeededDimensions"
        Me.drStatisch.Dpi = 96.0!
        Me.drStatisch.Level = 0
        Me.drStatisch.Name = "drStatisch"
        '
        'DetailStatisch
        '
        Me.DetailStatisch.Dpi = 96.0!
        Me.DetailStatisch.HeightF = 0.0!
        Me.DetailStatisch.Name = "DetailStatisch"
        '
        'drStatischFooter
        '
        Me.drStatischFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.PageBreakStatischFooter})
        Me.drStatischFooter.Dpi = 96.0!
        Me.drStatischFooter.Expanded = False
        Me.drStatischFooter.HeightF = 2.0!
        Me.drStatischFooter.Name = "drStatischFooter"
        '
        'PageBreakStatischFooter
        '
        Me.PageBreakStatischFooter.Dpi = 96.0!
        Me.PageBreakStatischFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.PageBreakStatischFooter.Name = "PageBreakStatischFooter"
        '
        'drStatischParams
        '
        Me.drStatischParams.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailStatischParams})
        Me.drStatischParams.DataMember = "ParamsData"
        Me.drStatischParams.Dpi = 96.0!
        Me.drStatischParams.Level = 0
        Me.drStatischParams.Name = "drStatischParams"
        '
        'DetailStatischParams
        '
        Me.DetailStatischParams.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1})
        Me.DetailStatischParams.Dpi = 96.0!
        Me.DetailStatischParams.HeightF = 24.0!
        Me.DetailStatischParams.Name = "DetailStatischParams"
        '
        'XrTable1
        '
        Me.XrTable1.Dpi = 96.0!
        Me.XrTable1.EvenStyleName = "xrParamsRowEven"
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(1.354309!, 0.0!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.OddStyleName = "xrParamsRowOdd"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(767.5358!, 24.0!)
        Me.XrTable1.Visible = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1})
        Me.XrTableRow1.Dpi = 96.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ParamsData.KTXT")})
        Me.XrTableCell1.Dpi = 96.0!
        Me.XrTableCell1.EvenStyleName = "xrParamsRowEven"
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.OddStyleName = "xrParamsRowOdd"
        Me.XrTableCell1.Text = "XrTableCell1"
        Me.XrTableCell1.Weight = 3.0R
        '
        'XrLabel8
        '
        Me.XrLabel8.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "CatalogDefinition.DetailText")})
        Me.XrLabel8.Dpi = 96.0!
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(193.0!, 0.0!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(96.00002!, 22.08!)
        Me.XrLabel8.Text = "XrLabel8"
        '
        'xrParamsRowEven
        '
        Me.xrParamsRowEven.BackColor = System.Drawing.Color.LightBlue
        Me.xrParamsRowEven.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.xrParamsRowEven.Name = "xrParamsRowEven"
        '
        'xrParamsRowOdd
        '
        Me.xrParamsRowOdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.xrParamsRowOdd.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.xrParamsRowOdd.Name = "xrParamsRowOdd"
        '
        'xrCatalogPageSystem
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.PageFooter, Me.ReportFooter, Me.drParamsPage})
        Me.DataMember = "CatalogDefinition"
        Me.DataSourceSchema = resources.GetString("$this.DataSourceSchema")
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.Dpi = 96.0!
        Me.Margins = New System.Drawing.Printing.Margins(11, 11, 11, 11)
        Me.PageHeight = 1123
        Me.PageWidth = 794
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.Pixels
        Me.SnapGridSize = 12.0!
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.xrParamsRowEven, Me.xrParamsRowOdd})
        Me.Version = "14.1"
        Me.Controls.SetChildIndex(Me.drParamsPage, 0)
        Me.Controls.SetChildIndex(Me.ReportFooter, 0)
        Me.Controls.SetChildIndex(Me.PageFooter, 0)
        Me.Controls.SetChildIndex(Me.PageHeader, 0)
        Me.Controls.SetChildIndex(Me.BottomMargin, 0)
        Me.Controls.SetChildIndex(Me.TopMargin, 0)
        Me.Controls.SetChildIndex(Me.Detail, 0)
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SuggestionReportGraphicBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSuggestion As dsSuggestion
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrTableOfContents1 As DevExpress.XtraReports.UI.XRTableOfContents
    Friend WithEvents drAGW As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailAGW As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drAGWParams As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailAGWParams As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drAGWDorveren As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailAGWDorveren As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drParamsPage As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents drParamsPageDetail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drParamsPageFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents PageBreakParamsFooter As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents drAGWFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents PageBreakAGWFooter As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents drStatisch As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailStatisch As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drStatischFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents drStatischParams As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailStatischParams As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageBreakStatischFooter As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents xrParamsRowEven As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrParamsRowOdd As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrpnlParamsLeft As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrpnlParamsHeader As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrlblParamsHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpictParamsTool As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpictParamsDrawing As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents xrpnlParamsRight As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrPanel3 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox2 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox3 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
End Class
