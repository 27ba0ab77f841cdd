' Provides serializable views of a tool for a service interface. clsToolMachineUseWS carries the
' manufacturer, type, specification and category strings, plus the German translations looked up
' when it is constructed. clsToolWS wraps a clsToolBase and loads it by document id. It also takes
' the tool's machine compatibility list, splits the Dimension string into DimensionData and an X
' filter entry, and loads translation objects from the foreign keys the tool exposes. Setters on
' the serialized properties are empty, so only the loaded state is sent out.
Imports OBREREN.Global.ToolBox
Imports System.ComponentModel
Imports System.Runtime.Serialization

<DataContractAttribute()>
Public Class clsToolMachineUseWS
    Private _strHersteller As String = ""
    Private _strTyp As String = ""
    Private _strSpezifikation As String = ""
    Private _strKategorie As String = ""
    Private _SpezifikationTranslation As New clsDBTranslationBase("tblSpezifikationTranslation")
    Private _KategorieTranslation As New clsDBTranslationBase("tblKategorieTranslation")

    ''' <summary>
    ''' Stores the four strings, then loads both translations by name with the language code "de",
    ''' so every construction performs two translation lookups.
    ''' </summary>
    Public Sub New(ByVal Hersteller As String, ByVal Typ As String, ByVal Spezifikation As String, ByVal Kategorie As String)
        _strHersteller = Hersteller
        _strKategorie = Kategorie
        _strTyp = Typ
        _strSpezifikation = Spezifikation
        _SpezifikationTranslation.LoadWithName(Spezifikation, "de")
        _KategorieTranslation.LoadWithName(Kategorie, "de")
    End Sub

    ''' <summary>
    ''' Hersteller
    ''' </summary>
    <DataMember()>
    Public Property Hersteller As String
        Get
            Return _strHersteller
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Typ
    ''' </summary>
    <DataMember()>
    Public Property Typ As String
        Get
            Return _strTyp
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Spezifikation
    ''' </summary>
    <DataMember()>
    Public Property Spezifikation As String
        Get
            Return _strSpezifikation
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Kategorie
    ''' </summary>
    <DataMember()>
    Public Property Kategorie As String
        Get
            Return _strKategorie
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Kategorie
    ''' </summary>
    <DataMember(Name:="TranslationKategorie")>
    Public Property KategorieTranslations As clsDBTranslationBase
        Get
            Return _KategorieTranslation
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property

    ''' <summary>
    ''' Spezifikation
    ''' </summary>
    <DataMember(Name:="TranslationSpezifkation")>
    Public Property SpezifikationTranslation As clsDBTranslationBase
        Get
            Return _SpezifikationTranslation
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property
End Class

