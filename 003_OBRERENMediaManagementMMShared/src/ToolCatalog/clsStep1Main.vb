' Loads the main categories of a property catalog from SQL Server for one schema type into a typed
' table. It can translate names into a chosen language column and can limit rows to those modified
' since a date. From that table it builds one of two name-keyed sorted collections: ID-only
' clsStep1MainBaseWS items or fully loaded clsStep1MainBase items. Every load empties the table
' first, and the collections are rebuilt only by the LoadCollection and LoadCollectionList calls.
' Failures are reported through ErrorOccurred and a False return rather than by throwing.
' CompressAllFiles re-encodes every category's stored picture as PNG through this object's Load
' and Save.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.IO
Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.Global.ToolBox.ErrorHandling

#End Region

Namespace ToolCatalog

    ''' <summary>
    ''' Holds the catalog schema enum and the sorted collection type used for both category
    ''' collections.
    ''' </summary>
    Public Class clsDefinition
        ''' <summary>
        ''' The selected value is sent as the Int parameter that filters the SchemaType column.
        ''' </summary>
        Public Enum CatalogSchema
            <Attributes.EnumDescription("Machining Cloud")>
            MachinigCloud = 0
        End Enum

        ''' <summary>
        ''' Serializes as a CategoryCollection element whose CategoryItem entries carry CategoryName
        ''' and Value, with no XML namespace.
        ''' </summary>
        <System.Runtime.Serialization.CollectionDataContract(KeyName:="CategoryName", ValueName:="Value", Name:="CategoryCollection", ItemName:="CategoryItem", Namespace:="")>
        Public Class CategoryList(Of TKey, TValue)
            Inherits SortedList(Of TKey, TValue)
            ''' <summary>
            ''' Keys stay sorted and must be unique, because the base SortedList throws
            ''' ArgumentException when an existing key is added.
            ''' </summary>
            Public Sub New()
                MyBase.New()
            End Sub

            Public Sub New(ByVal items() As TKey)
                MyBase.New()

            End Sub
        End Class

    End Class

    ''' <summary>
    ''' Serialized by data contract under the name Category1 with an empty namespace.
    ''' </summary>
    <Runtime.Serialization.DataContract(Namespace:="", Name:="Category1")>
    Public Class clsStep1Main
        Inherits clsStep1MainBase

        ''' <summary>
        ''' Raised in place of throwing; each method here that raises it then returns False.
        ''' </summary>
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
        ''' <summary>
        ''' Last language passed to a load, reused when DataChanged triggers a reload.
        ''' </summary>
        Private _strSprache As String = vbNullString

        ''' <summary>
        ''' Filled by CreateCollection with ID-only items keyed by category name.
        ''' </summary>
        Private _WebCollection As New clsDefinition.CategoryList(Of String, clsStep1MainBaseWS)
        ''' <summary>
        ''' Filled by CreateCollectionList with fully loaded items; ClearMe leaves it untouched, so
        ''' it survives plain reloads of the table.
        ''' </summary>
        Private _WebListCollection As New clsDefinition.CategoryList(Of String, clsStep1MainBase)

        ''' <summary>
        ''' Result of GetAllIDs, a single tblPCMainCategoryID column covering every schema type.
        ''' </summary>
        Private tblIDs As New DataTable

        ''' <summary>
        ''' Target of every load; the methods below work on its backing field _tblPCMainCategory.
        ''' </summary>
        Public ReadOnly Property tblPCMainCategory As New dsPropertyCatalog.PCMainCategoryDataTable
        ''' <summary>
        ''' Stays 0, MachinigCloud, when the parameterless constructor is used.
        ''' </summary>
        Private _SchemaType As clsDefinition.CatalogSchema

        Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep1MainBaseWS)
            Get
                Return _WebCollection
            End Get
        End Property

        Public ReadOnly Property WebListCollection As clsDefinition.CategoryList(Of String, clsStep1MainBase)
            Get
                Return _WebListCollection
            End Get
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(SchemaType As clsDefinition.CatalogSchema)
            MyBase.New()
            _SchemaType = SchemaType
        End Sub

        ''' <summary>
        ''' Fills only the table, with translated names; neither collection is rebuilt.
        ''' </summary>
        Public Function LoadList(ByVal Sprache As String) As Boolean
            Return LoadListFromDatabase(Sprache, Nothing)
        End Function

        Public Function LoadList() As Boolean
            Return LoadListFromDatabase("", Nothing)
        End Function

        ''' <summary>
        ''' The table is emptied before the query runs, so after a failure it stays empty and the
        ''' caller gets False.
        ''' </summary>
        Private Function LoadListFromDatabase(ByVal Sprache As String, ModifiedDate As Date) As Boolean
            LoadListFromDatabase = False

            ClearMe()

            Dim sSQL As String
            sSQL = "SELECT tblPCMainCategoryID
                                    ,Name
                                    ,fk_tblKategorieTranslationID
                                    ,CreatedBy
                                    ,CreatedHost
                                    ,Created
                                    ,ModifiedBy
                                    ,ModifiedHost
                                    ,Modified
                                    ,SchemaType
                                    FROM tblPCMainCategory
                                    WHERE SchemaType=@SchemaType"

            _strSprache = Sprache

            ' Name comes from the KT column named by the language, bracket-quoted with ] doubled,
            ' so "de" gives KT.[de] and "a]b" gives KT.[a]]b]. This query also returns fewer
            ' columns than the untranslated one.
            If Sprache <> "" Then
                sSQL = "SELECT PMC.tblPCMainCategoryID, KT.[" & Sprache.Replace("]", "]]") & "] as Name, PMC.fk_tblKategorieTranslationID, PMC.Created, PMC.Modified, PMC.SchemaType " &
                        " FROM tblPCMainCategory as PMC INNER JOIN tblKategorieTranslation as KT ON KT.tblKategorieTranslationID=PMC.fk_tblKategorieTranslationID WHERE SchemaType=@SchemaType"
            End If

            ' Callers pass Nothing for "no date filter", which becomes Date.MinValue with zero
            ' ticks. Any other date keeps only rows modified on or after it.
            If ModifiedDate.Ticks <> 0 Then
                ' Inside the join the column is qualified with the PMC alias; the single-table
                ' query needs no alias.
                If Sprache <> "" Then
                    sSQL &= " AND PMC.Modified >= @Modified"
                Else
                    sSQL &= " AND Modified >= @Modified"
                End If
            End If

            Try
                ' Application Name is appended to the configured catalog connection string so the
                ' session is tagged on the server.
                Using dbConnection = New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                    dbConnection.Open()
                    If dbConnection.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                        Exit Function
                    End If

                    Using dbCommand = New SqlCommand(sSQL, dbConnection)
                        dbCommand.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
                        ' Added under the same condition that appended the clause, so the
                        ' parameter exists exactly when the SQL references it.
                        If ModifiedDate.Ticks <> 0 Then
                            dbCommand.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate
                        End If
                        Using Adp As New SqlDataAdapter(dbCommand)
                            ' The adapter adds rows to the typed table that ClearMe emptied.
                            Adp.Fill(_tblPCMainCategory)
                        End Using
                    End Using

                    dbConnection.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "LoadListFromDatabase", ex, "Laden fehlgeschlagen."))
                Exit Function
            End Try

            LoadListFromDatabase = True
        End Function

        Public Function LoadCollection() As Boolean
            LoadCollection = False

            ' A failed load returns False without building the collection.
            If Not LoadListFromDatabase("", Nothing) Then
                Exit Function
            End If
            If Not CreateCollection() Then
                Exit Function
            End If

            LoadCollection = True
        End Function

        ''' <summary>
        ''' Only categories modified on or after ModifiedSince reach the collection, because the
        ''' table is filtered before the collection is built from it.
        ''' </summary>
        Public Function LoadCollection(ByVal ModifiedSince As Date) As Boolean
            LoadCollection = False

            If Not LoadListFromDatabase("", ModifiedSince) Then
                Exit Function
            End If
            If Not CreateCollection() Then
                Exit Function
            End If

            LoadCollection = True
        End Function

        Private Function CreateCollection() As Boolean
            CreateCollection = False
            _WebCollection.Clear()
            Try
                ' Keys are names from the untranslated query. Two rows with the same name make Add
                ' throw, which ends the loop and leaves the collection partly built.
                For Each Row As dsPropertyCatalog.PCMainCategoryRow In _tblPCMainCategory
                    Dim newStep = New clsStep1MainBaseWS(Row.tblPCMainCategoryID)
                    _WebCollection.Add(Row.Name, newStep)
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "CreateCollection", ex))
                Exit Function
            End Try

            CreateCollection = True
        End Function

        Public Function LoadCollectionList() As Boolean
            LoadCollectionList = False

            If Not LoadListFromDatabase("", Nothing) Then
                Exit Function
            End If
            If Not CreateCollectionList() Then
                Exit Function
            End If

            LoadCollectionList = True
        End Function

        Public Function LoadCollectionList(ByVal ModifiedSince As Date) As Boolean
            LoadCollectionList = False

            If Not LoadListFromDatabase("", ModifiedSince) Then
                Exit Function
            End If
            If Not CreateCollectionList() Then
                Exit Function
            End If

            LoadCollectionList = True
        End Function

        Private Function CreateCollectionList() As Boolean
            CreateCollectionList = False
            _WebListCollection.Clear()
            Try
                For Each Row As dsPropertyCatalog.PCMainCategoryRow In _tblPCMainCategory
                    Dim newStep = New clsStep1MainBase()
                    ' Each item loads itself by ID; rows whose Load returns False are skipped
                    ' without raising an error.
                    If newStep.Load(Row.tblPCMainCategoryID) Then
                        _WebListCollection.Add(Row.Name, newStep)
                    End If
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "CreateCollectionList", ex))
                Exit Function
            End Try

            CreateCollectionList = True
        End Function

        ''' <summary>
        ''' Reloads the table with the last language but no date filter. ClearMe also empties
        ''' WebCollection, which stays empty until LoadCollection runs again. The result of the
        ''' reload is not checked.
        ''' </summary>
        Private Sub HandleDataChanged() Handles MyBase.DataChanged
            LoadListFromDatabase(_strSprache, Nothing)
        End Sub

        ''' <summary>
        ''' Empties the table and both collections, then the base state.
        ''' </summary>
        Public Overrides Sub Clear()
            ClearMe()
            _WebListCollection.Clear()
            MyBase.Clear()
        End Sub

        Private Sub ClearMe()
            _WebCollection.Clear()
            _tblPCMainCategory.Rows.Clear()
        End Sub
        ''' <summary>
        ''' Unlike the category load, this query has no SchemaType filter, so it returns IDs of all
        ''' schema types.
        ''' </summary>
        Private Function GetAllIDs() As Boolean
            GetAllIDs = False
            Dim sSQL As String
            sSQL = "SELECT tblPCMainCategoryID
                                    FROM tblPCMainCategory"
            tblIDs.Rows.Clear()

            Try
                Using dbConnection = New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                    dbConnection.Open()
                    If dbConnection.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "GetAllIDs", "Keine Verbindung zur SQL Datenbank möglich."))
                        Exit Function
                    End If

                    Using dbCommand = New SqlCommand(sSQL, dbConnection)
                        Using Adp As New SqlDataAdapter(dbCommand)
                            Adp.Fill(tblIDs)
                        End Using
                    End Using

                    dbConnection.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "GetAllIDs", ex, "Laden fehlgeschlagen."))
                Exit Function
            End Try

            GetAllIDs = True
        End Function

        Public Function CompressAllFiles() As Boolean
            Try
                If Not GetAllIDs() Then
                    Return False
                End If


                ' Each ID is loaded through Load into this same object, so abPicture and Save then
                ' refer to that category, and the object holds the last loaded category after the
                ' loop.
                For Each row As DataRow In tblIDs.Rows
                    System.GC.Collect()
                    If Load(CInt(row.Item("tblPCMainCategoryID"))) Then
                        If Not IsNothing(abPicture) AndAlso abPicture.Length >= 1 Then
                            Dim compressPng As MemoryStream
                            ' ImageConverter turns the stored bytes into a Bitmap, which is
                            ' written back out as PNG into memory. Bytes that are not a readable
                            ' image throw, which skips every remaining ID.
                            Using bmp = CType(New System.Drawing.ImageConverter().ConvertFrom(abPicture), System.Drawing.Bitmap)
                                compressPng = New MemoryStream
                                bmp.Save(compressPng, System.Drawing.Imaging.ImageFormat.Png)
                            End Using
                            abPicture = compressPng.ToArray
                            ' Persists the re-encoded bytes for the category currently loaded.
                            Save(False)
                            compressPng.Close()
                            compressPng.Dispose()
                        End If
                    End If
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep1Main", "CompressAllFiles", ex, ":/"))
                Return False
            End Try


            ' False is returned when the ID query fails or an exception inside the loop raises
            ' ErrorOccurred.
            Return True
        End Function
    End Class
End Namespace
