Partial Public Class xrCorpTitel

    ''' <summary>
    ''' Derived reports depend on this creating the Detail and PageHeader bands before their own
    ''' layout runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

End Class
