<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrCorpSmallFooter
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrCorpSmallFooter))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.xrlineFooter = New DevExpress.XtraReports.UI.XRLine()
        Me.xrlblFooterText = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 2694.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 30.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 30.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox1})
        Me.PageHeader.Dpi = 254.0!
        Me.PageHeader.HeightF = 169.125!
        Me.PageHeader.Name = "PageHeader"
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.Image = CType(resources.GetObject("XrPictureBox1.Image"), System.Drawing.Image)
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(2039.0!, 140.0!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlineFooter, Me.xrlblFooterText})
        Me.PageFooter.Dpi = 254.0!
        Me.PageFooter.HeightF = 57.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'xrlineFooter
        '
        Me.xrlineFooter.Dpi = 254.0!
        Me.xrlineFooter.LineWidth = 3
        Me.xrlineFooter.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 7.0!)
        Me.xrlineFooter.Name = "xrlineFooter"
        Me.xrlineFooter.SizeF = New System.Drawing.SizeF(2026.708!, 7.9375!)
        '
        'xrlblFooterText
        '
        Me.xrlblFooterText.Dpi = 254.0!
        Me.xrlblFooterText.Font = New System.Drawing.Font("Arial", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrlblFooterText.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 16.0!)
        Me.xrlblFooterText.Name = "xrlblFooterText"
        Me.xrlblFooterText.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblFooterText.SizeF = New System.Drawing.SizeF(2039.0!, 38.50002!)
        Me.xrlblFooterText.StylePriority.UseFont = False
        Me.xrlblFooterText.Text = "Sample Tools GmbH & Co. KG · Musterweg 1 · D-12345 Musterstadt · Tel. +49(0)1234-567" & _
            "89-0 · Fax +49(0)1234-56789-30 · info@sample-tools.example · www.sample-tools.example"
        '
        'xrCorpSmallFooter
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.PageFooter})
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.DisplayName = " "
        Me.Dpi = 254.0!
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margins = New System.Drawing.Printing.Margins(30, 30, 30, 30)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ShowPrintMarginsWarning = False
        Me.SnapGridSize = 31.75!
        Me.Version = "13.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Public WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Public WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Public WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Public WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Public WithEvents xrlblFooterText As DevExpress.XtraReports.UI.XRLabel
    Public WithEvents xrlineFooter As DevExpress.XtraReports.UI.XRLine
End Class
