Namespace InformationReader
Public Class InfoViewer
  ''' <summary>
  ''' Info must be RTF markup, because the Rtf setter throws an ArgumentException for text that is
  ''' not valid RTF.
  ''' </summary>
  Public Sub New(ByVal Info As String)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    Me.RichTextBox1.Rtf = Info

  End Sub
End Class
End Namespace
