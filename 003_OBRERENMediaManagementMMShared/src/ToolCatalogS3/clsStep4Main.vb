' Loads a step-3 row with its dimensioning ID for one schema type, narrows the tool list to tools
' that match that row, and builds a collection of serializable step-4 entries keyed by name.
' LoadList or LoadCollection calls LoadListFromDatabase, which fills _tblPCStep4. Next,
' RemoveNotLinked creates _ToolList and prunes it, and CreateCollection adds one entry per row of
' _tblPCStep4 into _WebCollection. These three members are shared state, so RemoveNotLinked has to
' run before tblDocument or CreateCollection is used, because _ToolList is Nothing until then.
' Failures are reported through ErrorOccurred, and the failing function returns False.
Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox

Namespace ToolCatalogS3
<Runtime.Serialization.DataContract(Namespace:="", Name:="Category5")>
Public Class clsStep4Main
    Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    Private _strSprache As String = Nothing
    Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep4MainBaseWS)
    Private _tblPCStep4 As New DataTable
    Private _LanguageCode As String = ""
    Private _Theme As String = ""

    Private _SchemaType As clsDefinition.CatalogSchema

    Private _ToolList As clsToolList

    ''' <summary>
    ''' Returns the tool table that RemoveNotLinked has already pruned; reading it before
    ''' RemoveNotLinked has run dereferences a _ToolList that is still Nothing.
    ''' </summary>
    ReadOnly Property tblDocument As Data.DataTable
        Get
            Return _ToolList.ToolList
        End Get
    End Property
    ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep4MainBaseWS)
        Get
            Return _WebCollection
        End Get
    End Property

    Sub New()

    End Sub
    Sub New(ByVal ThemeName As String, LanguageCode As String, ByVal SchemaType As clsDefinition.CatalogSchema)
        _Theme = ThemeName
        _LanguageCode = LanguageCode
        _SchemaType = SchemaType
    End Sub
    ''' <summary>
    ''' Returns False at the first failing step, after that step has raised ErrorOccurred; an empty
    ''' language selects the plain query without translated names.
    ''' </summary>
    Function LoadList(ByVal tblPCS3Step3ID As Integer) As Boolean
        LoadList = False
        If Not LoadListFromDatabase("", Nothing, tblPCS3Step3ID) Then Exit Function
        If Not RemoveNotLinked() Then Exit Function
        LoadList = True
    End Function
    Function LoadList(ByVal Sprache As String, ByVal tblPCS3Step3ID As Integer) As Boolean
        LoadList = False
        If Not LoadListFromDatabase(Sprache, Nothing, tblPCS3Step3ID) Then Exit Function
        If Not RemoveNotLinked() Then Exit Function
        LoadList = True
    End Function

    ''' <summary>
    ''' Rows are cleared but columns are kept, so after the Fill the table may still hold columns
    ''' added by an earlier query run with a different language.
    ''' </summary>
    Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As Date, ByVal tblPCS3Step3ID As Integer) As Boolean
        Dim SQLSelect As String
        LoadListFromDatabase = False
        _tblPCStep4.Rows.Clear()
        _strSprache = Sprache

        ' The IN subquery keeps only step-3 rows whose dimensioning also appears in tblDocument.
        SQLSelect = "Select s3.*,s2.fk_tblDimensioningID from tblPCS3Step3 AS s3 INNER JOIN tblPCS3Step2 AS s2 ON s3.fk_tblPCS3Step2ID=s2.tblPCS3Step2ID  INNER JOIN tblPCS3Step1 AS s1 ON s1.tblPCS3Step1ID=s2.fk_tblPCS3Step1ID WHERE s1.SchemaType=@SchemaType  AND s2.fk_tblDimensioningID in (Select Distinct fk_tblDimensioningID from tblDocument) AND s3.tblPCS3Step3ID=@tblPCS3Step3ID"
        If Sprache <> "" Then
            ' The language name becomes a bracketed column name with any ] doubled, so de gives
            ' [de] and a]b gives [a]]b]. It is built into the text because it names a column and
            ' cannot be sent as a parameter.
            Dim SpracheColumn As String = "[" & Sprache.Replace("]", "]]") & "]"
            ' All four translation joins are inner joins, so a row is dropped entirely when any of
            ' its four translation keys has no matching row. Name1 to Name4 take the chosen
            ' language column from each joined table.
            SQLSelect = "Select S3.*,s2.fk_tblDimensioningID, DOC1." & SpracheColumn & " AS Name1, DOC2." & SpracheColumn & " AS Name3, COM1." & SpracheColumn & " AS Name2, COM2." & SpracheColumn & " AS Name4 from tblPCS3Step3 AS S3 " &
                " inner join tblPCS3Step2 AS s2 ON S3.fk_tblPCS3Step2ID=s2.tblPCS3Step2ID " &
                " INNER JOIN tblDocumentTranslation AS DOC1 ON S3.fk_tblDocumentTranslationID=DOC1.tblDocumentTranslationID " &
                " INNER JOIN tblDocumentTranslation AS DOC2 ON S3.fk_tblDocumentTranslation2ID=DOC2.tblDocumentTranslationID " &
                " INNER JOIN tblCommentTranslation AS COM1 ON S3.fk_tblCommentTranslationID=COM1.tblCommentTranslationID " &
                " INNER JOIN tblCommentTranslation AS COM2 ON S3.fk_tblCommentTranslation2ID=COM2.tblCommentTranslationID  INNER JOIN tblPCS3Step1 AS s1 ON s1.tblPCS3Step1ID=s2.fk_tblPCS3Step1ID WHERE s1.SchemaType=@SchemaType  AND s2.fk_tblDimensioningID in (Select Distinct fk_tblDimensioningID from tblDocument) AND S3.tblPCS3Step3ID=@tblPCS3Step3ID"
        End If

        ' Nothing for a Date is Date.MinValue and means no date filter. Otherwise only entries
        ' modified on or after the date are kept.
        If ModifiedDate <> Nothing AndAlso Sprache <> "" Then
            SQLSelect += " AND s3.Modified >= @Modified"
        ElseIf ModifiedDate <> Nothing Then
            SQLSelect += " AND s3.Modified >= @Modified"
        End If
        Try
            ' An Application Name is appended to the configured connection string, so the server
            ' can tell connections from this class apart.
            Using con As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep4MainBase'")
                con.Open()
                ' If the connection is not open, the function raises ErrorOccurred and returns
                ' False.
                If con.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep4Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                    Exit Function
                End If
                Using cmd As New SqlClient.SqlCommand(SQLSelect, con)
                    cmd.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
                    cmd.Parameters.Add("tblPCS3Step3ID", SqlDbType.Int).Value = tblPCS3Step3ID
                    ' The parameter is added only under the same condition that appended @Modified
                    ' to the SQL text, which keeps text and parameters in step.
                    If ModifiedDate <> Nothing Then cmd.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate

                    Using adp As New SqlDataAdapter(cmd)
                        ' Fill appends to _tblPCStep4, which is why its rows were cleared at the
                        ' start.
                        adp.Fill(_tblPCStep4)

                    End Using

                End Using
                con.Close()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep4Main", "LoadListFromDatabase", ex))
            Exit Function
        End Try
        LoadListFromDatabase = True
    End Function
    ''' <summary>
    ''' Loops over every step-3 entry modified since the date. Only a CreateCollection failure
    ''' stops the loop and returns False.
    ''' </summary>
    Function LoadCollection(ModifiedSince As Date) As Boolean


        LoadCollection = False
        _WebCollection.Clear()
        Dim STEP4 As New clsStep3Main(_SchemaType)
        With STEP4
            .LoadList(ModifiedSince)
            For Each drStep3 As dsPropertyCatalog.PCS3Step3Row In .tblPCS3Step3.Rows
                LoadListFromDatabase("", ModifiedSince, drStep3.tblPCS3Step3ID)
                RemoveNotLinked()
                ' Load comes after RemoveNotLinked and before CreateCollection, because each entry
                ' is built from the record reloaded for this ID and from the tool table just
                ' pruned.
                STEP4.Load(drStep3.tblPCS3Step3ID)
                If Not CreateCollection(STEP4) Then Exit Function
            Next
        End With


        LoadCollection = True
    End Function
    ''' <summary>
    ''' Runs the same loop as the dated overload, with no date filter on the step-3 list or on each
    ''' row's query.
    ''' </summary>
    Function LoadCollection() As Boolean


        LoadCollection = False
        _WebCollection.Clear()
        Dim STEP4 As New clsStep3Main(_SchemaType)
        With STEP4
            .LoadList()
            For Each drStep3 As dsPropertyCatalog.PCS3Step3Row In .tblPCS3Step3
                LoadListFromDatabase("", Nothing, drStep3.tblPCS3Step3ID)
                RemoveNotLinked()

                STEP4.Load(drStep3.tblPCS3Step3ID)

                If Not CreateCollection(STEP4) Then Exit Function
            Next
        End With


        LoadCollection = True
    End Function
    Private Function CreateCollection(Step3 As clsStep3Main) As Boolean
        CreateCollection = False

        Try
            For Each dr As DataRow In _tblPCStep4.Rows
                ' Every entry gets the same step-3 record and the same pruned tool table; only the
                ' key changes, taken from the row's Name column.
                Dim Step4Base As New clsStep4MainBaseWS(Step3, tblDocument, _Theme, _LanguageCode)

                ' Debug.Print is compiled only into debug builds.
                Debug.Print(dr.Item("Name"))
                _WebCollection.Add(dr.Item("Name"), Step4Base)
            Next
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep4Main", "CreateCollection", ex))
            Exit Function
        End Try

        CreateCollection = True
    End Function



    Private Function RemoveNotLinked() As Boolean
        RemoveNotLinked = False

        Dim _List As New List(Of DataRow)


        Try
            ' A fresh tool list is created on each call and then loaded once per step-3 row with
            ' that row's dimensioning ID.
            _ToolList = New clsToolList(ListTyp.Filter, DocumentReturnSelection.Drawing, Nothing)

            For Each dr As DataRow In _tblPCStep4.Rows
                If Not _ToolList.Load(CInt(dr.Item("fk_tblDimensioningID")), FilterColumn.fk_tblDimensioningID) Then Exit Function
                ' A one-row copy with the same columns lets ParseLokal test each tool against this
                ' row alone.
                Dim tblStep3Child As DataTable = _tblPCStep4.Clone
                tblStep3Child.ImportRow(dr)
                For Each drPCStep4 As DataRow In _ToolList.ToolList.Rows
                    Dim Tool As New clsToolLight(drPCStep4.Item("tblDocumentID"))
                    ' A result of -1 marks the tool as not linked to the row, so it is queued for
                    ' removal.
                    If Tool.ParseLokal(tblStep3Child) = -1 Then
                        _List.Add(drPCStep4)
                    End If


                Next
            Next
            ' Removal waits until the loops finish, because deleting rows from a collection while
            ' it is being enumerated throws.
            For Each drRemoveID As DataRow In _List
                _ToolList.ToolList.Rows.Remove(drRemoveID)
            Next
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep4Main", "RemoveNotLinked", ex))
            Exit Function
        End Try



        RemoveNotLinked = True
    End Function
    Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' Leaves _ToolList as it is, so tblDocument still returns the last pruned table.
    ''' </summary>
    Private Sub ClearMe()
        _WebCollection.Clear()
        _tblPCStep4.Rows.Clear()
    End Sub
End Class
End Namespace
