''' <summary>
''' Declares a public class whose body here defines no fields, methods, events or base type.
''' </summary>
Public Class xrCorpLogoSmallFooter

End Class
