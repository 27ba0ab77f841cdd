<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrCatalogPage
    Inherits OBREREN.MediaManagement.MMShared.xrCorpSmallFooter

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrCatalogPage))
        Me.SuggestionReportGraphicBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsSuggestion = New OBREREN.MediaManagement.MMShared.dsSuggestion()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.ParamsPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpbDrawing = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox2 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.drAGW = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail3 = New DevExpress.XtraReports.UI.DetailBand()
        Me.drAGWParams = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.drAGWDorveren = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail2 = New DevExpress.XtraReports.UI.DetailBand()
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox2, Me.xrpbDrawing, Me.XrLine1, Me.XrLine3, Me.XrPanel1, Me.XrLabel3})
        Me.Detail.HeightF = 1161.0!
        Me.Detail.KeepTogether = True
        Me.Detail.PageBreak = DevExpress.XtraReports.UI.PageBreak.AfterBand
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.ParamsPageInfo})
        Me.PageFooter.HeightF = 101.0!
        Me.PageFooter.Controls.SetChildIndex(Me.xrlblFooterText, 0)
        Me.PageFooter.Controls.SetChildIndex(Me.xrlineFooter, 0)
        Me.PageFooter.Controls.SetChildIndex(Me.ParamsPageInfo, 0)
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 140.0!
        '
        'xrlblFooterText
        '
        Me.xrlblFooterText.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 53.83339!)
        Me.xrlblFooterText.SizeF = New System.Drawing.SizeF(2039.0!, 38.50003!)
        Me.xrlblFooterText.StylePriority.UseFont = False
        '
        'xrlineFooter
        '
        Me.xrlineFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 44.83333!)
        Me.xrlineFooter.SizeF = New System.Drawing.SizeF(2040.0!, 9.0!)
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
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.XrControlStyle1.Name = "XrControlStyle1"
        Me.XrControlStyle1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'ParamsPageInfo
        '
        Me.ParamsPageInfo.Dpi = 254.0!
        Me.ParamsPageInfo.LocationFloat = New DevExpress.Utils.PointFloat(2.018611E-05!, 4.93413!)
        Me.ParamsPageInfo.Name = "XrPageInfo1"
        Me.ParamsPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.ParamsPageInfo.SizeF = New System.Drawing.SizeF(2040.0!, 39.89917!)
        Me.ParamsPageInfo.StylePriority.UseTextAlignment = False
        Me.ParamsPageInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel3
        '
        Me.XrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(26.45833!, 648.0176!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(254.0!, 58.41992!)
        Me.XrLabel3.Text = "XrLabel3"
        '
        'xrpbDrawing
        '
        Me.xrpbDrawing.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Katalog")})
        Me.xrpbDrawing.Dpi = 254.0!
        Me.xrpbDrawing.Image = CType(resources.GetObject("xrpbDrawing.Image"), System.Drawing.Image)
        Me.xrpbDrawing.LocationFloat = New DevExpress.Utils.PointFloat(536.6245!, 161.3958!)
        Me.xrpbDrawing.Name = "xrpbDrawing"
        Me.xrpbDrawing.SizeF = New System.Drawing.SizeF(1500.0!, 1000.0!)
        Me.xrpbDrawing.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        '
        'XrLine1
        '
        Me.XrLine1.BorderColor = System.Drawing.Color.Black
        Me.XrLine1.Dpi = 254.0!
        Me.XrLine1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.XrLine1.LineWidth = 3
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(1.291669!, 0.0!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(2040.0!, 39.6875!)
        Me.XrLine1.StylePriority.UseBorderColor = False
        Me.XrLine1.StylePriority.UseForeColor = False
        '
        'XrLine3
        '
        Me.XrLine3.BorderColor = System.Drawing.Color.Black
        Me.XrLine3.Dpi = 254.0!
        Me.XrLine3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.XrLine3.LineWidth = 3
        Me.XrLine3.LocationFloat = New DevExpress.Utils.PointFloat(1.291669!, 122.7083!)
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.SizeF = New System.Drawing.SizeF(2040.0!, 39.68749!)
        Me.XrLine3.StylePriority.UseBorderColor = False
        Me.XrLine3.StylePriority.UseForeColor = False
        '
        'XrPanel1
        '
        Me.XrPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel2})
        Me.XrPanel1.Dpi = 254.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(1.291669!, 31.0833!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(2040.0!, 100.0!)
        Me.XrPanel1.StylePriority.UseBackColor = False
        '
        'XrLabel2
        '
        Me.XrLabel2.BackColor = System.Drawing.Color.Transparent
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "NeededDimensions.Comment"), New DevExpress.XtraReports.UI.XRBinding("Bookmark", Nothing, "NeededDimensions.Comment")})
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(545.3327!, 30.5625!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(1295.333!, 52.91667!)
        Me.XrLabel2.StylePriority.UseBackColor = False
        Me.XrLabel2.StylePriority.UseFont = False
        '
        'XrPictureBox2
        '
        Me.XrPictureBox2.BackColor = System.Drawing.Color.White
        Me.XrPictureBox2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.XrPictureBox2.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrPictureBox2.BorderWidth = 1.0!
        Me.XrPictureBox2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Image", Nothing, "NeededDimensions.Picture_Tool")})
        Me.XrPictureBox2.Dpi = 254.0!
        Me.XrPictureBox2.Image = CType(resources.GetObject("XrPictureBox2.Image"), System.Drawing.Image)
        Me.XrPictureBox2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 61.64579!)
        Me.XrPictureBox2.Name = "XrPictureBox2"
        Me.XrPictureBox2.SizeF = New System.Drawing.SizeF(500.0!, 392.0001!)
        Me.XrPictureBox2.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.XrPictureBox2.StylePriority.UseBackColor = False
        Me.XrPictureBox2.StylePriority.UseBorderColor = False
        Me.XrPictureBox2.StylePriority.UseBorders = False
        Me.XrPictureBox2.StylePriority.UseBorderWidth = False
        '
        'drAGW
        '
        Me.drAGW.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail3, Me.drAGWParams, Me.drAGWDorveren})
        Me.drAGW.Dpi = 254.0!
        Me.drAGW.Level = 0
        Me.drAGW.Name = "drAGW"
        '
        'Detail3
        '
        Me.Detail3.Dpi = 254.0!
        Me.Detail3.HeightF = 0.0!
        Me.Detail3.Name = "Detail3"
        '
        'drAGWParams
        '
        Me.drAGWParams.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1})
        Me.drAGWParams.DataMember = "ParamsData"
        Me.drAGWParams.Dpi = 254.0!
        Me.drAGWParams.Level = 0
        Me.drAGWParams.Name = "drAGWParams"
        '
        'Detail1
        '
        Me.Detail1.Dpi = 254.0!
        Me.Detail1.HeightF = 254.0!
        Me.Detail1.Name = "Detail1"
        '
        'drAGWDorveren
        '
        Me.drAGWDorveren.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail2})
        Me.drAGWDorveren.Dpi = 254.0!
        Me.drAGWDorveren.Level = 1
        Me.drAGWDorveren.Name = "drAGWDorveren"
        '
        'Detail2
        '
        Me.Detail2.Dpi = 254.0!
        Me.Detail2.HeightF = 254.0!
        Me.Detail2.Name = "Detail2"
        '
        'xrCatalogPage
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.PageFooter, Me.drAGW})
        Me.DataMember = "NeededDimensions"
        Me.DataSourceSchema = resources.GetString("$this.DataSourceSchema")
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1})
        Me.Version = "14.1"
        Me.Controls.SetChildIndex(Me.drAGW, 0)
        Me.Controls.SetChildIndex(Me.PageFooter, 0)
        Me.Controls.SetChildIndex(Me.PageHeader, 0)
        Me.Controls.SetChildIndex(Me.BottomMargin, 0)
        Me.Controls.SetChildIndex(Me.TopMargin, 0)
        Me.Controls.SetChildIndex(Me.Detail, 0)
        CType(Me.SuggestionReportGraphicBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSuggestion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SuggestionReportGraphicBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsSuggestion As OBREREN.MediaManagement.MMShared.dsSuggestion
    Friend WithEvents XrControlStyle1 As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents ParamsPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpbDrawing As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox2 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents drAGW As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail3 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drAGWParams As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents drAGWDorveren As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail2 As DevExpress.XtraReports.UI.DetailBand
End Class
