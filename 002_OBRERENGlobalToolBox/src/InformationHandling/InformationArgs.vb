' Holds the class name, function name and readable text of an informational message, and shows
' them to the user. The values are set through the properties or the three-argument constructor.
' GetFormattedInformationText joins them into one string, and ShowFormattedErrorText shows that
' string in a Windows Forms message box.
Namespace InformationHandling
    Public Class InformationArgs
        ''' <summary>
        ''' Each field starts as an empty string, so an object built with the parameterless
        ''' constructor formats as two line breaks and " - ".
        ''' </summary>
        Private _strClassName As String = ""
        Private _strFunctionName As String = ""
        Private _strFriendlyInformationText As String = ""


        Public Property ClassName As String
            Get
                Return _strClassName
            End Get
            Set(value As String)
                _strClassName = value
            End Set
        End Property

        Public Property FunctionName As String
            Get
                Return _strFunctionName
            End Get
            Set(value As String)
                _strFunctionName = value
            End Set
        End Property

        Public Property FriendlyInformationText As String
            Get
                Return _strFriendlyInformationText
            End Get
            Set(value As String)
                _strFriendlyInformationText = value
            End Set
        End Property


        Public Sub New()

        End Sub

        Public Sub New(ClassName As String,
                       FunctionName As String,
                       FriendlyErrorText As String)

            _strClassName = ClassName
            _strFunctionName = FunctionName
            ' The third argument is named for error text, but it fills the information text.
            _strFriendlyInformationText = FriendlyErrorText

        End Sub

        Public Function GetFormattedInformationText() As String
            Dim strFunctionReturn As String = ""

            ' Example: text "Saved", class "Form1" and function "Save" give "Saved", a blank line,
            ' then "Form1 - Save".
            strFunctionReturn = _strFriendlyInformationText & vbCrLf & vbCrLf & _strClassName & " - " & _strFunctionName


            Return strFunctionReturn
        End Function

        Public Function ShowFormattedErrorText() As Boolean
            Dim blnFunctionReturn As Boolean = False

            MessageBox.Show(GetFormattedInformationText(),
                            "Information...",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)

            ' True is returned once MessageBox.Show returns, whichever button was pressed.
            blnFunctionReturn = True


            Return blnFunctionReturn
        End Function
    End Class
End Namespace
