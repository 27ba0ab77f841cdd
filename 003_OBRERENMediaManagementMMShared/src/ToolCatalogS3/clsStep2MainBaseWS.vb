' Wraps one step-2 record together with its translation entry so both travel as a single data
' contract, under Data and Translation. Loading reads the record first, then uses its translation
' key to load the matching translation row.
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace ToolCatalogS3
<DataContract(Namespace:="", Name:="Category3")>
Public Class clsStep2MainBaseWS
    Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' The step-2 record; each Load on it clears and refills this same instance.
    ''' </summary>
    Private _Step3MainBase As New clsStep2MainBase
    Private _DBTranslationBase As New clsDBTranslationBase("tblKategorieTranslation")

    Public Sub New()
    End Sub
    Public Sub New(tblPCToolSubCategoryID As Integer)
        ' The load is skipped for -1, and the translation is loaded only when the record supplied
        ' a translation key.
        If Not tblPCToolSubCategoryID = -1 Then _Step3MainBase.Load(tblPCToolSubCategoryID)
        If Not _Step3MainBase.fktblKategorietranslationID = -1 Then _DBTranslationBase.Load(_Step3MainBase.fktblKategorietranslationID)
    End Sub

    Public Sub Load(tblPCToolSubCategoryID As Integer)
        If Not tblPCToolSubCategoryID = -1 Then _Step3MainBase.Load(tblPCToolSubCategoryID)
        ' A fresh translation object drops any entry from an earlier load. If -1 was passed, the
        ' record keeps its previous data and its translation key is reused.
        _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")
        If Not _Step3MainBase.fktblKategorietranslationID = -1 Then _DBTranslationBase.Load(_Step3MainBase.fktblKategorietranslationID)
    End Sub

    <DataMember(Name:="Data")>
    Public Property data As clsStep2MainBase
        Get
            Return _Step3MainBase
        End Get
        Set(value As clsStep2MainBase)

        End Set
    End Property

    <DataMember(Name:="Translation")>
    Public Property KategorieTranslations As clsDBTranslationBase
        Get
            Return _DBTranslationBase
        End Get
        Set(value As clsDBTranslationBase)

        End Set
    End Property

End Class
End Namespace
