Public Class xrCatalogTitel

    ''' <summary>
    ''' MyBase.New must build the xrCorpTitel bands first, because this InitializeComponent adds its
    ''' labels to the inherited Detail band.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

End Class
