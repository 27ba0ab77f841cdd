Namespace ErrorHandling
    ''' <summary>
    ''' It is NotInheritable and has no members of its own; it only groups the nested text
    ''' constants.
    ''' </summary>
    Public NotInheritable Class ErrorArgsDefinitions

        ''' <summary>
        ''' Ready-made friendly texts for the (class, function, text) constructor of ErrorArgs.
        ''' </summary>
        Public NotInheritable Class FriendlyErrorText
            ''' <summary>
            ''' Each constant is a German sentence that becomes the first line of
            ''' GetFormattedErrorText when it is passed as FriendlyErrorText, so any change in
            ''' wording shows up directly in error dialogs.
            ''' </summary>
            Public Const ERR_DB_CON_FAILED As String = "Die Verbindung zur Datenbank ist fehlgeschlagen."
            Public Const kSQLConnection As String = "Keine Verbindung zur SQL Datenbank möglich."
            Public Const SQLKeineVerbindung As String = "Keine Verbindung zur SQL Datenbank."
            Public Const DBNotOpenend As String = "Die Datenbank konnte nicht geöffnet werden."
            Public Const DatabaseConnection As String = "Es konnte keine Verbindung zur Datenbank hergestellt werden."
            Public Const ErrorInDataTransfer As String = "Fehler bei der Datenübertragung."
            Public Const SQLConnectionFaild As String = "Die Verbindung zur SQL Datenbank ist fehlgeschlagen."
            Public Const UnableToOpenSQLConnection As String = "Die SQL Verbindung konnte nicht geöffnet werden."
            Public Const lngNoSQLConnection As String = "Es besteht keine Verbindung zur SQL Datenbank."
        End Class

    End Class
End Namespace
