' Shows the passed RTF text in the form's rich text box.
Namespace InformationReader
    Public Class InfoViewer
        Public Sub New(Text As String)
            InitializeComponent()
            rtbInfo.Rtf = Text
        End Sub

    End Class
End Namespace
