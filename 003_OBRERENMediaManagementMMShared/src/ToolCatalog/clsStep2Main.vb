Imports OBREREN.Global.ToolBox.DateTimeToolbox
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.MMShared.ToolCatalog
Imports OBREREN.MediaManagement.Params
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace ToolCatalog

  ''' <summary>
  ''' Dies ist eine abgeleitete Klasse, die vom Basisdaten-PropertyCatalog der Hauptkategorie Tools gerbaucht wird. Darin enthalten sind Methoden, die für das WS-API notwendig sind, um ein XML der 
  ''' PropertyList zu erstellen. Außerdem werden in dieser Klasse alle Methoden und Eigenschaften bereitgestellt, die nur vom Basisdaten-PropertyCatalog benötigt werden und nicht von der Basisklasse
  ''' angeboten werden. Dafür wurden Virtuals in der Basisklasse deklariert
  ''' </summary>
  <Runtime.Serialization.DataContract(Namespace:="", Name:="Category2")>
  Public Class clsStep2Main
    Inherits clsStep2MainBase


#Region "Eigenschaftsdeklarationen, -konstruktoren"

    ''' <summary>
    ''' Load and save failures are reported through this event instead of being thrown. The calling
    ''' method then returns False, CompressAllFiles included.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

    Dim _strSprache As String = Nothing
    ''' <summary>
    ''' Filled only by CreateCollection, and cleared by ClearMe.
    ''' </summary>
    Dim _WebCollection As New clsDefinition.CategoryList(Of String, clsStep2MainBaseWS)
    ''' <summary>
    ''' Filled only by CreateCollectionList. ClearMe does not clear it.
    ''' </summary>
    Dim _WebListCollection As New clsDefinition.CategoryList(Of String, clsStep2MainBase)
    ''' <summary>
    ''' Holds the IDs that CompressAllFiles iterates over. Filled by GetAllIDs.
    ''' </summary>
    Dim tblIDs As New DataTable




    Dim _SchemaType As clsDefinition.CatalogSchema


    ''' <summary>
    ''' Liste mit allen Kategorien für die WS API
    ''' </summary>
    ''' <remarks></remarks>
    Private _tblPCToolCategory As New dsPropertyCatalog.PCToolCategoryDataTable
    ''' <summary>
    ''' Holds the rows of the last load. Which columns are filled depends on the language and
    ''' ForBasisDaten.
    ''' </summary>
    Public ReadOnly Property tblPCToolCategory As dsPropertyCatalog.PCToolCategoryDataTable
      Get
        Return _tblPCToolCategory
      End Get
    End Property

#End Region

#Region "Öffentliche Methoden"


    Public ReadOnly Property WebCollection As clsDefinition.CategoryList(Of String, clsStep2MainBaseWS)
      Get
        Return _WebCollection
      End Get

    End Property

    Public ReadOnly Property WebListCollection As clsDefinition.CategoryList(Of String, clsStep2MainBase)
      Get
        Return _WebListCollection
      End Get
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Konstruktor mit Übergabe des Schematyps (Tool, Construction, Resource, Functional)
    ''' </summary>
    ''' <param name="SchemaType"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal SchemaType As clsDefinition.CatalogSchema)
      _SchemaType = SchemaType
    End Sub


#End Region

#Region "Laden"

#Region "Laden von für Web Services zustpendenen Listen"

    ''' <summary>
    ''' Lädt eine Liste aller Kategorien in Deutsch und Englisch ohne Projektspezifische Kategorien
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList() As Boolean

      ' An empty language, DateTime.MinValue and -1 turn off the language, date and main category
      ' filters.
      Return LoadListFromDatabase("", DateTime.MinValue, -1)

    End Function


    ''' <summary>
    ''' Lädt eine Liste aller Kategorien, wahlweise mit dem Namen des Vorschritts für die Basisdaten
    ''' </summary>
    ''' <param name="ForBasisDaten">Lädt zusätzlich den Namen der Hauptkategorie</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal ForBasisDaten As Boolean) As Boolean

      Return LoadListFromDatabase("", DateTime.MinValue, -1, ForBasisDaten)

    End Function


    ''' <summary>
    ''' Lädt eine Liste aller Kategorien in einer bestimmten Sprache ohne Projektspezifische Kategorien
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal Sprache As String) As Boolean

      Return LoadListFromDatabase(Sprache, DateTime.MinValue, -1)

    End Function


    ''' <summary>
    ''' Lädt eine Liste der PropertyCatalog aus der Datenbank auf Grundlage eines bestimmten Tools und einer  
    ''' bestimmten Sprache, geladen wird nur Tool Basisdaten
    ''' </summary>
    ''' <param name="fk_tblPCMainCategoryID">Hauptkategorie wie Tools, Resourcen usw.</param>
    ''' <param name="Sprache">Bestimme Sprache</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal Sprache As String, ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Return LoadListFromDatabase(Sprache, DateTime.MinValue, fk_tblPCMainCategoryID)

    End Function

    ''' <summary>
    ''' Lädt eine Liste aller Kategorien einer bestimmten Hauptkategorie ohne Projektspezifische Kategorien
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadList(ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Return LoadListFromDatabase("", DateTime.MinValue, fk_tblPCMainCategoryID)

    End Function

#End Region


    ''' <summary>
    ''' Lädt Eine Liste der PropertyCatalog aus der Datenbank, dabei wird ausschließlich die
    ''' Fremdschlüsselbeziehung zu fk_tblPCMainCategoryID berücksichtigt 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadListFromDatabase(ByVal Sprache As String, ByVal ModifiedDate As DateTime, ByVal fk_tblPCMainCategoryID As Integer, Optional ByVal ForBasisDaten As Boolean = False) As Boolean

      Dim bLoadingOK As Boolean = False

      ' The table and the web collection are emptied before Fill, so rows from an earlier load
      ' with other filters never stay in the table. _WebListCollection is not cleared here.
      ClearMe()

      ' Stored so HandleDataChanged can reload in the same language. That reload does not keep the
      ' main category, date or ForBasisDaten filters.
      _strSprache = Sprache

      'Parameter für den SQL-String
      Dim Modified As New System.Data.SqlClient.SqlParameter("Modified", SqlDbType.DateTime)

      'SQL-String erstellen
      Dim Sql = ""
      ' Adds the main category's name as the Vorschritt column.
      If ForBasisDaten Then
        Sql = "SELECT PCTC.tblPCToolCategoryID,PCTC.fk_tblPCMainCategoryID,PCTC.Name,PCTC.fk_tblKategorieTranslationID,PCTC.CreatedBy,PCTC.CreatedHost,PCTC.Created,PCTC.ModifiedBy,PCTC.ModifiedHost,PCTC.Modified
                , PCMC.Name as Vorschritt  FROM tblPCToolCategory as PCTC INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType"
      Else
        'Werden die Kategorien ALLER Sprachen gesucht
        Sql = "SELECT  PCTC.tblPCToolCategoryID,PCTC.fk_tblPCMainCategoryID,PCTC.Name,PCTC.fk_tblKategorieTranslationID,PCTC.CreatedBy,PCTC.CreatedHost,PCTC.Created,PCTC.ModifiedBy,PCTC.ModifiedHost,PCTC.Modified FROM tblPCToolCategory as PCTC INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType"
      End If

      'Werden die Kategorien einer einzelnen Sprache durchsucht

      If Sprache <> "" Then
        ' When a language is given this query replaces the one built above, so ForBasisDaten has
        ' no effect and there is no Vorschritt column. Name is read from the
        ' tblKategorieTranslation column named by Sprache, which goes through QuoteIdentifier
        ' because a column name cannot be passed as a parameter.
        Sql = "SELECT PCTC.tblPCToolCategoryID, KT." & New SqlCommandBuilder().QuoteIdentifier(Sprache) & " as Name, PCTC.fk_tblKategorieTranslationID,PCTC.fk_tblPCMainCategoryID, PCTC.Created, PCTC.Modified FROM tblPCToolCategory as PCTC INNER JOIN tblKategorieTranslation as KT ON KT.tblKategorieTranslationID=PCTC.fk_tblKategorieTranslationID INNER JOIN tblPCMainCategory as PCMC ON PCMC.tblPCMainCategoryID=PCTC.fk_tblPCMainCategoryID WHERE PCMC.SchemaType=@SchemaType"
      End If

      'insert the clause, that not all properties have to be revised
      If ModifiedDate.Ticks <> 0 AndAlso Sprache <> "" Then
        ' Only rows modified on or after ModifiedDate are kept. DateTime.MinValue has Ticks =
        ' 0, which means no date filter.
        Sql &= " AND PCTC.Modified >= @Modified"
      ElseIf ModifiedDate.Ticks <> 0 Then
        Sql &= " AND PCTC.Modified >= @Modified"
      End If

      ' All three branches add the same clause: any value other than -1 restricts the query to
      ' that main category, and -1 means all main categories.
      If ModifiedDate.Ticks <> 0 AndAlso Sprache <> "" AndAlso fk_tblPCMainCategoryID <> -1 Then
        Sql &= " AND PCTC.fk_tblPCMainCategoryID=@fk_tblPCMainCategoryID"
      ElseIf ModifiedDate.Ticks <> 0 AndAlso fk_tblPCMainCategoryID <> -1 Then
        Sql &= " AND PCTC.fk_tblPCMainCategoryID=@fk_tblPCMainCategoryID"
      ElseIf fk_tblPCMainCategoryID <> -1 Then
        Sql &= " AND PCTC.fk_tblPCMainCategoryID=@fk_tblPCMainCategoryID"
      End If


      Try
        '************************Laden der SuperTool Tabelle***********************************************
        Using myConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep2MainBase'")

          myConnection.Open()

          ' An exception from Open goes to the Catch below. This check only covers a connection
          ' that opened without an exception but is not open.
          If myConnection.State <> ConnectionState.Open Then
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadListFromDatabase", "Laden fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
            Return bLoadingOK
          End If

          Using sqlCommand As New SqlCommand(Sql, myConnection)
            ' With the parameterless constructor, _SchemaType keeps its default value, and the
            ' query filters on that value.
            sqlCommand.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType
            ' These parameters are added under the same conditions that added their clauses, so
            ' the SQL and its parameter set always match.
            If ModifiedDate.Ticks <> 0 Then sqlCommand.Parameters.Add("Modified", SqlDbType.DateTime).Value = ModifiedDate

            If fk_tblPCMainCategoryID <> -1 Then
              sqlCommand.Parameters.Add("fk_tblPCMainCategoryID", SqlDbType.Int).Value = fk_tblPCMainCategoryID
            End If

            Using sqlAdpt As New SqlDataAdapter(sqlCommand)
              ' The language query selects fewer columns, so the other typed columns stay null for
              ' those rows.
              sqlAdpt.Fill(_tblPCToolCategory)
            End Using
          End Using

          myConnection.Close()
        End Using
        '***********************Laden der SuperTool Tabelle-ENDE-******************************************

      Catch ex As Exception

        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadListFromDatabase", ex, "Laden fehlgeschlagen."))
        Return bLoadingOK
      End Try

      bLoadingOK = True

      Return bLoadingOK

    End Function

