''' <summary>
''' Result of the preflight check of suggestions (SuggestionPreflight rows: suggestion, tool and
''' status). Layout, data bindings and styles are defined in the designer partial file.
''' </summary>
Public Class xrSuggestionPreflightCheckReport

End Class