<DataContractAttribute(Namespace:="", name:="Tool")>
Public Class clsToolWS

    Private _Tool As clsToolBase


    ''' <summary>
    ''' Two translation objects read tblDocumentTranslation and two read tblCommentTranslation;
    ''' which foreign key fills each one is decided at the end of LoadData.
    ''' </summary>
    Private _DBTranslationBase As New clsDBTranslationBase("tblKategorieTranslation")
    Private _DBTranslationDocument As New clsDBTranslationBase("tblDocumentTranslation")
    Private _DBTranslationDocument2 As New clsDBTranslationBase("tblDocumentTranslation")
    Private _DBTranslationComment As New clsDBTranslationBase("tblCommentTranslation")
    Private _DBTranslationComment2 As New clsDBTranslationBase("tblCommentTranslation")

    ''' <summary>
    ''' This private field is still serialized as MachineCompatibility, and LoadData replaces it
    ''' with the list the tool returns.
    ''' </summary>
    <DataMember(Name:="MachineCompatibility")>
    Private _ToolMachineUseWS As New tool.clsDefinition.MachineCompatibilityList(Of clsToolMachineUseWS)
    ''' <summary>
    ''' Receives only the X dimension, stored under the key "X" whatever case the source used.
    ''' </summary>
    <DataMember(Name:="FilterData")>
    Public _ToolFilterData As New tool.clsDefinition.FilterData(Of String, String)
    ''' <summary>
    ''' This is a SortedList, so keys come out in sorted order, and a Dimension string that repeats
    ''' a key makes Add throw an ArgumentException.
    ''' </summary>
    Private _DimensionData As New SortedList(Of String, String)

    Public Event PropertyChanged As PropertyChangedEventHandler
    Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' Raises PropertyChanged with the given property name as the sender's changed member.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Creates the wrapped tool for the theme and language without loading any record.
    ''' </summary>
    Public Sub New(ByVal ThemeName As String, ByVal LanguageCode As String)
        _Tool = New clsToolBase(ThemeName, LanguageCode)
    End Sub

    Public Sub New(ByVal tblDocumentID As Integer, ByVal ThemeName As String, ByVal LanguageCode As String)
        _Tool = New clsToolBase(tblDocumentID, ThemeName, LanguageCode)
        ' Fills the dimension, filter and translation data for the given id after the tool object
        ' has been constructed with it.
        LoadData(tblDocumentID)
    End Sub

    Public Overloads Sub Load(ByVal tblDocumentID As Integer)
        LoadData(tblDocumentID)
    End Sub

    ''' <summary>
    ''' An id of -1 skips the tool load and dimension parsing, but the translation block below still
    ''' runs on whatever foreign keys _Tool holds.
    ''' </summary>
    Private Overloads Sub LoadData(ByVal tblDocumentID As Integer)
        If tblDocumentID <> -1 Then
            If _Tool.Load(tblDocumentID) = True Then

                _ToolMachineUseWS = _Tool.GetMachineVerwendungWS

                ' "X=12.5;Y=3" gives DimensionData {X:12.5, Y:3} and FilterData ("X","12.5"). An
                ' entry without "=" is skipped, and so is an empty Dimension
                ' string.
                Dim Splitted() As String = _Tool.Dimension.Split(";")
                Dim KeyValueArray() As String
                For Each Dimension As String In Splitted
                    KeyValueArray = Dimension.Split("=")
                    ' Skips entries without "=", such as the single empty entry that an empty
                    ' Dimension string produces. For "a=b=c", only "a" and "b" are kept.
                    If KeyValueArray.Length < 2 Then Continue For
                    _DimensionData.Add(KeyValueArray(0), KeyValueArray(1))

                    ' The key check ignores case, so both "x" and "X" end up as filter key "X".
                    If KeyValueArray(0).ToLower = "x" Then _ToolFilterData.Add("X", KeyValueArray(1))
                Next
            End If
        End If


        'Translation
        If _Tool.FK_tblCommentTranslationID <> -1 Then _DBTranslationComment.Load(_Tool.FK_tblCommentTranslationID)
        ' The Description3 foreign key loads _DBTranslationComment2, which is exposed as
        ' TranslationName4.
        If _Tool.FK_tblDescription3TranslationID <> -1 Then _DBTranslationComment2.Load(_Tool.FK_tblDescription3TranslationID)
        If _Tool.FK_tblDocumentTranslationID <> -1 Then _DBTranslationDocument.Load(_Tool.FK_tblDocumentTranslationID)
        If _Tool.FK_tblDocument2TranslationID <> -1 Then _DBTranslationDocument2.Load(_Tool.FK_tblDocument2TranslationID)
    End Sub

#Region "Data"
    ''' <summary>
    ''' Tool data...
    ''' </summary>
    <DataMember(Name:="Data")>
    Public Property data() As clsToolBase
        Get
            Return _Tool
        End Get
        Set(ByVal value As clsToolBase)

        End Set
    End Property

    <DataMember(Name:="DimensionData")>
    Public Property DimensionData() As SortedList(Of String, String)
        Get
            ' Returns the live list, so changes the caller makes are visible in later
            ' serialization of this object.
            Return _DimensionData
        End Get
        Set(ByVal value As SortedList(Of String, String))

        End Set
    End Property

    ''' <summary>
    ''' Name 1 of document
    ''' </summary>
    <DataMember(Name:="TranslationName1")>
    Public Property Name1Translations As clsDBTranslationBase
        Get
            Return _DBTranslationDocument
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property

    ''' <summary>
    ''' Name 2 of document
    ''' </summary>
    <DataMember(Name:="TranslationName2")>
    Public Property Name2Translations As clsDBTranslationBase
        Get
            ' TranslationName2 returns the comment translation, and TranslationName3 returns the
            ' second document translation, so the name order does not follow the field order.
            Return _DBTranslationComment
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property

    ''' <summary>
    ''' Name 3 of document
    ''' </summary>
    <DataMember(Name:="TranslationName3")>
    Public Property Name3Translations As clsDBTranslationBase
        Get
            Return _DBTranslationDocument2
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property

    ''' <summary>
    ''' Name 4 of document
    ''' </summary>
    <DataMember(Name:="TranslationName4")>
    Public Property Name4Translations As clsDBTranslationBase
        Get
            Return _DBTranslationComment2
        End Get
        Set(ByVal value As clsDBTranslationBase)

        End Set
    End Property
#End Region

End Class
