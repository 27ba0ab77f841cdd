Namespace EMail
    ''' <summary>
    ''' The user's mail signatures as Outlook keeps them: one HTML file per signature in
    ''' %APPDATA%\Microsoft\Signatures, keyed by the file name without extension.
    ''' </summary>
    Public Class SignatureHelper

        Private ReadOnly _Signatures As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Signature name => HTML text. Filled by Load.
        ''' </summary>
        Public ReadOnly Property Signatures As Dictionary(Of String, String)
            Get
                Return _Signatures
            End Get
        End Property

        Public ReadOnly Property SignatureDirectory As String
            Get
                Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Signatures")
            End Get
        End Property

        ''' <summary>
        ''' Reads every *.htm signature. Returns False when there is none.
        ''' </summary>
        Public Function Load() As Boolean
            _Signatures.Clear()
            If Not IO.Directory.Exists(SignatureDirectory) Then Return False
            For Each file As String In IO.Directory.GetFiles(SignatureDirectory, "*.htm")
                _Signatures(IO.Path.GetFileNameWithoutExtension(file)) = IO.File.ReadAllText(file)
            Next
            Return _Signatures.Count > 0
        End Function

    End Class
End Namespace
