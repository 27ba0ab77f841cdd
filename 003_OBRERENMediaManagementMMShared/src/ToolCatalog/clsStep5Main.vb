' Builds fifth-level tool catalog data for one schema type: it reads fourth-level entries with
' their dimensioning link, optionally in one language and modified since a date, and narrows the
' matching tool documents to those whose local parse against that entry succeeds.
' LoadListFromDatabase always runs first and fills the row table, then RemoveNotLinked loads and
' filters the tool list that tblDocument exposes, and only then can CreateCollection or
' CreateCollectionList turn those tables into keyed collections. The loading functions share the
' row table and the tool list, so each load replaces what the previous one left. Failures are
' reported through ErrorOccurred and a False result, not by exceptions.
Option Strict On
Option Explicit On

Imports OBREREN.MediaManagement.MMShared.tool
Imports OBREREN.Global.Enums
Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Cad.Profile.Logic.Document

Namespace ToolCatalog

    ''' <summary>
    ''' Both classes in this file declare the same data contract name, Category5, with an empty
    ''' namespace.
    ''' </summary>
    <Runtime.Serialization.DataContract([Namespace]:="", Name:="Category5")>
    Public Class clsStep5Main

        ''' <summary>
        ''' Every failing step raises this event and then returns False, so callers must check the
        ''' Boolean result as well as listen here.
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

        ''' <summary>
        ''' Holds the language of the last LoadListFromDatabase call; an empty string means the
        ''' query ran without translation columns.
        ''' </summary>
        Private _strSprache As String = Nothing

        ''' <summary>
        ''' Keyed by the Name column of each loaded fourth-level row; filled only by
        ''' CreateCollection.
        ''' </summary>
        Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep5MainBaseWS)
        ''' <summary>
        ''' Keyed by the KTXT column of the tool documents; filled only by CreateCollectionList.
        ''' </summary>
        Private _WebListCollection As New tool.clsDefinition.ToolList(Of String, clsToolLight)

        ''' <summary>
        ''' Receives the rows of the most recent LoadListFromDatabase call; it is the input for
        ''' RemoveNotLinked and CreateCollection.
        ''' </summary>
        Private _tblPCStep5 As New DataTable

        ''' <summary>
        ''' Passed through to every clsToolWS that clsStep5MainBaseWS creates, together with _Theme.
        ''' </summary>
        Private _LanguageCode As String = ""
        Private _Theme As String = ""

        Private _SchemaType As clsDefinition.CatalogSchema

        ''' <summary>
        ''' Replaced by a new instance on each RemoveNotLinked call and Nothing until the first one,
        ''' so tblDocument fails before any load has run.
        ''' </summary>
        Private _ToolList As clsToolList

        Public ReadOnly Property tblDocument() As DataTable
            Get
                ' Returns the filtered tool table that RemoveNotLinked left behind, not a copy of
                ' it.
                Return _ToolList.ToolList
            End Get
        End Property

        Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep5MainBaseWS)
            Get
                Return _WebCollection
            End Get
        End Property

        Public ReadOnly Property WebListCollection As tool.clsDefinition.ToolList(Of String, clsToolLight)
            Get
                Return _WebListCollection
            End Get
        End Property

        ''' <summary>
        ''' Erstellt eine neue Instanz von clsStep5Main
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Erstellt eine neue Instanz von clsStep5Main 
        ''' </summary>
        Public Sub New(ThemeName As String, LanguageCode As String,
                       SchemaType As clsDefinition.CatalogSchema)
            ' Theme and language are only stored here and are used later when service objects are
            ' built.
            _Theme = ThemeName
            _LanguageCode = LanguageCode
            _SchemaType = SchemaType
        End Sub
        ''' <summary>
        ''' liest alle Listeneinträge aus der Datenbank.
        ''' </summary>
        Public Function LoadList(tblPCStep4STSID As Integer) As Boolean
            ' Loads without translation columns and without a date filter; after success
            ' tblDocument holds the tools that belong to this entry.
            If LoadListFromDatabase("", Nothing, tblPCStep4STSID) = False Then Exit Function
            If RemoveNotLinked() = False Then Exit Function
            Return True
        End Function

        ''' <summary>
        ''' liest alle Listeneinträge aus der Datenbank.
        ''' </summary>
        Public Function LoadList(Sprache As String, tblPCStep4STSID As Integer) As Boolean
            ' An empty Sprache behaves like the overload without a language.
            If LoadListFromDatabase(Sprache, Nothing, tblPCStep4STSID) = False Then Exit Function
            If RemoveNotLinked() = False Then Exit Function
            Return True
        End Function
        ''' <summary>
        ''' lädt die Liste aus der Datenbank
        ''' </summary>
        Private Function LoadListFromDatabase(Sprache As String, ModifiedDate As Date, tblPCStep4STSID As Integer) As Boolean
            ' Sets the default result, so every Exit Function below returns False.
            LoadListFromDatabase = False

            'Bereits bestehende Liste löschen
            _tblPCStep5.Rows.Clear()

            ' Only rows are cleared above; columns that an earlier Fill added, such as Name1 to
            ' Name4, stay in the table with empty values for later loads.
            _strSprache = Sprache
            ' The subquery keeps only entries whose subcategory dimensioning appears in
            ' tblDocument, so an entry without any document yields no row.
            Dim SQL As String = "Select s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID,s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID," &
                        "s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified,s3.fk_tblDimensioningID " &
                        ",s4.STS1,s4.STS2,s4.STS3,s4.STS4,s4.STS5,s4.STS6,s4.STS7,s4.STS8,s4.STS9,s4.STS10,s4.STS11,s4.STS12,s4.STS13,s4.STS14,s4.STS15," &
                        "s4.STS16,s4.STS17,s4.STS18,s4.STS19,s4.STS20 from tblPCStep4STS as s4 inner join tblPCToolSubCategory as s3  " &
                        "on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID  " &
                        "INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID " &
                        "WHERE PCMC.SchemaType=@SchemaType " &
                        " AND s3.fk_tblDimensioningID in (Select Distinct fk_tblDimensioningID from tblDocument) AND s4.tblPCStep4STSID=@tblPCStep4STSID"

            ' With a language, four inner joins add translation texts as Name1 to Name4, so an
            ' entry missing any of the four translations yields no row.
            If Sprache <> "" Then
                ' The language is used as a column name and cannot be a parameter; bracketing with
                ' doubled closing brackets keeps it one identifier, e.g. de becomes [de] and a]b
                ' becomes [a]]b].
                Dim LanguageColumn As String = "[" & Sprache.Replace("]", "]]") & "]"
                SQL = "Select s4.tblPCStep4STSID,s4.fk_tblPCToolSubCategoryID,s4.fk_tblDocumentTranslationID,s4.fk_tblCommentTranslationID,s4.fk_tblDocumentTranslation2ID,s4.fk_tblCommentTranslation2ID," &
                       "s4.Name,s4.CreatedBy,s4.CreatedHost,s4.Created,s4.ModifiedBy,s4.ModifiedHost,s4.Modified,s3.fk_tblDimensioningID, DOC1." & LanguageColumn & " as Name1, DOC2." & LanguageColumn & " as Name3, " &
                       "COM1." & LanguageColumn & " as Name2, COM2." & LanguageColumn & " as Name4 " &
                       ",s4.STS1,s4.STS2,s4.STS3,s4.STS4,s4.STS5,s4.STS6,s4.STS7,s4.STS8,s4.STS9,s4.STS10,s4.STS11,s4.STS12,s4.STS13,s4.STS14,s4.STS15," &
                       "s4.STS16,s4.STS17,s4.STS18,s4.STS19,s4.STS20 from tblPCStep4STS as s4 " &
                       " inner join tblPCToolSubCategory as s3 on s4.fk_tblPCToolSubCategoryID=s3.tblPCToolSubCategoryID  " &
                       "INNER JOIN tblDocumentTranslation as DOC1 ON s4.fk_tblDocumentTranslationID=DOC1.tblDocumentTranslationID  " &
                       "INNER JOIN tblDocumentTranslation as DOC2 ON s4.fk_tblDocumentTranslation2ID=DOC2.tblDocumentTranslationID  " &
                       "INNER JOIN tblCommentTranslation as COM1 ON s4.fk_tblCommentTranslationID=COM1.tblCommentTranslationID  " &
                       "INNER JOIN tblCommentTranslation as COM2 ON s4.fk_tblCommentTranslation2ID=COM2.tblCommentTranslationID  " &
                       "INNER JOIN tblPCToolCategory as PCTC ON PCTC.tblPCToolCategoryID=s3.fk_tblPCToolCategoryID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID " &
                       "WHERE PCMC.SchemaType=@SchemaType " &
                       " AND s3.fk_tblDimensioningID in (Select Distinct fk_tblDimensioningID from tblDocument) AND s4.tblPCStep4STSID=@tblPCStep4STSID"
            End If

            ' A Date passed as Nothing has zero ticks, so the filter is only added when a real
            ' date is given. It keeps entries modified on or after that date.
            If (Not ModifiedDate.Ticks = Nothing) AndAlso Sprache <> "" Then
                ' Both branches append the same clause, so the filter depends only on whether a
                ' date was given.
                SQL += " AND s4.Modified >= @Modified"
            ElseIf Not ModifiedDate.Ticks = Nothing Then
                SQL += " AND s4.Modified >= @Modified"
            End If


            ' Any exception from connecting, building the command or filling is reported through
            ' ErrorOccurred, and the result stays False.
            Try
                'Sql-Datenbank öffnen 
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection &
                                              ";Application Name='MMShared - PropertyCatalog.clsStep5MainBase'")
                    'Öffnen...
                    cn.Open()

                    'prüfen ob Datenbank geöffnet ist
                    'Wenn nein, Fehler erstellen und Beenden
                    If cn.State <> ConnectionState.Open Then
                        ' Raised here without an exception object, since the connection opened
                        ' without throwing but is not usable.
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep5Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                        Exit Function
                    End If

                    Using cmd As New SqlCommand(SQL, cn)
                        ' The enum value is sent as an integer to match PCMC.SchemaType.
                        cmd.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
                        cmd.Parameters.Add("tblPCStep4STSID", SqlDbType.Int).Value = tblPCStep4STSID

                        ' Uses the same zero-tick test as the SQL above, so the @Modified
                        ' parameter exists exactly when the clause does.
                        If ModifiedDate.Ticks <> Nothing Then
                            cmd.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
                        End If
                        Using da As New SqlDataAdapter(cmd)
                            ' Fill appends to _tblPCStep5 and creates its columns on the first
                            ' call.
                            da.Fill(_tblPCStep5)
                        End Using
                    End Using
                    'SQL-Verbindung schließen
                    cn.Close()
                End Using

            Catch ex As Exception
                'Fehler melden, Vorgang beenden
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep5Main", "LoadListFromDatabase", ex, "Laden fehlgeschlagen."))
                Exit Function
            End Try

            Return True
        End Function


        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollection(ModifiedSince As Date, tblPCStep4STSID As Integer) As Boolean
            ' The collection is cleared up front, so after a failure it stays empty or partly
            ' filled.
            LoadCollection = False
            _WebCollection.Clear()

            ' A fresh fourth-level object built for the current schema type is handed to every
            ' service object that CreateCollection creates.
            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                If LoadListFromDatabase("", ModifiedSince, tblPCStep4STSID) = False Then Exit Function
                If RemoveNotLinked() = False Then Exit Function

                If CreateCollection(Step4) = False Then Exit Function
            End With

            Return True
        End Function


        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollection(tblPCStep4STSID As Integer) As Boolean
            LoadCollection = False
            _WebCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                If LoadListFromDatabase("", Nothing, tblPCStep4STSID) = False Then Exit Function
                If RemoveNotLinked() = False Then Exit Function

                If CreateCollection(Step4) = False Then Exit Function
            End With

            Return True
        End Function

        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollection(ModifiedSince As Date) As Boolean
            ' Unlike the single-entry overloads, this loads every fourth-level entry changed since
            ' the date and adds all of their service objects to one collection.
            LoadCollection = False
            _WebCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                .LoadList(ModifiedSince)
                For Each Row As dsPropertyCatalog.PCStep4STSRow In .tblPCStep4STS.Rows
                    ' Each pass replaces _tblPCStep5 and _ToolList, so CreateCollection only sees
                    ' the current entry's rows and tools.
                    LoadListFromDatabase("", ModifiedSince, Row.tblPCStep4STSID)
                    RemoveNotLinked()
                    ' Loads the fourth-level data for this entry into the shared Step4 object
                    ' before it is handed on.
                    Step4.Load(Row.tblPCStep4STSID)
                    If CreateCollection(Step4) = False Then Exit Function
                Next
            End With

            Return True

        End Function

        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollection() As Boolean
            ' Same as the date overload but over all fourth-level entries, without a date filter
            ' in either query.
            LoadCollection = False
            _WebCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                .LoadList()
                For Each Row As dsPropertyCatalog.PCStep4STSRow In .tblPCStep4STS
                    LoadListFromDatabase("", Nothing, Row.tblPCStep4STSID)
                    RemoveNotLinked()
                    Step4.Load(Row.tblPCStep4STSID)
                    If CreateCollection(Step4) = False Then Exit Function
                Next
            End With

            Return True

        End Function

        ''' <summary>
        ''' füllt eine Liste mit den Dienstdaten von der Datenbankliste
        ''' </summary>
        Private Function CreateCollection(Step4 As clsStep4Main) As Boolean
            ' Every service object built here receives the same tblDocument table, the one
            ' RemoveNotLinked filtered for the current entry.
            CreateCollection = False

            Try

                For Each Row As DataRow In _tblPCStep5.Rows

                    ' Widened to the base type that the service class expects; the service object
                    ' reads the tool rows right away in its constructor.
                    Dim Step5 As New clsStep5MainBaseWS(DirectCast(Step4, clsStep4MainBase), tblDocument, _Theme, _LanguageCode)

                    ' One entry per loaded row, keyed by its Name value.
                    _WebCollection.Add(CStr(Row.Item("Name")), Step5)

                Next

            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep5Main", "CreateCollection", ex))
                Exit Function
            End Try

            Return True

        End Function

        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollectionList(ModifiedSince As Date, tblPCStep4STSID As Integer) As Boolean
            ' Builds lightweight tool entries instead of full service objects, keyed by tool text.
            LoadCollectionList = False
            _WebListCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                LoadListFromDatabase("", ModifiedSince, tblPCStep4STSID)
                RemoveNotLinked()

                If CreateCollectionList(Step4) = False Then Exit Function
            End With

            Return True

        End Function
        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollectionList(tblPCStep4STSID As Integer) As Boolean
            ' Single-entry variant without a date filter.
            LoadCollectionList = False
            _WebListCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                LoadListFromDatabase("", Nothing, tblPCStep4STSID)
                RemoveNotLinked()

                If CreateCollectionList(Step4) = False Then Exit Function
            End With

            Return True

        End Function

        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollectionList(ModifiedSince As Date) As Boolean
            ' Loops over entries changed since the date and merges their tools into one list.
            LoadCollectionList = False
            _WebListCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                .LoadList(ModifiedSince)
                For Each Row As dsPropertyCatalog.PCStep4STSRow In .tblPCStep4STS.Rows
                    LoadListFromDatabase("", ModifiedSince, Row.tblPCStep4STSID)
                    RemoveNotLinked()

                    If CreateCollectionList(Step4) = False Then Exit Function
                Next
            End With

            Return True

        End Function
        ''' <summary>
        ''' liest die Werte aus der Datenbank und wandelt sie in eine Liste der Daten
        ''' </summary>
        Public Function LoadCollectionList() As Boolean
            ' Loops over all fourth-level entries and merges their tools into one list.
            LoadCollectionList = False
            _WebListCollection.Clear()

            Dim Step4 As New clsStep4Main(_SchemaType)
            With Step4
                'Daten aus Datenbank laden
                .LoadList()
                For Each Row As dsPropertyCatalog.PCStep4STSRow In .tblPCStep4STS
                    LoadListFromDatabase("", Nothing, Row.tblPCStep4STSID)
                    RemoveNotLinked()
                    Step4.Load(Row.tblPCStep4STSID)

                    If CreateCollectionList(Step4) = False Then Exit Function
                Next
            End With

            Return True

        End Function
        ''' <summary>
        ''' füllt eine Liste mit den Dienstdaten von der Datenbankliste
        ''' </summary>
        Private Function CreateCollectionList(Step4 As clsStep4Main) As Boolean
            CreateCollectionList = False

            ' The callers clear this once before loading, so in the loops over all fourth-level
            ' entries the tools of every entry remain afterwards.

            Try

                ' Reads the table filtered by RemoveNotLinked; tools with the same KTXT keep the
                ' first one seen, e.g. KTXT X with document IDs 5 and then 7 keeps only 5.
                For Each Row As DataRow In tblDocument.Rows
                    If Not _WebListCollection.ContainsKey(CStr(Row.Item("KTXT"))) Then _WebListCollection.Add(CStr(Row.Item("KTXT")),
                                      New clsToolLight(CInt(Row.Item("tblDocumentID"))))
                Next

            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep5Main", "CreateCollectionList", ex))
                Exit Function
            End Try

            Return True

        End Function

        ''' <summary>
        ''' Loads the tool documents for each loaded row's dimensioning and drops those whose local
        ''' parse against that row fails, leaving the result in _ToolList for tblDocument.
        ''' </summary>
        Private Function RemoveNotLinked() As Boolean
            RemoveNotLinked = False
            Dim RowToRemove As New List(Of DataRow)

            Try
                ' A new list per call keeps tools of an earlier entry out of the result.
                _ToolList = New clsToolList(ListTyp.Filter, DocumentReturnSelection.Drawing, Nothing)

                For Each Row As DataRow In _tblPCStep5.Rows
                    ' Return Nothing in a Boolean function yields False, and no ErrorOccurred is
                    ' raised for this case.
                    If _ToolList.Load(CInt(Row.Item("fk_tblDimensioningID")), FilterColumn.fk_tblDimensioningID) = False Then Return Nothing
                    ' Clone copies only the columns; importing the single row gives ParseLokal a
                    ' table holding just the row being checked.
                    Dim Step5Row As DataTable = _tblPCStep5.Clone
                    Step5Row.ImportRow(Row)
                    For Each DocumentRow As tool.dsTool.tblDocumentRow In _ToolList.ToolList.Rows
                        Dim ToolItem As clsToolLight = New clsToolLight(DocumentRow.tblDocumentID)

                        ' A result of -1 marks the tool row for removal; every other result keeps
                        ' it.
                        If ToolItem.ParseLokal(Step5Row) = -1 Then
                            RowToRemove.Add(DocumentRow)
                        End If
                    Next
                Next

                ' Rows are removed after the loops because removing from a row collection while a
                ' For Each walks it throws InvalidOperationException.
                For Each row As DataRow In RowToRemove
                    _ToolList.ToolList.Rows.Remove(row)
                Next

            Catch ex As Exception
                ' Reported like the other failures; rows already marked are not removed on this
                ' path.
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep5Main", "RemoveNotLinked", ex))
                Exit Function
            End Try

            Return True

        End Function

        ''' <summary>
        ''' leert die Liste (Memberliste)
        ''' </summary>
        Public Sub Clear()
            'Liste leeren
            ClearMe()
            ' Also empties the tool list collection; _ToolList and its table are kept until the
            ' next RemoveNotLinked.
            _WebListCollection.Clear()
        End Sub

        ''' <summary>
        ''' leert die Liste (Memberliste)
        ''' </summary>
        Private Sub ClearMe()
            'Gefüllte Objekte löschen
            _WebCollection.Clear()

            'Liste leeren
            _tblPCStep5.Rows.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' listet die Daten der Tabelle <c></c></summary>
    <Runtime.Serialization.DataContract(Name:="Category5", [Namespace]:="")>
    Public Class clsStep5MainBaseWS

        ''' <summary>
        ''' Fehlerrmeldung
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

        ''' <summary>
        ''' Kept as a reference and not serialized; only _Tools carries DataMember.
        ''' </summary>
        Private _Step4 As clsStep4MainBase


        ''' <summary>
        ''' Holds the tool table passed in; the tools themselves are copied into _Tools at
        ''' construction.
        ''' </summary>
        Private _Step5Tools As DataTable

        ''' <summary>
        ''' Serialized under the name ToolList, keyed by the MNR value of each tool row.
        ''' </summary>
        <Runtime.Serialization.DataMember(Name:="ToolList")>
        Private _Tools As New tool.clsDefinition.ToolList(Of String, clsToolWS)


        ''' <summary>
        ''' Erstellt eine neue Instanz von clsStep5MainBase
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Erstellt eine neue Instanz von clsStep5MainBase
        ''' laut Detailstufe der Maßtabelle
        ''' </summary>
        Public Sub New(Step4 As clsStep4MainBase, Step5Tools As DataTable, ThemeName As String, LanguageCode As String)
            ' The parameterless constructor leaves these fields empty and _Tools without entries.
            _Step4 = Step4
            _Step5Tools = Step5Tools

            ' One clsToolWS per row of the given table, each built from its document ID with the
            ' caller's theme and language.
            For Each Row As DataRow In _Step5Tools.Rows
                _Tools.Add(CStr(Row.Item("MNR")), New clsToolWS(CInt(Row.Item("tblDocumentID")), ThemeName, LanguageCode))
            Next

        End Sub
    End Class

End Namespace
