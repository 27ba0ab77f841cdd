' Exposes the same five catalog steps as a data contract. Each step is serialized as a Category1
' to Category5 member that reads the step's WebCollection. The three-argument constructor builds
' the steps, Load fills their collections in order, and all step errors are passed on through one
' ErrorOccurred event.
Imports System.Runtime.Serialization
Namespace ToolCatalog
<DataContractAttribute(Namespace:="http://catalog-service.example/api/v1/ToolCatalog", Name:="ToolCatalog")>
Public Class clsToolCatalogWS
    Private _SchemaType As clsDefinition.CatalogSchema
    Public Event ErrorOccurred(ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Private WithEvents _Step1 As clsStep1Main
    ''' <summary>
    ''' The getter returns the step's live collection. The setter ignores its value, so
    ''' deserializing this member changes nothing. Steps two to five follow the same pattern.
    ''' </summary>
    <DataMember(Name:="Category1")>
    Public Property Step1 As clsDefinition.CategoryList(Of String, clsStep1MainBaseWS)
        Get
            Return _Step1.WebCollection
        End Get
        Set(value As clsDefinition.CategoryList(Of String, clsStep1MainBaseWS))

        End Set
    End Property
    Private WithEvents _Step2 As clsStep2Main
    <DataMember(Name:="Category2")>
    Public Property Step2 As clsDefinition.CategoryList(Of String, clsStep2MainBaseWS)
        Get
            Return _Step2.WebCollection
        End Get
        Set(value As clsDefinition.CategoryList(Of String, clsStep2MainBaseWS))

        End Set
    End Property
    Private WithEvents _Step3 As clsStep3Main
    <DataMember(Name:="Category3")>
    Public Property Step3 As clsDefinition.CategoryList(Of String, clsStep3MainBaseWS)
        Get
            Return _Step3.WebCollection
        End Get
        Set(value As clsDefinition.CategoryList(Of String, clsStep3MainBaseWS))

        End Set
    End Property
    Private WithEvents _Step4 As clsStep4Main
    <DataMember(Name:="Category4")>
    Public Property Step4 As clsDefinition.CategoryList(Of String, clsStep4MainBaseWS)
        Get
            Return _Step4.WebCollection
        End Get
        Set(value As clsDefinition.CategoryList(Of String, clsStep4MainBaseWS))

        End Set
    End Property
    Private WithEvents _Step5 As clsStep5Main
    <DataMember(Name:="Category5")>
    Public Property Step5 As clsDefinition.CategoryList(Of String, clsStep5MainBaseWS)
        Get
            Return _Step5.WebCollection
        End Get
        Set(value As clsDefinition.CategoryList(Of String, clsStep5MainBaseWS))

        End Set
    End Property
    ''' <summary>
    ''' Creates no steps, so the member getters rely on the three-argument constructor having run.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(SchemaType As clsDefinition.CatalogSchema, LanguageCode As String, ThemeName As String)
        Me._SchemaType = SchemaType
        _Step1 = New clsStep1Main(SchemaType)
        _Step2 = New clsStep2Main(SchemaType)
        _Step3 = New clsStep3Main(SchemaType)
        _Step4 = New clsStep4Main(SchemaType)
        _Step5 = New clsStep5Main(ThemeName, LanguageCode, SchemaType)
    End Sub

    ''' <summary>
    ''' Loads steps one to five in that order. The serialized members reflect stored data only after
    ''' this has run.
    ''' </summary>
    Public Sub Load()
        _Step1.LoadCollection()
        _Step2.LoadCollection()
        _Step3.LoadCollection()
        _Step4.LoadCollection()
        _Step5.LoadCollection()

    End Sub

    ''' <summary>
    ''' Forwards errors from all five steps as this object's own event, so a caller needs only one
    ''' handler.
    ''' </summary>
    Private Sub ErrorOccured(ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs) Handles _Step1.ErrorOccurred,
        _Step2.ErrorOccurred,
        _Step3.ErrorOccurred,
        _Step4.ErrorOccurred,
        _Step5.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub
End Class
End Namespace
