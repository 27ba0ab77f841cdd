<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class xrCatalogTitel
    Inherits xrCorpTitel

    'Diese Methode wird vom Bericht-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' XtraReport overrides dispose to clean up the component list.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Erforderliche Methode für die Designerunterstützung. 
    ''' Der Inhalt der Methode kann nicht mit dem Code-Editor geändert werden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrCatalogTitel))
        Me.xrlblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpbTurret = New DevExpress.XtraReports.UI.XRPictureBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrpbTurret, Me.xrlblTitle, Me.xrlblHeader})
        Me.Detail.HeightF = 1615.313!
        '
        'xrlblHeader
        '
        Me.xrlblHeader.Dpi = 254.0!
        Me.xrlblHeader.Font = New System.Drawing.Font("Arial Black", 24.0!)
        Me.xrlblHeader.LocationFloat = New DevExpress.Utils.PointFloat(438.2292!, 358.4791!)
        Me.xrlblHeader.Multiline = True
        Me.xrlblHeader.Name = "xrlblHeader"
        Me.xrlblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblHeader.SizeF = New System.Drawing.SizeF(1546.875!, 510.6458!)
        Me.xrlblHeader.StylePriority.UseFont = False
        Me.xrlblHeader.StylePriority.UseTextAlignment = False
        Me.xrlblHeader.Text = "Hersteller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Maschine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Typ"
        Me.xrlblHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'xrlblTitle
        '
        Me.xrlblTitle.Dpi = 254.0!
        Me.xrlblTitle.Font = New System.Drawing.Font("Arial Black", 24.0!)
        Me.xrlblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.xrlblTitle.LocationFloat = New DevExpress.Utils.PointFloat(25.00001!, 122.8959!)
        Me.xrlblTitle.Multiline = True
        Me.xrlblTitle.Name = "xrlblTitle"
        Me.xrlblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblTitle.SizeF = New System.Drawing.SizeF(1991.0!, 100.5417!)
        Me.xrlblTitle.StylePriority.UseFont = False
        Me.xrlblTitle.StylePriority.UseForeColor = False
        Me.xrlblTitle.StylePriority.UseTextAlignment = False
        Me.xrlblTitle.Text = "Catalog"
        Me.xrlblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrpbTurret
        '
        Me.xrpbTurret.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "SuggestionReportGraphic.Graphic")})
        Me.xrpbTurret.Dpi = 254.0!
        Me.xrpbTurret.Image = CType(resources.GetObject("xrpbTurret.Image"), System.Drawing.Image)
        Me.xrpbTurret.LocationFloat = New DevExpress.Utils.PointFloat(1161.521!, 880.0002!)
        Me.xrpbTurret.Name = "xrpbTurret"
        Me.xrpbTurret.SizeF = New System.Drawing.SizeF(842.7917!, 728.9585!)
        Me.xrpbTurret.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'xrCatalogTitel
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.Version = "10.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents xrlblHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpbTurret As DevExpress.XtraReports.UI.XRPictureBox
End Class
