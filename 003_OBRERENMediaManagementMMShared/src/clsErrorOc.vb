''' <summary>
''' Error details passed as event arguments. All strings start empty rather than Nothing, so readers
''' need no null checks.
''' </summary>
Public Class clsErrorOc
    Inherits EventArgs
    ''' <summary>
    ''' Each setter stores the value as given, so assigning Nothing makes the matching getter return
    ''' Nothing despite the empty default.
    ''' </summary>
    Private _strMessage As String = ""
    Private _strModul As String = ""
    Private _strLocation As String = ""

    Private _strMNR As String = ""
    Private _strKTXT As String = ""
    Private _strCAD_Doc_Nr As String = ""
    ''' <summary>
    ''' Stays -1 while no document ID has been set.
    ''' </summary>
    Private _itblDocumentID As Integer = -1
    ''' <summary>
    ''' Sets nothing itself; every default comes from the field initializers, and callers fill in
    ''' values through the properties after creating the object.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Property KTXT As String
        Get
            Return _strKTXT
        End Get
        Set(value As String)
            _strKTXT = value
        End Set
    End Property
    Public Property CAD_DocNr As String
        Get
            Return _strCAD_Doc_Nr
        End Get
        Set(value As String)
            _strCAD_Doc_Nr = value
        End Set
    End Property
    Public Property MNR As String
        Get
            Return _strMNR
        End Get
        Set(value As String)
            _strMNR = value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any integer without checks, so explicitly setting -1 reads back the same
    ''' as never setting it.
    ''' </summary>
    Public Property tblDocumentID As Integer
        Get
            Return _itblDocumentID
        End Get
        Set(value As Integer)
            _itblDocumentID = value
        End Set
    End Property

    ''' <summary>
    ''' Message, Modul and Location are independent; none is derived from the others or from the
    ''' document fields above.
    ''' </summary>
    Public Property Message As String
        Get
            Return _strMessage
        End Get
        Set(ByVal value As String)
            _strMessage = value
        End Set
    End Property

    Public Property Modul As String
        Get
            Return _strModul
        End Get
        Set(ByVal value As String)
            _strModul = value
        End Set
    End Property

    ''' <summary>
    ''' Returns exactly what was last assigned, or the empty initial string.
    ''' </summary>
    Public Property Location As String
        Get
            Return _strLocation
        End Get
        Set(ByVal value As String)
            _strLocation = value
        End Set
    End Property


End Class
