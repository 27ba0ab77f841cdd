' Pairs a category loaded by clsStep1MainBase with the translation record it points to, and
' exposes both for data contract serialization as Category1 with the members Data and Translation.
' The constructor with an ID and Load read the category first. They then use its
' fktblKategorietranslationID to load the matching entry from tblKategorieTranslation, skipping
' either step when the value is -1.
Imports System.Runtime.Serialization

Namespace ToolCatalogS3
''' <summary>
''' Repräsentiert ein Haupkategorie Objekt in der Datenbank
''' </summary>
<DataContract(Name:="Category1", Namespace:="")>
Public Class clsStep1MainBaseWS
    Private _Step1MainBase As clsStep1MainBase
    Private _DBTranslationBase As clsDBTranslationBase

#Region "Constructors"
    ''' <summary>
    ''' Erzeugt ein Objekt
    ''' </summary>
    Public Sub New()
        _Step1MainBase = New clsStep1MainBase
        _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")
    End Sub
    Public Sub New(ByVal tblPCMainCategoryID As Integer)
        _Step1MainBase = New clsStep1MainBase
        _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")
        If tblPCMainCategoryID <> -1 Then _Step1MainBase.Load(tblPCMainCategoryID)
        If _Step1MainBase.fktblKategorietranslationID <> -1 Then _DBTranslationBase.Load(_Step1MainBase.fktblKategorietranslationID)
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Passing -1 keeps the current category but still rebuilds the translation object and reloads
    ''' it for the existing key; a new translation object is created on each call, so nothing from
    ''' an earlier load remains.
    ''' </summary>
    Public Sub Load(ByVal tblPCMainCategoryID As Integer)
        If tblPCMainCategoryID <> -1 Then _Step1MainBase.Load(tblPCMainCategoryID)
        _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")
        If _Step1MainBase.fktblKategorietranslationID <> -1 Then _DBTranslationBase.Load(_Step1MainBase.fktblKategorietranslationID)
    End Sub

#End Region

#Region "Events"
    Public Event ErrorOccurred(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
#End Region

#Region "Properties"
    <DataMember(Name:="Data")>
    Public Property data As clsStep1MainBase
        Get
            Return _Step1MainBase
        End Get
        Set(value As clsStep1MainBase)
        End Set
    End Property
    <DataMember(Name:="Translation")>
    Public Property KategorieTranslations As clsDBTranslationBase
        Get
            Return _DBTranslationBase
        End Get
        Set(value As clsDBTranslationBase)
            _DBTranslationBase = value
        End Set
    End Property
#End Region
End Class
End Namespace