#End Region

#Region "Collection für Web Services"


    Public Function LoadCollection() As Boolean

      Dim bLoadingOK As Boolean = False

      ' After a failed load the table is empty, because ClearMe ran first, so False is returned.
      If Not LoadListFromDatabase("", DateTime.MinValue, -1) Then
        Exit Function
      End If

      If Not CreateCollection() Then
        ' Exit Function returns the default value False.
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function

    Public Function LoadCollection(ByVal ModifiedSince As DateTime) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", ModifiedSince, -1) Then
        Exit Function
      End If

      If Not CreateCollection() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function

    Public Function LoadCollection(ByVal ModifiedSince As DateTime, ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCMainCategoryID) Then
        Exit Function
      End If

      If Not CreateCollection() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function


    Public Function LoadCollection(ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", DateTime.MinValue, fk_tblPCMainCategoryID) Then
        Exit Function
      End If

      If Not CreateCollection() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function


    Private Function CreateCollection() As Boolean

      Dim bCreateCollection As Boolean = False

      Dim tblRow As dsPropertyCatalog.PCToolCategoryRow
      Dim Step2Main As clsStep2MainBaseWS

      _WebCollection.Clear()

      Try

        ' If any row throws, the collection stays partly filled and False is returned.
        For Each tblRow In _tblPCToolCategory
          Step2Main = New clsStep2MainBaseWS(tblRow.tblPCToolCategoryID)
          ' Keyed by the stored Name column, because every LoadCollection overload loads with an
          ' empty language.
          _WebCollection.Add(tblRow.Name, Step2Main)
        Next

      Catch ex As Exception

        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "CreateCollection", ex))
        Return bCreateCollection
      End Try

      bCreateCollection = True

      Return bCreateCollection
    End Function

