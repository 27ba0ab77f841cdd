' Loads step-4 entries of a tool catalog from SQL Server and serves them as a typed table or as
' collections keyed by the entry's Name. clsStep4Main.LoadListFromDatabase fills the shared table
' _tblPCStep4STS. It filters by schema type and, optionally, by language, modification date and
' sub-category. RemoveNotLinked then drops rows that no tool in the tool list parses successfully.
' CreateCollection wraps each remaining row in a clsStep4MainBaseWS, which bundles the record with
' its four translation objects, and CreateCollectionList stores plain records instead.
' CompressAllFiles walks every stored id and re-encodes the record's picture as PNG.
Imports System.Runtime.Serialization
Imports OBREREN.Global.ToolBox


Namespace ToolCatalog
    ''' <summary>
    ''' Both classes use the data contract name "Category4" with an empty namespace, so serialized
    ''' output does not show which class produced it.
    ''' </summary>
    <DataContract([Namespace]:="", Name:="Category4")>
    Public Class clsStep4MainBaseWS

        ''' <summary>
        ''' The record itself, loaded by id; its four translation foreign keys decide which
        ''' translation objects below get loaded.
        ''' </summary>
        Private _Step4MainBase As New clsStep4MainBase()

        ''' <summary>
        ''' Two document and two comment translation objects, each bound to its translation table by
        ''' name; they stay empty until a matching foreign key is loaded.
        ''' </summary>
        Private _DBTranslationDocument As New clsDBTranslationBase("tblDocumentTranslation")
        Private _DBTranslationDocument2 As New clsDBTranslationBase("tblDocumentTranslation")
        Private _DBTranslationComment As New clsDBTranslationBase("tblCommentTranslation")
        Private _DBTranslationComment2 As New clsDBTranslationBase("tblCommentTranslation")

        Public Event ErrorOccurred(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Loads the record first, because the translation ids are read from it. An id of -1 means
        ''' no translation is assigned, and that object keeps the empty instance created by the
        ''' field initializer.
        ''' </summary>
        Public Sub New(ByVal tblPCStep4STSID As Integer)
            _Step4MainBase.Load(tblPCStep4STSID)
            With _Step4MainBase
                If .fk_tblCommentTranslationID <> -1 Then _DBTranslationComment.Load(.fk_tblCommentTranslationID)
                If .fk_tblCommentTranslation2ID <> -1 Then _DBTranslationComment2.Load(.fk_tblCommentTranslation2ID)
                If .fk_tblDocumentTranslationID <> -1 Then _DBTranslationDocument.Load(.fk_tblDocumentTranslationID)
                If .fk_tblDocumentTranslation2ID <> -1 Then _DBTranslationDocument2.Load(.fk_tblDocumentTranslation2ID)
            End With
        End Sub

        ''' <summary>
        ''' Re-creates the translation objects, so a translation whose id is -1 stays empty instead
        ''' of keeping what an earlier Load put into it.
        ''' </summary>
        Public Sub Load(ByVal tblPCStep4STSID As Integer)

            ' The record must be loaded before the translation ids below are read from it.
            _Step4MainBase.Load(tblPCStep4STSID)

            _DBTranslationDocument = New clsDBTranslationBase("tblDocumentTranslation")
            _DBTranslationDocument2 = New clsDBTranslationBase("tblDocumentTranslation")
            _DBTranslationComment = New clsDBTranslationBase("tblCommentTranslation")
            _DBTranslationComment2 = New clsDBTranslationBase("tblCommentTranslation")

            With _Step4MainBase
                If .fk_tblCommentTranslationID <> -1 Then _DBTranslationComment.Load(.fk_tblCommentTranslationID)
                If .fk_tblCommentTranslation2ID <> -1 Then _DBTranslationComment2.Load(.fk_tblCommentTranslation2ID)
                If .fk_tblDocumentTranslationID <> -1 Then _DBTranslationDocument.Load(.fk_tblDocumentTranslationID)
                If .fk_tblDocumentTranslation2ID <> -1 Then _DBTranslationDocument2.Load(.fk_tblDocumentTranslation2ID)
            End With

        End Sub
        ''' <summary>
        ''' The data member names pair with the SQL aliases in clsStep4Main: TranslationName1/Name1
        ''' is the first document translation, Name3 the second, Name2 the first comment translation
        ''' and Name4 the second. The getters return the objects held in the fields, so later loads
        ''' are visible through them.
        ''' </summary>
        <DataMember(Name:="TranslationName1")>
        Public Property Name1Translations As clsDBTranslationBase
            Get
                Return _DBTranslationDocument
            End Get
            Set

            End Set
        End Property
        <DataMember(Name:="TranslationName3")>
        Public Property Name3Translations As clsDBTranslationBase
            Get
                Return _DBTranslationDocument2
            End Get
            Set

            End Set
        End Property
        <DataMember(Name:="TranslationName2")>
        Public Property Name2Translations As clsDBTranslationBase
            Get
                Return _DBTranslationComment
            End Get
            Set

            End Set
        End Property
        <DataMember(Name:="TranslationName4")>
        Public Property Name4Translations As clsDBTranslationBase
            Get
                Return _DBTranslationComment2
            End Get
            Set

            End Set
        End Property

        ''' <summary>
        ''' Exposes the underlying record under the member name "Data".
        ''' </summary>
        <DataMember(Name:="Data")>
        Public Property data As clsStep4MainBase
            Get
                Return _Step4MainBase
            End Get
            Set

            End Set
        End Property

    End Class

    <DataContract([Namespace]:="", Name:="Category4")>
    Public Class clsStep4Main
        Inherits clsStep4MainBase

        Public Event ErrorOccurred(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

        ''' <summary>
        ''' Remembers the language of the last list load so HandleDataChanged can reload with the
        ''' same language.
        ''' </summary>
        Private _strSprache As String = Nothing
        ''' <summary>
        ''' Untyped table filled by GetAllIDs with one id column; only CompressAllFiles reads it.
        ''' </summary>
        Private tblIDs As New DataTable

        Public ReadOnly Property tblPCStep4STS() As dsPropertyCatalog.PCStep4STSDataTable
            Get
                Return _tblPCStep4STS
            End Get
        End Property
        ''' <summary>
        ''' Built by CreateCollection. Entries are keyed by the row's Name column and carry the
        ''' record plus its translations.
        ''' </summary>
        Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep4MainBaseWS)
        ''' <summary>
        ''' Built by CreateCollectionList. Entries are keyed by Name and carry only the record, with
        ''' no translation objects.
        ''' </summary>
        Private _WebListCollection As New clsDefinition.CategoryList(Of String, clsStep4MainBase)
        ''' <summary>
        ''' Shared result table. Every list load refills it, and RemoveNotLinked and both collection
        ''' builders read or prune it.
        ''' </summary>
        Private _tblPCStep4STS As New dsPropertyCatalog.PCStep4STSDataTable

        Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep4MainBaseWS)
            Get
                Return _WebCollection
            End Get
        End Property
        Public ReadOnly Property WebListCollection As clsDefinition.CategoryList(Of String, clsStep4MainBase)
            Get
                Return _WebListCollection
            End Get
        End Property
        Public Sub New()
            MyBase.New()
        End Sub
        Private _SchemaType As clsDefinition.CatalogSchema
        Public Sub New(ByVal SchemaType As clsDefinition.CatalogSchema)
            MyBase.New()
            _SchemaType = SchemaType
        End Sub

        ''' <summary>
        ''' The LoadList overloads only fill the table. The ones taking a language also prune
        ''' unlinked rows, and because of AndAlso that pruning runs only after a successful load.
        ''' </summary>
        Public Function LoadList() As Boolean
            Return LoadListFromDatabase("", Nothing, -1)
        End Function
        Public Function LoadList(ForBasisDaten As Boolean) As Boolean
            Return LoadListFromDatabase("", Nothing, -1, ForBasisDaten)
        End Function
        ''' <summary>
        ''' A Date argument selects this overload and an Integer selects the sub-category overload.
        ''' Passing Nothing as the date applies no date filter.
        ''' </summary>
        Public Function LoadList(ByVal ModifiedDate As Date) As Boolean
            Return LoadListFromDatabase("", ModifiedDate, -1)
        End Function
        Public Function LoadList(ByVal Sprache As String) As Boolean
            Return LoadListFromDatabase(Sprache, Nothing, -1) AndAlso RemoveNotLinked()
        End Function

        Public Function LoadList(ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Return LoadListFromDatabase("", Nothing, fk_PCToolSubCategoryID)
        End Function
        Public Function LoadList(ByVal Sprache As String, ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Return LoadListFromDatabase(Sprache, Nothing, fk_PCToolSubCategoryID) AndAlso RemoveNotLinked()
        End Function

        ''' <summary>
        ''' Returns True once the table has been filled. It returns False after raising
        ''' ErrorOccurred if the connection does not open or any exception occurs; in those cases
        ''' the table may already have been emptied.
        ''' </summary>
        Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As Date, ByVal fk_tblPCToolSubCategoryID As Integer, Optional ByVal ForBasisDaten As Boolean = False) As Boolean
            Dim bReturn = False
            ' Empties the table first, because the adapter's Fill below appends rows instead of
            ' replacing them.
            ClearMe()
            _strSprache = Sprache
            Dim Sql = ""
            ' The base-data query also returns the sub-category's name as Vorschritt. Both
            ' variants return s3.fk_tblDimensioningID, which RemoveNotLinked needs for matching
            ' tools.
            If ForBasisDaten Then
                Sql = "Select s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID," +
                "s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID,s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified,s3.Name  as Vorschritt,s3.fk_tblDimensioningID" +
                " from tblPCStep4STS as s4 " +
                "inner join tblPCToolSubCategory as s3  on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID  " +
                "INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType "
            Else
                Sql = "Select s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID," +
                "s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID,s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified,s3.fk_tblDimensioningID" +
                " from tblPCStep4STS as s4 " +
                "inner join tblPCToolSubCategory as s3  on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID  " +
                "INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType "
            End If


            ' When a language is given, this query replaces either query above, so ForBasisDaten
            ' has no effect and no Vorschritt column is returned. Inner joins on all four
            ' translation keys leave out any row whose key, including -1, matches no translation
            ' row.
            If Sprache <> "" Then
                ' The language string is used as a column name and cannot be a parameter, so it is
                ' bracket-quoted with closing brackets doubled: "de" becomes "[de]" and "a]b"
                ' becomes "[a]]b]".
                Dim SpracheColumn = "[" & Sprache.Replace("]", "]]") & "]"
                Sql = "Select s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID," +
                "s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID,s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified,s3.fk_tblDimensioningID," +
                     " DOC1." + SpracheColumn + " as Name1, DOC2." + SpracheColumn + " as Name3, COM1." + SpracheColumn + " as Name2, COM2." + SpracheColumn + " as Name4 from tblPCStep4STS as s4 " +
                " inner join tblPCToolSubCategory as s3 on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID " +
                    " INNER JOIN tblDocumentTranslation as DOC1 ON s4.fk_tblDocumentTranslationID=DOC1.tblDocumentTranslationID " +
                    " INNER JOIN tblDocumentTranslation as DOC2 ON s4.fk_tblDocumentTranslation2ID=DOC2.tblDocumentTranslationID " +
                    " INNER JOIN tblCommentTranslation as COM1 ON s4.fk_tblCommentTranslationID=COM1.tblCommentTranslationID " +
                    " INNER JOIN tblCommentTranslation as COM2 ON s4.fk_tblCommentTranslation2ID=COM2.tblCommentTranslationID " +
                     " INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType "
            End If

            ' A Date passed as Nothing equals DateTime.MinValue, which means no date filter. Any
            ' other date keeps only entries modified at or after it, whatever the language.
            If ModifiedDate <> Nothing AndAlso Sprache <> "" Then
                Sql &= " AND s4.Modified >= @Modified"
            ElseIf ModifiedDate <> Nothing Then
                Sql &= " AND s4.Modified >= @Modified"
            End If
            ' Each branch appends the same clause, so the sub-category filter depends only on the
            ' id being other than -1. For example, id 12 with no date yields "... WHERE
            ' PCMC.SchemaType=@SchemaType AND
            ' s4.fk_tblPCToolSubCategoryID=@fk_tblPCToolSubCategoryID".
            If ModifiedDate <> Nothing AndAlso Sprache <> "" AndAlso fk_tblPCToolSubCategoryID <> -1 Then
                Sql &= " AND s4.fk_tblPCToolSubCategoryID=@fk_tblPCToolSubCategoryID"
            ElseIf ModifiedDate <> Nothing AndAlso fk_tblPCToolSubCategoryID <> -1 Then
                Sql &= " AND s4.fk_tblPCToolSubCategoryID=@fk_tblPCToolSubCategoryID"
            ElseIf fk_tblPCToolSubCategoryID <> -1 Then
                Sql &= " AND s4.fk_tblPCToolSubCategoryID=@fk_tblPCToolSubCategoryID"
            End If

            Try

                ' Appends an Application Name to the configured connection string so the server
                ' can identify this client's sessions.
                Using MyCon As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep4MainBase'")
                    MyCon.Open()
                    If Not MyCon.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                        Exit Function
                    End If
                    Using MyCommand As New SqlClient.SqlCommand(Sql, MyCon)

                        MyCommand.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType


                        ' The parameters are added under the same conditions that appended their
                        ' clauses, which keeps the SQL text and the parameter list in step.
                        If fk_tblPCToolSubCategoryID <> -1 Then
                            MyCommand.Parameters.Add("fk_tblPCToolSubCategoryID", SqlDbType.Int).Value = fk_tblPCToolSubCategoryID
                        End If
                        If ModifiedDate <> Nothing Then
                            MyCommand.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
                        End If
                        Using MyAdapter As New SqlClient.SqlDataAdapter(MyCommand)
                            MyAdapter.Fill(_tblPCStep4STS)
                        End Using
                    End Using
                    MyCon.Close()
                End Using
            Catch ex As Exception
                Dim errArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "LoadListFromDatabase", ex, "Laden fehlgeschlagen.")
                RaiseEvent ErrorOccurred(errArgs)
                Exit Function
            End Try

            bReturn = True
            Return bReturn
        End Function

        ''' <summary>
        ''' Each LoadCollection overload loads, prunes and then builds _WebCollection. The loads
        ''' never pass a language, so they use one of the two queries without translation columns.
        ''' </summary>
        Public Function LoadCollection() As Boolean
            Dim bReturn = False
            ' The result of RemoveNotLinked is ignored. The return value reflects whether the
            ' load succeeded and the collection was built.
            If Not LoadListFromDatabase("", Nothing, -1) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollection() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function
        Public Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", ModifiedSince, -1) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollection() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        Public Function LoadCollection(ByVal ModifiedSince As Date, ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", ModifiedSince, fk_PCToolSubCategoryID) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollection() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        Public Function LoadCollection(ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", Nothing, fk_PCToolSubCategoryID) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollection() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        ''' <summary>
        ''' Each row triggers a separate database load through the clsStep4MainBaseWS constructor:
        ''' one for the record and up to four for its translations. An exception stops the build, so
        ''' the collection may hold only the rows processed before it.
        ''' </summary>
        Private Function CreateCollection() As Boolean
            Dim bReturn = False
            Dim tblItem As clsStep4MainBaseWS
            ' ClearMe also clears this collection, but clearing it here lets the method rebuild
            ' correctly when called on its own.
            _WebCollection.Clear()
            Try
                For Each MyRow In _tblPCStep4STS
                    tblItem = New clsStep4MainBaseWS(MyRow.tblPCStep4STSID)
                    _WebCollection.Add(MyRow("Name"), tblItem)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "CreateCollection", ex))
                Exit Function
            End Try
            bReturn = True
            Return bReturn
        End Function

        ''' <summary>
        ''' The LoadCollectionList overloads mirror LoadCollection but fill _WebListCollection with
        ''' plain records, so no translation loads are made per row.
        ''' </summary>
        Public Function LoadCollectionList() As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", Nothing, -1) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollectionList() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function
        Public Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", ModifiedSince, -1) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollectionList() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        Public Function LoadCollectionList(ByVal ModifiedSince As Date, ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", ModifiedSince, fk_PCToolSubCategoryID) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollectionList() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        Public Function LoadCollectionList(ByVal fk_PCToolSubCategoryID As Integer) As Boolean
            Dim bReturn = False
            If Not LoadListFromDatabase("", Nothing, fk_PCToolSubCategoryID) Then Return bReturn
            RemoveNotLinked()
            If Not CreateCollectionList() Then
            Else
                bReturn = True
            End If
            Return bReturn
        End Function

        Private Function CreateCollectionList() As Boolean
            Dim bReturn = False
            Dim tblItem As clsStep4MainBase
            ' ClearMe does not touch this collection, so it must be cleared here before refilling.
            _WebListCollection.Clear()
            Try
                For Each MyRow In _tblPCStep4STS
                    tblItem = New clsStep4MainBase
                    ' Reloads the full record by id instead of reading the row, so fields the list
                    ' query did not select are filled as well.
                    tblItem.Load(MyRow.tblPCStep4STSID)
                    _WebListCollection.Add(MyRow("Name"), tblItem)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "CreateCollectionList", ex))
                Exit Function
            End Try
            bReturn = True
            Return bReturn
        End Function

        ''' <summary>
        ''' Keeps a row only if some tool sharing its dimensioning id parses it. It returns False,
        ''' with an ErrorOccurred event, if the tool list cannot be loaded or an exception occurs;
        ''' rows are removed only after every row has been checked.
        ''' </summary>
        Private Function RemoveNotLinked() As Boolean
            Dim bReturn = False

            Dim blFound = False

            Dim _blPCRemoveTool As New List(Of dsPropertyCatalog.PCStep4STSRow)
            Try
                Dim _clsToolLight As clsToolLight
                Dim tblSingleRow As dsPropertyCatalog.PCStep4STSDataTable

                Dim _toolList As New clsToolList(ListTyp.Default, DocumentReturnSelection.Drawing, Nothing)

                If Not _toolList.Load Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "RemoveNotLinked", "Die Werkzeugliste konnte nicht geladen werden."))
                    Exit Function
                End If

                For Each row As DataRow In _tblPCStep4STS.Rows
                    blFound = False
                    ' Matches tools by dimensioning id. For example, a row with
                    ' fk_tblDimensioningID 7 yields the filter "FK_tblDimensioningID = '7'". If
                    ' three tools match and the second one's ParseLokal returns 0, the row is
                    ' kept. If no tool matches, or every match returns -1 or less, the row is
                    ' removed.
                    For Each rowDIM As DataRow In _toolList.ToolList.Select("FK_tblDimensioningID = '" & row("fk_tblDimensioningID") & "'")
                        _clsToolLight = New clsToolLight(rowDIM("tblDocumentID"))
                        ' Clone copies only the schema, so after ImportRow ParseLokal sees a table
                        ' holding just the current row.
                        tblSingleRow = _tblPCStep4STS.Clone
                        tblSingleRow.ImportRow(row)
                        If _clsToolLight.ParseLokal(tblSingleRow) > -1 Then
                            blFound = True
                            Exit For
                        End If
                    Next
                    If blFound = False Then
                        _blPCRemoveTool.Add(row)
                    End If
                Next

                ' Removal happens after the scan because deleting rows from a table while
                ' enumerating its Rows would invalidate the enumeration.
                For Each MyRow In _blPCRemoveTool
                    _tblPCStep4STS.Rows.Remove(MyRow)
                Next

            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "RemoveNotLinked", ex))
                Exit Function
            End Try

            bReturn = True
            Return bReturn
        End Function

        ''' <summary>
        ''' Reloads with the remembered language but with no date or sub-category filter and no
        ''' pruning, so the table can differ from what the last LoadList produced.
        ''' </summary>
        Private Sub HandleDataChanged() Handles Me.DataChanged
            LoadListFromDatabase(_strSprache, Nothing, -1)
        End Sub

        Public Overrides Sub Clear()

            ClearMe()
            MyBase.Clear()
        End Sub

        ''' <summary>
        ''' Empties the table and _WebCollection but leaves _WebListCollection and _strSprache as
        ''' they are.
        ''' </summary>
        Private Sub ClearMe()
            _WebCollection.Clear()
            _tblPCStep4STS.Rows.Clear()
        End Sub

#Region "Compressing - reducing the file size"

        ''' <summary>
        ''' Reads every id in tblPCStep4STS without the schema-type filter. The first Fill creates
        ''' the id column in the untyped table, and later calls reuse it after the rows are cleared.
        ''' </summary>
        Private Function GetAllIDs() As Boolean
            Dim bReturn = False
            Dim Sql = "SELECT tblPCStep4STSID
                                    FROM tblPCStep4STS"

            tblIDs.Rows.Clear()

            Try

                Using MyCon As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                    MyCon.Open()
                    If Not MyCon.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "GetAllIDs", "Keine Verbindung zur SQL Datenbank möglich."))
                        Exit Function
                    End If

                    Using MyCommand As New SqlClient.SqlCommand(Sql, MyCon)

                        Using MyAdapter As New SqlClient.SqlDataAdapter(MyCommand)
                            MyAdapter.Fill(tblIDs)

                        End Using
                    End Using

                    MyCon.Close()
                End Using

            Catch ex As Exception

                Dim errArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "GetAllIDs", ex, "Laden fehlgeschlagen.")
                RaiseEvent ErrorOccurred(errArgs)
                Exit Function

            End Try

            bReturn = True
            Return bReturn
        End Function

        ''' <summary>
        ''' Load copies each id's record into this object's inherited fields, so afterwards the
        ''' object holds the last record processed. An id whose Load fails, or whose picture is
        ''' empty, is skipped without changing the result.
        ''' </summary>
        Public Function CompressAllFiles() As Boolean
            Dim blAllOk = True

            Try
                ' Returns False when the id list cannot be read. A later error is reported
                ' through ErrorOccurred, the remaining entries are still processed, and the
                ' function returns False.
                If Not GetAllIDs() Then Return False

                For Each row As DataRow In tblIDs.Rows
                    ' Forces a garbage collection for each record so memory held by the previous
                    ' iteration's bitmap and byte arrays is reclaimed before the next load.
                    System.GC.Collect()

                    If Not Load(row("tblPCStep4STSID")) Then
                        Continue For
                    Else
                        If IsNothing(abPicture) OrElse abPicture.Length < 1 Then
                            Continue For
                        Else
                            Try
                                Dim ms As IO.MemoryStream
                                ' ImageConverter decodes the stored bytes into an image in any
                                ' format it recognizes. The Using block disposes the bitmap once
                                ' its PNG encoding has been written to the stream.
                                Using bmp As System.Drawing.Bitmap = (New System.Drawing.ImageConverter).ConvertFrom(abPicture)
                                    ms = New IO.MemoryStream
                                    bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                                End Using

                                ' ToArray copies the stream's contents, so the stream can be
                                ' closed afterwards while the new bytes stay in abPicture for
                                ' Save.
                                abPicture = ms.ToArray
                                Save(False)
                                ms.Close()
                                ms.Dispose()
                            Catch exItem As Exception
                                blAllOk = False
                                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "CompressAllFiles", exItem, "Hoppla, da ging was schief!"))
                            End Try
                        End If
                    End If

                Next

            Catch ex As Exception
                Dim errArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep4Main", "CompressAllFiles", ex, "Hoppla, da ging was schief!")
                RaiseEvent ErrorOccurred(errArgs)
                blAllOk = False
            End Try

            Return blAllOk
        End Function

#End Region

    End Class

End Namespace
