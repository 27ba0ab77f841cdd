Namespace ErrorHandling
    ''' <summary>
    ''' Exception form of ErrorArgs: the given exception becomes the InnerException and lends its message.
    ''' </summary>
    Public Class ErrorArgsException
        Inherits Exception

        ''' <summary>
        ''' Class, function and friendly text are kept here, while the exception itself is kept only
        ''' as InnerException, with its message as this exception's Message.
        ''' </summary>
        Private _strClassName As String = ""
        Private _strFunctionName As String = ""
        Private _strFriendlyErrorText As String = ""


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


        ''' <summary>
        ''' A Nothing argument gives an empty Message and no InnerException instead of failing on
        ''' .Message.
        ''' </summary>
        Public Sub New(SystemException As Exception)
            MyBase.New(If(SystemException Is Nothing, "", SystemException.Message), SystemException)
        End Sub

        Public Sub New(ClassName As String,
                       FunctionName As String,
                       SystemException As Exception)

            ' The chained constructor runs first and sets Message and InnerException; the names
            ' are stored afterwards.
            Me.New(SystemException)
            _strClassName = ClassName
            _strFunctionName = FunctionName

        End Sub

        Public Sub New(ClassName As String,
                       FunctionName As String,
                       SystemException As Exception,
                       FriendlyErrorText As String)

            ' The constructors chain from four arguments to three to one and then to the base, so
            ' the base is built once and each layer only adds its own fields.
            Me.New(ClassName, FunctionName, SystemException)
            _strFriendlyErrorText = FriendlyErrorText

        End Sub
    End Class
End Namespace