#End Region

#Region "Collection für WCF Services"

    Public Function LoadCollectionList() As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", DateTime.MinValue, -1) Then
        Exit Function
      End If

      If Not CreateCollectionList() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function

    Public Function LoadCollectionList(ByVal ModifiedSince As DateTime) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", ModifiedSince, -1) Then
        Exit Function
      End If

      If Not CreateCollectionList() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function

    Public Function LoadCollectionList(ByVal ModifiedSince As DateTime, ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", ModifiedSince, fk_tblPCMainCategoryID) Then
        Exit Function
      End If

      If Not CreateCollectionList() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function


    Public Function LoadCollectionList(ByVal fk_tblPCMainCategoryID As Integer) As Boolean

      Dim bLoadingOK As Boolean = False

      If Not LoadListFromDatabase("", DateTime.MinValue, fk_tblPCMainCategoryID) Then
        Exit Function
      End If

      If Not CreateCollectionList() Then
        Exit Function
      End If

      bLoadingOK = True

      Return bLoadingOK

    End Function

    Private Function CreateCollectionList() As Boolean

      Dim bCreateCollectionList As Boolean = False

      Dim tblRow As dsPropertyCatalog.PCToolCategoryRow
      Dim PropertyCatatalog As clsStep2MainBase

      _WebListCollection.Clear()

      Try

        For Each tblRow In _tblPCToolCategory
          PropertyCatatalog = New clsStep2MainBase
          ' Rows whose Load fails are skipped silently, so this collection can hold fewer entries
          ' than the table.
          If PropertyCatatalog.Load(tblRow.tblPCToolCategoryID) Then
            _WebListCollection.Add(tblRow.Name, PropertyCatatalog)
          End If
        Next

      Catch ex As Exception

        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep3Main", "CreateCollectionList", ex))
        Return bCreateCollectionList
      End Try

      bCreateCollectionList = True

      Return bCreateCollectionList
    End Function

#End Region

#Region "Weitere öffentliche und private Methoden"

    'Wird das DataChanged-Event ausgelöst werden alle objektabhängigen Properties neu geladen

    Private Sub HandleDataChanged() Handles MyBase.DataChanged

      'Daten neu laden
      'Wenn Katalog gemerged wird ALLE Daten wieder laden
      LoadListFromDatabase(_strSprache, DateTime.MinValue, -1)
    End Sub


    ''' <summary>
    ''' Löscht meine eigenen Properties und ruft anschließend meine Basisklasse auf
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Clear()
      ' Own data is cleared before the base class data.
      ClearMe()
      _WebListCollection.Clear()
      MyBase.Clear()
    End Sub

    ''' <summary>
    ''' Löscht meine eigenen Properties
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearMe()
      _WebCollection.Clear()
      _tblPCToolCategory.Rows.Clear()
    End Sub

#End Region

#Region "Get all IDs from all Tools in table"

    ''' <summary>
    ''' holt alle IDs aller Tools
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAllIDs() As Boolean

      Dim bGetAllOK As Boolean = False

      Dim sql As String = "SELECT tblPCToolCategoryID
                                    FROM tblPCToolCategory"

      ' Cleared first so repeated calls do not add duplicate IDs. The query has no SchemaType
      ' filter, so it returns IDs from every schema.
      tblIDs.Rows.Clear()

      Try
        '*********************************************************************************************************************
        Using myConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
          myConnection.Open()

          If myConnection.State <> ConnectionState.Open Then
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "GetAllIDs", "Keine Verbindung zur SQL Datenbank möglich."))
            Return bGetAllOK
          End If

          Using sqlCommand As New SqlCommand(sql, myConnection)
            Using sqlAdp As New SqlDataAdapter(sqlCommand)
              sqlAdp.Fill(tblIDs)
            End Using
          End Using

          myConnection.Close()
        End Using

        '****************************************************************************************************************************
      Catch ex As Exception

        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "GetAllIDs", ex, "Laden fehlgeschlagen."))
        Return bGetAllOK
      End Try

      bGetAllOK = True

      Return bGetAllOK

    End Function


