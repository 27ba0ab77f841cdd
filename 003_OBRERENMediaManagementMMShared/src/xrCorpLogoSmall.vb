''' <summary>
''' Page units are tenths of a millimetre: A4 width 2100 minus 30+30 margins leaves 2040 for the
''' 2039-wide logo.
''' </summary>
Public Class xrCorpLogoSmall

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

End Class
