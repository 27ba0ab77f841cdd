Namespace ErrorHandling
    ''' <summary>
    ''' Error details handed to ErrorOccurred handlers; the sibling of InformationHandling.InformationArgs.
    ''' </summary>
    Public Class ErrorArgs
        ''' <summary>
        ''' The string fields start as "", so a constructor that leaves one unset contributes an
        ''' empty segment to GetFormattedErrorText.
        ''' </summary>
        Private _strClassName As String = ""
        Private _strFunctionName As String = ""
        Private _strFriendlyErrorText As String = ""
        ''' <summary>
        ''' This stays Nothing unless a constructor or the setter supplies it; GetFormattedErrorText
        ''' then leaves out the message line.
        ''' </summary>
        Private _SystemException As Exception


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

        Public Property FriendlyErrorText As String
            Get
                Return _strFriendlyErrorText
            End Get
            Set(value As String)
                _strFriendlyErrorText = value
            End Set
        End Property

        Public Property SystemException As Exception
            Get
                Return _SystemException
            End Get
            Set(value As Exception)
                _SystemException = value
            End Set
        End Property


        ''' <summary>
        ''' Leaves every part empty for callers that fill the properties one by one; formatting it
        ''' then gives just two line breaks and " - ".
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(SystemException As Exception)
            _SystemException = SystemException
        End Sub

        ''' <summary>
        ''' Without an exception the text has no message line, so ErrorArgs("FileMaster", "Load")
        ''' formats as two line breaks followed by "FileMaster - Load".
        ''' </summary>
        Public Sub New(ClassName As String,
                       FunctionName As String,
                       Optional FriendlyErrorText As String = "")

            _strClassName = ClassName
            _strFunctionName = FunctionName
            _strFriendlyErrorText = FriendlyErrorText

        End Sub

        Public Sub New(ClassName As String,
                       FunctionName As String,
                       SystemException As Exception)

            _strClassName = ClassName
            _strFunctionName = FunctionName
            _SystemException = SystemException

        End Sub

        Public Sub New(ClassName As String,
                       FunctionName As String,
                       SystemException As Exception,
                       FriendlyErrorText As String)

            _strClassName = ClassName
            _strFunctionName = FunctionName
            _SystemException = SystemException
            _strFriendlyErrorText = FriendlyErrorText

        End Sub

        ''' <summary>
        ''' Friendly text, the exception message (if any), a blank line, then "class - function".
        ''' </summary>
        Public Function GetFormattedErrorText() As String
            ' Example: friendly text "Fehler bei der Datenübertragung.", exception message
            ' "Timeout", class "FileMaster", function "Load" give "Fehler bei der
            ' Datenübertragung." CRLF "Timeout" CRLF CRLF "FileMaster - Load".
            Dim strFunctionReturn As String = ""

            strFunctionReturn = _strFriendlyErrorText
            If _SystemException IsNot Nothing Then
                ' With an empty friendly text the result starts with a line break before the
                ' exception message.
                strFunctionReturn = strFunctionReturn & vbCrLf & _SystemException.Message
            End If
            strFunctionReturn = strFunctionReturn & vbCrLf & vbCrLf & _strClassName & " - " & _strFunctionName


            Return strFunctionReturn
        End Function

        ''' <summary>
        ''' Blocks until the user closes the dialog, then always returns True.
        ''' </summary>
        Public Function ShowFormattedErrorText() As Boolean
            Dim blnFunctionReturn As Boolean = False

            ' The dialog is modal and has no owner window, so it needs a UI thread that can show a
            ' message box.
            MessageBox.Show(GetFormattedErrorText(),
                            "Fehler...",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

            ' The result is only set after the dialog closes; no path returns False.
            blnFunctionReturn = True


            Return blnFunctionReturn
        End Function
    End Class
End Namespace
