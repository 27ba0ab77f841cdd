''' <summary>
''' Declares a public class whose body holds no members or logic.
''' </summary>
Public Class xrCorpSmallFooter

End Class
