''' <summary>
''' Declares a public class that is empty in this declaration, with no members or inheritance.
''' </summary>
Public Class xrCorpSmall

End Class
