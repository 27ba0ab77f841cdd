Imports OBREREN.[Global].ToolBox.ErrorHandling
Imports VB = Microsoft.VisualBasic

Namespace InformationReader
    ''' <summary>
    ''' Helper for sending error information as email
    ''' </summary>
    Public Class InformationHelper

        ''' <summary>
        ''' Function used for sending error as email
        ''' </summary>
        <Obsolete>
        Public Shared Function SendAdminEmail(Empfänger As String, Optional SysException As Exception = Nothing, Optional ErrorArgs As ErrorArgs = Nothing) As Boolean
            Dim result As Boolean = False
            Dim testInfo As New InformationReader
            testInfo.SendAdminEmail(Empfänger, SysException, ErrorArgs)
            ' True only means the reader's call returned without throwing. An exception from it
            ' reaches the caller, so False is never returned.
            result = True
            Return result
        End Function

        ''' <summary>
        ''' Used for sending error as email
        ''' </summary>
        Public Shared Function SendAdminEmail(MailAdresse As String, ProjectName As String, ErrorArgs As ErrorArgsException) As Boolean
            Dim result As Boolean = False
            Dim testInfo As New InformationReader
            testInfo.SendAdminEmail(MailAdresse, ProjectName, ErrorArgs)
            ' Same rule as the obsolete overload: the result is True whenever SendAdminEmail
            ' returns, and exceptions propagate.
            result = True
            Return result
        End Function

    End Class
End Namespace
