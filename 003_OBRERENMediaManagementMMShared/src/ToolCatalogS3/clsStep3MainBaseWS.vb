' Packages one step-3 record and its four translation records for data-contract serialization
' under the name Category4. The base record is loaded first by ID. Its four translation keys then
' decide which translation objects get loaded, and a key of -1 skips that load. The getters return
' the held objects themselves, so serialization reads the same instances that the constructor or
' Load filled.
Imports System.Runtime.Serialization
Imports System.Data.SqlClient

Namespace ToolCatalogS3
<DataContract(Namespace:="", Name:="Category4")>
Public Class clsStep3MainBaseWS


    Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Sub New()

    End Sub
    Sub New(tblPCStep4STSID As Integer)
        ' Field initializers run right after MyBase.New, so the base record and the four
        ' translation objects already exist when the lines below use them.
        MyBase.New()

        ' This must come first, because the four translation keys read in the With block come from
        ' this record.
        _Step3MainBase.Load(tblPCStep4STSID)

        With _Step3MainBase
            ' A key of -1 means no translation is linked, and the slot keeps the empty object
            ' built by its field initializer.
            If Not .fk_tblCommentTranslationID = -1 Then
                _DBTranslationComment.Load(.fk_tblCommentTranslationID)
            End If
            If Not .fk_tblCommentTranslation2ID = -1 Then
                _DBTranslationComment2.Load(.fk_tblCommentTranslation2ID)
            End If
            If Not .fk_tblDocumentTranslationID = -1 Then
                _DBTranslationDocument.Load(.fk_tblDocumentTranslationID)
            End If
            If Not .fk_tblDocumentTranslation2ID = -1 Then
                _DBTranslationDocument2.Load(.fk_tblDocumentTranslation2ID)
            End If
        End With




    End Sub


    ''' <summary>
    ''' Same steps as the constructor. The translation objects are re-created first, so a key of
    ''' -1 leaves that slot empty instead of keeping what an earlier Load put there.
    ''' </summary>
    Sub Load(tblPCStep4STSID As Integer)
        _Step3MainBase.Load(tblPCStep4STSID)

        _DBTranslationDocument = New clsDBTranslationBase("tblDocumentTranslation")
        _DBTranslationDocument2 = New clsDBTranslationBase("tblDocumentTranslation")
        _DBTranslationComment = New clsDBTranslationBase("tblCommentTranslation")
        _DBTranslationComment2 = New clsDBTranslationBase("tblCommentTranslation")

        With _Step3MainBase
            If Not .fk_tblCommentTranslationID = -1 Then
                _DBTranslationComment.Load(.fk_tblCommentTranslationID)
            End If
            If Not .fk_tblCommentTranslation2ID = -1 Then
                _DBTranslationComment2.Load(.fk_tblCommentTranslation2ID)
            End If
            If Not .fk_tblDocumentTranslationID = -1 Then
                _DBTranslationDocument.Load(.fk_tblDocumentTranslationID)
            End If
            If Not .fk_tblDocumentTranslation2ID = -1 Then
                _DBTranslationDocument2.Load(.fk_tblDocumentTranslation2ID)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Each translation object's constructor argument selects its table. Two objects use
    ''' tblDocumentTranslation and two use tblCommentTranslation, matching the four keys of the
    ''' step-3 record.
    ''' </summary>
    Private _Step3MainBase As New clsStep3MainBase

    Private _DBTranslationDocument As New clsDBTranslationBase("tblDocumentTranslation")
    Private _DBTranslationDocument2 As New clsDBTranslationBase("tblDocumentTranslation")
    Private _DBTranslationComment As New clsDBTranslationBase("tblCommentTranslation")
    Private _DBTranslationComment2 As New clsDBTranslationBase("tblCommentTranslation")


    ''' <summary>
    ''' The serialized names do not follow field order. TranslationName1 and 3 carry the two
    ''' document translations, and TranslationName2 and 4 carry the two comment translations, the
    ''' same pairing as the Name1 to Name4 columns built in clsStep4Main.
    ''' </summary>
    <DataMember(Name:="TranslationName1")>
    Public Property Name1Translations As clsDBTranslationBase
        Get
            Return _DBTranslationDocument
        End Get
        Set(value As clsDBTranslationBase)

        End Set
    End Property

    <DataMember(Name:="TranslationName3")>
    Public Property Name3Translations As clsDBTranslationBase
        Get
            Return _DBTranslationDocument2
        End Get
        Set(value As clsDBTranslationBase)

        End Set
    End Property


    <DataMember(Name:="TranslationName2")>
    Public Property Name2Translations As clsDBTranslationBase
        Get
            Return _DBTranslationComment
        End Get
        Set(value As clsDBTranslationBase)

        End Set
    End Property
    <DataMember(Name:="TranslationName4")>
    Public Property Name4Translations As clsDBTranslationBase
        Get
            Return _DBTranslationComment2
        End Get
        Set(value As clsDBTranslationBase)

        End Set
    End Property

    <DataMember(Name:="Data")>
    Public Property data As clsStep3MainBase
        Get
            Return _Step3MainBase
        End Get
        Set(value As clsStep3MainBase)

        End Set
    End Property

End Class

End Namespace
