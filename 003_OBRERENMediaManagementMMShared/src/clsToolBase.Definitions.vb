Partial Public Class clsToolBase

    ''' <summary>
    ''' Document category of a catalogue document (tblDocument.Category holds the name) and the
    ''' document role of its buffered CAD files.
    ''' </summary>
    Public Enum EnumDocumentType
        Massblatt
        TM_3DStartvorgabe
        TM_Werkzeugstamm
    End Enum

End Class
