<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrCommonCatalogTitel
    Inherits OBREREN.MediaManagement.MMShared.xrCorpTitel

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrCommonCatalogTitel))
        Me.xrlblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpbBG = New DevExpress.XtraReports.UI.XRPictureBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblTitle, Me.xrpbBG})
        Me.Detail.HeightF = 1732.584!
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 33.0!
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 1180.0!
        '
        'xrlblTitle
        '
        Me.xrlblTitle.Dpi = 254.0!
        Me.xrlblTitle.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrlblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.xrlblTitle.LocationFloat = New DevExpress.Utils.PointFloat(2.999999!, 205.5415!)
        Me.xrlblTitle.Multiline = True
        Me.xrlblTitle.Name = "xrlblTitle"
        Me.xrlblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblTitle.SizeF = New System.Drawing.SizeF(2036.0!, 494.8748!)
        Me.xrlblTitle.StylePriority.UseFont = False
        Me.xrlblTitle.StylePriority.UseForeColor = False
        Me.xrlblTitle.StylePriority.UseTextAlignment = False
        Me.xrlblTitle.Text = "Werkzeugaufnahmen für CNC-Drehmaschinen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tool Holders for CNC Lathes"
        Me.xrlblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'xrpbBG
        '
        Me.xrpbBG.Dpi = 254.0!
        Me.xrpbBG.Image = CType(resources.GetObject("xrpbBG.Image"), System.Drawing.Image)
        Me.xrpbBG.LocationFloat = New DevExpress.Utils.PointFloat(0.9999995!, 122.1041!)
        Me.xrpbBG.Name = "xrpbBG"
        Me.xrpbBG.SizeF = New System.Drawing.SizeF(2039.938!, 1599.896!)
        Me.xrpbBG.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'xrCommonCatalogTitel
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
        Me.BorderWidth = 0!
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.Margins = New System.Drawing.Printing.Margins(30, 30, 30, 33)
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "13.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents xrlblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpbBG As DevExpress.XtraReports.UI.XRPictureBox
End Class
