' Subclass of xrCorpSmallFooter whose constructor runs InitializeComponent to set up its
' components.
Imports DevExpress.XtraReports.UI

Public Class xrSuggestionGraphics
    Inherits xrCorpSmallFooter

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
