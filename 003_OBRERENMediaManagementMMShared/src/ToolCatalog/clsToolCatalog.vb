' Holds the five step objects for one catalog schema, plus a flat table that joins step-4 records
' with their sub, tool and main categories. The three-argument constructor builds the steps and
' adds the table's MainID column, and LoadList then refills that table from SQL Server. Any
' DataChanged from steps one to four reloads the table. Errors from all five steps and from
' LoadList leave through the single ErrorOccurred event, not as exceptions.
Imports System.Data.SqlClient

Namespace ToolCatalog
Public Class clsToolCatalog
    ''' <summary>
    ''' Schema given to every step and bound as the SchemaType filter in LoadList.
    ''' </summary>
    Private _SchemaType As clsDefinition.CatalogSchema
    Public Event ErrorOccurred(ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Public ReadOnly Property tblPCComplete As DataTable
        Get
            Return _tblPCComplete
        End Get
    End Property

    Private WithEvents _Step1 As clsStep1Main
    Public ReadOnly Property Step1 As clsStep1Main
        Get
            Return _Step1
        End Get
    End Property
    Private WithEvents _Step2 As clsStep2Main
    Public ReadOnly Property Step2 As clsStep2Main
        Get
            Return _Step2
        End Get
    End Property
    Private WithEvents _Step3 As clsStep3Main
    Public ReadOnly Property Step3 As clsStep3Main
        Get
            Return _Step3
        End Get
    End Property
    Private WithEvents _Step4 As clsStep4Main
    Public ReadOnly Property Step4 As clsStep4Main
        Get
            Return _Step4
        End Get
    End Property
    Private WithEvents _Step5 As clsStep5Main
    Public ReadOnly Property Step5 As clsStep5Main
        Get
            Return _Step5
        End Get
    End Property
    ''' <summary>
    ''' Never reassigned, so tblPCComplete returns the same instance across reloads.
    ''' </summary>
    Private _tblPCComplete As New DataTable
    ''' <summary>
    ''' Sets no schema, creates no steps and adds no MainID column, so the step properties stay
    ''' Nothing.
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

        ' Added before any fill, so the table numbers each loaded row itself, starting at 0, then
        ' 1, and so on, next to the query's columns.
        Dim clnMainID As New DataColumn("MainID")
        clnMainID.DataType = GetType(Integer)
        clnMainID.AutoIncrement = True
        clnMainID.AutoIncrementSeed = 0
        clnMainID.AutoIncrementStep = 1
        _tblPCComplete.Columns.Add(clnMainID)

    End Sub

    ''' <summary>
    ''' Replaces the rows with every step-4 record of this schema. It returns True on success and
    ''' the default False when the connection is not open or an exception is reported through
    ''' ErrorOccurred.
    ''' </summary>
    Public Function LoadList() As Boolean
        Try
            Using SQLConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep4MainBase'")
                SQLConnection.Open()
                If SQLConnection.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolCatalog", "LoadList", "Keine Verbindung zur SQL Datenbank möglich."))
                    Exit Function
                End If
                ' Inner joins leave out step-4 records whose chain up to a main category is
                ' incomplete. Repeated column names such as Name get numeric suffixes from the
                ' adapter.
                Using SQLCommand As New SqlCommand("Select 
                        PCMC.tblPCMainCategoryID,PCMC.tblPCMainCategoryID,PCMC.Name,PCMC.fk_tblKategorieTranslationID,PCMC.CreatedBy,PCMC.CreatedHost,PCMC.Created,PCMC.ModifiedBy,PCMC.ModifiedHost,PCMC.Modified,PCMC.SchemaType,
                        PCTC.tblPCToolCategoryID,PCTC.fk_tblPCMainCategoryID,PCTC.Name,PCTC.fk_tblKategorieTranslationID,PCTC.CreatedBy,PCTC.CreatedHost,PCTC.Created,PCTC.ModifiedBy,PCTC.ModifiedHost,PCTC.Modified,
                        s3.tblPCToolSubCategoryID,s3.fk_tblPCToolCategoryID,s3.fk_tblDimensioningID,s3.Name,s3.fk_tblKategorieTranslationID,s3.CreatedBy,s3.CreatedHost,s3.Created,s3.ModifiedBy,s3.ModifiedHost,s3.Modified,
                        s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID,s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID,s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified
                        from tblPCStep4STS as s4 inner join tblPCToolSubCategory as s3 on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID 
                        INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID 
                        INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID 
                        WHERE PCMC.SchemaType=@SchemaType", SQLConnection)
                    SQLCommand.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType


                    Using da As New SqlDataAdapter(SQLCommand)
                        ' Clearing just before the fill keeps only the current result. The
                        ' columns, MainID included, stay.
                        ClearMe()
                        da.Fill(_tblPCComplete)
                    End Using

                End Using

                SQLConnection.Close()
            End Using
            Return True

        Catch ex As Exception
            Dim ErrorInfo As New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            ErrorInfo.ClassName = "clsToolCatalog"
            ErrorInfo.FunctionName = "LoadList"
            ErrorInfo.SystemException = ex
            ErrorInfo.FriendlyErrorText = ""
            RaiseEvent ErrorOccurred(ErrorInfo)
        End Try
    End Function
    ''' <summary>
    ''' An edit in steps one to four reloads the whole table, but step five does not. The returned
    ''' flag is ignored.
    ''' </summary>
    Private Sub HandleDataChanged() Handles _Step1.DataChanged,
        _Step2.DataChanged,
        _Step3.DataChanged,
        _Step4.DataChanged
        LoadList()
    End Sub

    Public Sub ClearMe()
        _tblPCComplete.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Step five and the table are left untouched.
    ''' </summary>
    Public Sub ClearSteps()
        _Step1.Clear()
        _Step2.Clear()
        _Step3.Clear()
        _Step4.Clear()
    End Sub
    ''' <summary>
    ''' Relays each step's error unchanged, so callers need one handler.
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
