' Packs one main category and its translation data into a single serializable object, also named
' "Category1", with the category under "Data" and the translation under "Translation". The
' category must be loaded first, because the translation key is read from it.
Imports OBREREN.Global.ToolBox
Imports System.Runtime.Serialization

Namespace ToolCatalog
<DataContract([Namespace]:="", Name:="Category1")>
Public Class clsStep1MainBaseWS
    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorHandling.ErrorArgs)
    Private _Step1MainBase As New clsStep1MainBase
    Private _DBTranslationBase As New clsDBTranslationBase("tblKategorieTranslation")

    Public Sub New()

    End Sub

    ''' <summary>
    ''' An ID of -1 skips the category load; the translation is loaded only when the category holds
    ''' a translation key other than -1.
    ''' </summary>
    Public Sub New(ByVal tblPCMainCategoryID As Integer)
        If tblPCMainCategoryID <> -1 Then _Step1MainBase.Load(tblPCMainCategoryID)
        If _Step1MainBase.fktblKategorietranslationID <> -1 Then _DBTranslationBase.Load(_Step1MainBase.fktblKategorietranslationID)
    End Sub

    Public Sub Load(ByVal tblPCMainCategoryID As Integer)
        If tblPCMainCategoryID <> -1 Then _Step1MainBase.Load(tblPCMainCategoryID)
        ' A new translation object replaces the old one before each reload, so a category with no
        ' translation key (-1) ends up with an unloaded translation object rather than the
        ' previous one.
        _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")
        If _Step1MainBase.fktblKategorietranslationID <> -1 Then _DBTranslationBase.Load(_Step1MainBase.fktblKategorietranslationID)
    End Sub

    <DataMember(Name:="Data")>
    Property data As clsStep1MainBase
        Get
            Return _Step1MainBase
        End Get
        Set(value As clsStep1MainBase)
        End Set
    End Property

    <DataMember(Name:="Translation")>
    Property KategorieTranslations As clsDBTranslationBase
        Get
            Return _DBTranslationBase
        End Get
        Set(value As clsDBTranslationBase)
            _DBTranslationBase = value
        End Set
    End Property
End Class
End Namespace
