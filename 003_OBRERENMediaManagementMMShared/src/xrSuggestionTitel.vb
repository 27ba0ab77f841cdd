' Report title class that takes all its layout and behavior from xrCorpTitel unchanged.
Imports DevExpress.XtraReports.UI

Public Class xrSuggestionTitel
    Inherits MMShared.xrCorpTitel

End Class
