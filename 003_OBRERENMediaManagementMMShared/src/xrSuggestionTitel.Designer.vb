<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xrSuggestionTitel
    Inherits xrCorpTitel

    'Dispose überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrSuggestionTitel))
        Me.xrlblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblHeader2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrpbBG = New DevExpress.XtraReports.UI.XRPictureBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblHeader, Me.xrlblHeader2, Me.xrlblTitle, Me.xrNumber, Me.xrpbBG})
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
        Me.xrlblTitle.Font = New System.Drawing.Font("Arial Black", 24.0!)
        Me.xrlblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.xrlblTitle.LocationFloat = New DevExpress.Utils.PointFloat(2.999999!, 205.5416!)
        Me.xrlblTitle.Multiline = True
        Me.xrlblTitle.Name = "xrlblTitle"
        Me.xrlblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrlblTitle.SizeF = New System.Drawing.SizeF(2036.0!, 137.6873!)
        Me.xrlblTitle.StylePriority.UseFont = False
        Me.xrlblTitle.StylePriority.UseForeColor = False
        Me.xrlblTitle.StylePriority.UseTextAlignment = False
        Me.xrlblTitle.Text = "erstbestückungsvorschlag"
        Me.xrlblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'xrNumber
        '
        Me.xrNumber.Angle = 90.0!
        Me.xrNumber.Dpi = 254.0!
        Me.xrNumber.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xrNumber.LocationFloat = New DevExpress.Utils.PointFloat(2.999999!, 12.39588!)
        Me.xrNumber.Multiline = True
        Me.xrNumber.Name = "xrNumber"
        Me.xrNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xrNumber.SizeF = New System.Drawing.SizeF(70.50018!, 182.5625!)
        Me.xrNumber.StylePriority.UseFont = False
        Me.xrNumber.StylePriority.UseTextAlignment = False
        Me.xrNumber.Text = "EAV001"
        Me.xrNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'xrlblHeader
        '
        Me.xrlblHeader.Dpi = 254.0!
        Me.xrlblHeader.Font = New System.Drawing.Font("Arial Black", 24.0!)
        Me.xrlblHeader.LocationFloat = New DevExpress.Utils.PointFloat(48.81251!, 585.7504!)
        Me.xrlblHeader.Multiline = True
        Me.xrlblHeader.Name = "xrlblHeader"
        Me.xrlblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(200, 5, 0, 0, 254.0!)
        Me.xrlblHeader.SizeF = New System.Drawing.SizeF(1883.563!, 264.5831!)
        Me.xrlblHeader.StylePriority.UseFont = False
        Me.xrlblHeader.StylePriority.UseTextAlignment = False
        Me.xrlblHeader.Text = "Hersteller" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Maschine"
        Me.xrlblHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'xrlblHeader2
        '
        Me.xrlblHeader2.Dpi = 254.0!
        Me.xrlblHeader2.Font = New System.Drawing.Font("Arial Black", 18.0!)
        Me.xrlblHeader2.LocationFloat = New DevExpress.Utils.PointFloat(48.81255!, 850.3337!)
        Me.xrlblHeader2.Multiline = True
        Me.xrlblHeader2.Name = "xrlblHeader2"
        Me.xrlblHeader2.Padding = New DevExpress.XtraPrinting.PaddingInfo(200, 5, 0, 0, 254.0!)
        Me.xrlblHeader2.SizeF = New System.Drawing.SizeF(1883.563!, 264.5831!)
        Me.xrlblHeader2.StylePriority.UseFont = False
        Me.xrlblHeader2.StylePriority.UseTextAlignment = False
        Me.xrlblHeader2.Text = "Typ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W-Verzahnung"
        Me.xrlblHeader2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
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
        'xrSuggestionTitel
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
        Me.BorderWidth = 0!
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.Margins = New System.Drawing.Printing.Margins(30, 30, 30, 33)
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "13.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents xrlblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblHeader2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrpbBG As DevExpress.XtraReports.UI.XRPictureBox
End Class