#End Region

#Region "Change all Files and compress"

    ''' <summary>
    ''' converts and compresses all files in the table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CompressAllFiles() As Boolean
      ' Assigned for each row that has a picture, and closed after Save.
      Dim streamImage As MemoryStream

      Try
        If Not GetAllIDs() Then
          Return False
        End If

        For Each rowID As DataRow In tblIDs.Rows
          GC.Collect() 'otherwise Memory is not free

          ' Load replaces this instance's base data, including abPicture, with the record for this
          ' ID. Rows that fail to load are skipped.
          If Not Load(CInt(rowID("tblPCToolCategoryID"))) Then
            Continue For
          Else
            ' Rows with no picture or an empty picture are left unchanged and are not saved.
            If IsNothing(abPicture) OrElse abPicture.Length < 1 Then Continue For
            ' One picture that ImageConverter cannot decode throws to the outer Catch, which ends
            ' the loop. Every later row stays unconverted.
            Using img As Bitmap = CType(New ImageConverter().ConvertFrom(abPicture), Bitmap)
              streamImage = New MemoryStream
              img.Save(streamImage, ImageFormat.Png)
            End Using

            ' The bitmap is already disposed here. ToArray reads from the MemoryStream, which
            ' still holds the PNG bytes.
            abPicture = streamImage.ToArray

            'Daten speichern, Änderungen löcschen ist hier irrelevant, nach it ihm die Abfrage zu nachlaufend
            Save(False)

            streamImage.Close()
            streamImage.Dispose()
          End If
        Next

      Catch ex As Exception
        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2Main", "CompressAllFiles", ex, ":/"))
        Return False
      End Try
      ' Reached only when no exception was caught. A failure in GetAllIDs or an exception in the
      ' loop returns False.
      Return True
    End Function

#End Region



  End Class
End Namespace
