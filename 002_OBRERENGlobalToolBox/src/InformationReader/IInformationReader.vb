' Contract for mailing an ErrorArgsException report for a named project to an address, with or
' without an attached file.
Imports System.IO

Namespace InformationReader

    Public Interface IInformationReader

        Function SendAdminEmail(mailAddress As String, projectName As String, exception As ErrorHandling.ErrorArgsException) As Boolean

        Function SendAdminEmail(mailAddress As String, projectName As String, exception As ErrorHandling.ErrorArgsException,
                                attachmentFile As FileInfo)

    End Interface

End Namespace
