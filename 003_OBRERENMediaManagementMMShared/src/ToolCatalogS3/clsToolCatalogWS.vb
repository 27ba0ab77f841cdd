' Serializable view of the same four-step catalog for one schema, exposing each step's
' WebCollection as the data members Category1 to Category4. The parameterized constructor builds
' the steps, and Load must run before serialization so the collections hold data. The getters
' always read the live step collections. Errors raised by any step are passed on through
' ErrorOccurred.
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.clsDefinition
Imports System.Data.Sqlclient
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Runtime.Serialization

Namespace ToolCatalogS3
<DataContract(Namespace:="http://catalog-service.example/api/v1/ToolCatalog", Name:="ToolCatalog")>
Public Class clsToolCatalogWS

    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)

    Private _SchemaType As CatalogSchema

    Private WithEvents _Step1 As clsStep1Main
    Private WithEvents _Step2 As clsstep2Main
    Private WithEvents _Step3 As clsStep3Main
    Private WithEvents _Step4 As clsStep4Main

    ''' <summary>
    ''' The setter does nothing, so a value assigned during deserialization is discarded; the getter
    ''' always returns the step's current collection.
    ''' </summary>
    <DataMember(Name:="Category1")>
    Public Property Step1 As CategoryList(Of String, clsStep1MainBaseWS)
        Get
            Return _Step1.WebCollection
        End Get
        Set(value As CategoryList(Of String, clsStep1MainBaseWS))
        End Set
    End Property

    <DataMember(Name:="Category2")>
    Public Property Step2 As CategoryList(Of String, clsStep2MainBaseWS)
        Get
            Return _Step2.WebCollection
        End Get
        Set(value As CategoryList(Of String, clsStep2MainBaseWS))
        End Set
    End Property

    <DataMember(Name:="Category3")>
    Public Property Step3 As CategoryList(Of String, clsStep3MainBaseWS)
        Get
            Return _Step3.WebCollection
        End Get
        Set(value As CategoryList(Of String, clsStep3MainBaseWS))
        End Set
    End Property

    <DataMember(Name:="Category4")>
    Public Property Step4 As CategoryList(Of String, clsStep4MainBaseWS)
        Get
            Return _Step4.WebCollection
        End Get
        Set(value As CategoryList(Of String, clsStep4MainBaseWS))
        End Set
    End Property


    ''' <summary>
    ''' Leaves the step fields Nothing, so Load and every Category getter throw
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal SchemaType As CatalogSchema, ByVal LanguageCode As String, ByVal ThemeName As String)

        _SchemaType = SchemaType
        _Step1 = New clsStep1Main(SchemaType)
        _Step2 = New clsstep2Main(SchemaType)
        _Step3 = New clsStep3Main(SchemaType)
        _Step4 = New clsStep4Main(ThemeName, LanguageCode, SchemaType)

    End Sub

    ''' <summary>
    ''' Fills the four collections in step order; call before the Category members are read or
    ''' serialized.
    ''' </summary>
    Public Sub Load()

        _Step1.LoadCollection()
        _Step2.LoadCollection()
        _Step3.LoadCollection()
        _Step4.LoadCollection()

    End Sub

    ''' <summary>
    ''' Forwards errors from all four steps unchanged.
    ''' </summary>
    Private Sub ErrorOccured(ErrorArgs As ErrorArgs) Handles _Step1.ErrorOccurred, _Step2.ErrorOccurred, _Step3.ErrorOccurred, _Step4.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub


End Class
End Namespace
