''' <summary>
''' Suggestion kinds where standard is 0 and extended is 1.
''' </summary>
Public Enum SuggestionTyp        '320_EAVPICTUREFOLDERTYP   
    standard
    extended
End Enum
