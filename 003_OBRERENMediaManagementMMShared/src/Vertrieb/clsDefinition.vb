Namespace Vertrieb
    ''' <summary>
    ''' Definitions of the sales automation.
    ''' </summary>
    Public Class clsDefinition
        ''' <summary>
        ''' What AnalyseString found in the mail subject. Nothingfound (0) means no document.
        ''' </summary>
        Public Enum DataFound
            Nothingfound = 0
            AGFound = 1
            KAFound = 2
            KTXTFound = 3
            MNRFound = 4
        End Enum
    End Class
End Namespace
