' Loads a manufacturer together with its types (clsVendor), and a manufacturer type together with
' its specifications (clsVendorTyp), from the catalog SQL database into typed DataTables. Each
' Load first lets the base class handle the header record, then runs its own query. The query text
' depends on Filter: none returns every linked row, while isp and ispextended keep only rows
' reachable through a suggestion definition of Typ 0 or Typ 1. clsVendor also keeps a full
' manufacturer list, which it reloads whenever the base raises Reload after an insert, update or
' delete. Every query opens its own connection and closes it before returning.
Imports System.Data.SqlClient

''' <summary>
''' Holds one manufacturer, read through clsVendorBase, plus its type rows in VendorTypList;
''' CheckCleanUp uses those rows to decide whether the manufacturer may be deleted.
''' </summary>
Public Class clsVendor
    Inherits clsVendorBase
    ''' <summary>
    ''' Verfügbare Modelle
    ''' </summary>
    Private _dtVendorTypList As New dsHerstellerTyp.HerstellerTypDataTable

    ''' <summary>
    ''' Verfügbare Hersteller (Kopie aus FaVendorList) dient z.B. zur Anzeige im Editor
    ''' </summary>
    Private _VendorList As New clsVendorList

    ''' <summary>
    ''' Chooses which type query LoadFromDatabase runs; it is not passed on to _VendorList, which
    ''' loads with its own filter.
    ''' </summary>
    Private _Filter As LoadFillter = LoadFillter.none


#Region "Constructor"
    ''' <summary>
    ''' Lädt alle Hersteller aus der Datenbank
    ''' </summary>
    Public Sub New()
        ' The list is filled here with the list's default filter and afterwards only in
        ' ReloadHandler.
        _VendorList.Load()
    End Sub
#End Region

#Region "Fields"
    ''' <summary>
    ''' Write-only; it takes effect at the next Load, and the rows already in VendorTypList are not
    ''' requeried.
    ''' </summary>
    Public WriteOnly Property Filter As LoadFillter
        Set(value As LoadFillter)
            _Filter = value
        End Set
    End Property

    ''' <summary>
    ''' Read only Array aller verfügbaren Hersteller zur anzeige im Editor
    ''' wird beim Laden eines neuen Anzeigeallet gefüllt
    ''' </summary>
    Public ReadOnly Property VendorList As clsVendorList
        Get
            ' Returns the same instance every time, so callers see the refreshes done by
            ' ReloadHandler without reading the property again.
            Return _VendorList
        End Get
    End Property

    ''' <summary>
    ''' The same table object is kept across loads; each LoadFromDatabase clears and refills it in
    ''' place.
    ''' </summary>
    Public ReadOnly Property VendorTypList As dsHerstellerTyp.HerstellerTypDataTable
        Get
            Return _dtVendorTypList
        End Get
    End Property


#End Region

#Region "Methods"


    ''' <summary>
    ''' Reloads the manufacturer held in _itblHerstellerID, which only a successful base load sets.
    ''' </summary>
    Public Overrides Function Load() As Boolean

        ' -1 means no manufacturer is loaded; Return Nothing in a Boolean function yields False.
        If _itblHerstellerID = -1 Then
            Return Nothing
        Else
            ' Returns False when MyBase.Load fails; otherwise the type-list query decides.
            If Not MyBase.Load(_itblHerstellerID) Then Return False
            Return LoadFromDatabase(_itblHerstellerID)
        End If

    End Function

    ''' <summary>
    ''' Loads by explicit ID; if the base finds no row, False is returned and the type table keeps
    ''' its previous contents.
    ''' </summary>
    Public Overrides Function Load(tblHerstellerID As Int32) As Boolean
        If Not MyBase.Load(tblHerstellerID) Then Return False
        Return LoadFromDatabase(tblHerstellerID)
    End Function


    ''' <summary>
    ''' Lädt die Typen des Herstellers aus der DB
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        ' With Filter none, returns one row per tblHerstellerTyp link of the manufacturer, with
        ' manufacturer name, type name and both IDs; Fill matches these aliases to the typed
        ' table's columns by name.
        Dim strSQL As String = "SELECT H.Hersteller as HerstellerName,T.Typ as TypName, T.tblTypID,HT.tblHerstellerTypID" & _
        " from tblHersteller as H inner join " & _
        "tblHerstellerTyp as HT on HT.Hersteller=H.tblHerstellerID inner join " & _
        "tblTyp as T on HT.Typ=T.tblTypID " & _
        " where HT.Hersteller=@tblHerstellerID"

        ' Preset so that the early exit after a failed connection returns False.
        LoadFromDatabase = False

        Select Case _Filter
            ' Joins down to suggestion definitions of Typ 0; Distinct collapses the repeated rows
            ' that arise when one type has several specifications or allocations.
            Case LoadFillter.isp
                strSQL = "SELECT Distinct H.Hersteller as HerstellerName,T.Typ as TypName, T.tblTypID,HT.tblHerstellerTypID from tblHersteller as H inner join " & _
                "tblHerstellerTyp as HT on HT.Hersteller=H.tblHerstellerID inner join " & _
                "tblTyp as T on HT.Typ=T.tblTypID inner join " & _
                "tblSpezifikationTypHersteller as STH on HT.tblHerstellerTypID=STH.HerstellerTyp inner join " & _
                "tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID inner join " & _
                "tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
                " where HT.Hersteller=@tblHerstellerID and SD.Typ=0"
            ' Same joins as isp, but keeps only definitions of Typ 1.
            Case LoadFillter.ispextended
                strSQL = "SELECT Distinct H.Hersteller as HerstellerName,T.Typ as TypName, T.tblTypID,HT.tblHerstellerTypID from tblHersteller as H inner join " & _
               "tblHerstellerTyp as HT on HT.Hersteller=H.tblHerstellerID inner join " & _
               "tblTyp as T on HT.Typ=T.tblTypID inner join " & _
               "tblSpezifikationTypHersteller as STH on HT.tblHerstellerTypID=STH.HerstellerTyp inner join " & _
               "tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID inner join " & _
               "tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
               " where HT.Hersteller=@tblHerstellerID and SD.Typ=1"
        End Select

        ' The connection string comes from the application settings; the Application Name suffix
        ' labels the session on the server.
        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendor'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As SqlCommand = New SqlCommand(strSQL, cn)
                With cmd
                    ' IDLoad is typed Object but is sent as an Int parameter; both Load overloads
                    ' pass an integer ID.
                    .Parameters.Add("tblHerstellerID", SqlDbType.Int)
                    .Parameters.Item("tblHerstellerID").Value = IDLoad

                End With
                Using dataAdapt = New SqlDataAdapter(cmd)
                    ' Clearing first keeps only the current manufacturer's types; Fill alone would
                    ' add to the rows of an earlier load.
                    _dtVendorTypList.Clear()
                    dataAdapt.Fill(_dtVendorTypList)
                End Using
            End Using

            cn.Close()
        End Using

        ' Reached only when the query ran without an exception.
        LoadFromDatabase = True
    End Function

    ''' <summary>
    ''' Returns True only when the manufacturer had no types and Delete was called; otherwise it
    ''' returns False.
    ''' </summary>
    Public Function CheckCleanUp() As Boolean
        CheckCleanUp = False
        ' Diese Methode pürft ob der Hersteller noch verfügbare Modelle hat
        ' Dazu wird in Load all Modelle des Herstellers aus der Tabelle Hersteller geladen
        ' Wären danach leer, wird per Delete-Methode gelöscht

        If _itblHerstellerID = -1 Then
            ' No manufacturer is loaded: Nothing converts to False and nothing is deleted.
            Return Nothing
        End If

        ' The check always loads every type of the manufacturer, whatever Filter is set.
        ' The current Filter is kept for later loads.
        Dim savedFilter As LoadFillter = _Filter
        _Filter = LoadFillter.none
        Try
            ' The Load result is not checked; if the base load fails, the table keeps its previous
            ' rows, and those decide the count below.
            Call Load()
        Finally
            _Filter = savedFilter
        End Try
        ' Example: a manufacturer with two tblHerstellerTyp links yields 2 rows and is kept; with
        ' no links, the count is 0 and it is deleted.
        If _dtVendorTypList.Rows.Count = 0 Then
            ' Delete raises Reload, so _VendorList is refreshed, and then resets the ID to -1.
            Call Delete()
            CheckCleanUp = True
        End If


    End Function

    ''' <summary>
    ''' Runs for each Reload the base raises after AddNew, Delete or Save, keeping VendorList in
    ''' step with tblHersteller.
    ''' </summary>
    Private Sub ReloadHandler() Handles Me.Reload
        _VendorList.Load()
    End Sub
    ''' <summary>
    ''' Empties the manufacturer list, then lets the base reset name and ID to -1.
    ''' </summary>
    Public Overrides Sub Clear()
        Call ClearMe()
        MyBase.Clear()
    End Sub
    Private Sub ClearMe()
        Call _VendorList.Clear()
    End Sub

#End Region
End Class

''' <summary>
''' Holds one manufacturer type and the specifications attached to it; with a Language, names come
''' from that column of tblSpezifikationTranslation, and without one, the specification's own name
''' is used.
''' </summary>
Public Class clsVendorTyp
    Inherits clsVendorTypBase


    ''' <summary>
    ''' Liste aller Spezifikationen eines Herstellertyps
    ''' </summary>
    Private _dtSpezificationList As New dsSpezifikationTypHersteller.HerstellerTypSpezifikationDataTable
    ''' <summary>
    ''' Same meaning as in clsVendor: none, or only specifications reachable through suggestion
    ''' definitions of Typ 0 or Typ 1.
    ''' </summary>
    Private _Filter As LoadFillter = LoadFillter.none

#Region "Fields"

    ''' <summary>
    ''' Filter für das Laden der Spezifikationen
    ''' </summary>
    Public WriteOnly Property Filter As LoadFillter
        Set(value As LoadFillter)
            _Filter = value
        End Set
    End Property


    ''' <summary>
    '''     Array of Spezifikationen
    ''' </summary>
    Public ReadOnly Property SpecificationList As dsSpezifikationTypHersteller.HerstellerTypSpezifikationDataTable
        Get
            Return _dtSpezificationList
        End Get
    End Property

#End Region

#Region "Constructor"
    Public Sub New()

    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' -1 means no type is set; Nothing converts to False.
    ''' </summary>
    Public Overrides Function Load() As Boolean

        If _itblHerstellerTypID = -1 Then
            Return Nothing
        Else
            ' The base load returns True for any ID, so its result is not checked and the
            ' specification query always runs.
            MyBase.Load(_itblHerstellerTypID)
            Return LoadFromDatabase(_itblHerstellerTypID)
        End If

    End Function

    Public Overrides Function Load(tblHerstellerTypID As Int32) As Boolean
        MyBase.Load(tblHerstellerTypID)
        Return LoadFromDatabase(tblHerstellerTypID)
    End Function

    ''' <summary>
    ''' Language selects the translation column; for example "en" reads st.[en].
    ''' </summary>
    Public Overloads Function Load(tblHerstellerTypID As Int32, Language As String) As Boolean
        MyBase.Load(tblHerstellerTypID)
        Return LoadFromDatabase(tblHerstellerTypID, Language)
    End Function

    ''' <summary>
    ''' Language is wrapped in brackets with any ] doubled, so it can only name a column: "en" gives
    ''' st.[en] and "a]b" gives st.[a]]b]. KeyName always comes from st.en. DCount and SCount count
    ''' distinct category Typ values after filtering to Typ 1 or Typ 0, so each is 1 when the
    ''' specification has at least one such category and 0 otherwise.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Int32, Language As String) As Boolean
        'Spezifikationen laden

        Dim strSQL As String = "SELECT S.tblSpezifikationID, st.[" & Replace(Language, "]", "]]") & "] as SpezifikationName,st.en as KeyName,S.PictureCAD," & _
        "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID," & _
        "(SELECT count(distinct ks.Typ) from tblSpezifikationTypHersteller as STHS inner join tblSpezifikationSetKategorie as ssks on ssks.SpezifikationSet=sths.tblSpezifikationTypHerstellerID inner join tblKategorie as ks on ssks.kategorie=ks.tblKategorieID where STHS.tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID and STHS.HerstellerTyp=@tblHerstellerTypID and ks.Typ=1) as DCount," & _
         "(SELECT count(distinct ks.Typ) from tblSpezifikationTypHersteller as STHS inner join tblSpezifikationSetKategorie as ssks on ssks.SpezifikationSet=sths.tblSpezifikationTypHerstellerID inner join tblKategorie as ks on ssks.kategorie=ks.tblKategorieID where STHS.tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID and STHS.HerstellerTyp=@tblHerstellerTypID and ks.Typ=0) as SCount " & _
        "from tblSpezifikation as S inner join " & _
        "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation inner join tblSpezifikationTranslation as st on st.tblSpezifikationTranslationID=S.fk_tblSpezifikationTranslationID" & _
        " where STH.HerstellerTyp=@tblHerstellerTypID"

        ' Preset so that the early exit after a failed connection returns False.
        LoadFromDatabase = False

        Select Case _Filter
            Case LoadFillter.isp
                ' The filtered variants add Distinct, because one specification link can have
                ' several suggestion allocations, and they select no DCount or SCount columns.
                strSQL = "SELECT Distinct S.tblSpezifikationID, st.[" & Replace(Language, "]", "]]") & "] as SpezifikationName,st.en as KeyName,S.PictureCAD," & _
        "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID " & _
        "from tblSpezifikation as S inner join " & _
        "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation  " & _
        "inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID " & _
                    "inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
        "inner join tblSpezifikationTranslation as st on st.tblSpezifikationTranslationID=S.fk_tblSpezifikationTranslationID" & _
        " where STH.HerstellerTyp=@tblHerstellerTypID and SD.Typ=0"

            Case LoadFillter.ispextended
                ' Same joins as isp, but keeps only definitions of Typ 1.
                strSQL = "SELECT Distinct S.tblSpezifikationID, st.[" & Replace(Language, "]", "]]") & "] as SpezifikationName,st.en as KeyName,S.PictureCAD," & _
      "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID " & _
      "from tblSpezifikation as S inner join " & _
      "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation  " & _
      "inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID " & _
                   "inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
      "inner join tblSpezifikationTranslation as st on st.tblSpezifikationTranslationID=S.fk_tblSpezifikationTranslationID" & _
      " where STH.HerstellerTyp=@tblHerstellerTypID and SD.Typ=1"

        End Select


        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorTyp'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If


            Using cmd As SqlCommand = New SqlCommand(strSQL, cn)
                With cmd
                    .Parameters.Add("tblHerstellerTypID", SqlDbType.Int)
                    .Parameters.Item("tblHerstellerTypID").Value = IDLoad

                End With
                Using dataadapt = New SqlDataAdapter(cmd)
                    ' Clearing first keeps only this type's specifications; Fill alone would add
                    ' to the earlier rows.
                    _dtSpezificationList.Clear()
                    dataadapt.Fill(_dtSpezificationList)
                End Using
            End Using

            cn.Close()
        End Using

        LoadFromDatabase = True
    End Function

    ''' <summary>
    ''' Untranslated variant: S.Spezifikation fills both SpezifikationName and KeyName, and DCount
    ''' and SCount are computed as in the language variant.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Int32) As Boolean
        'Spezifikationen laden

        Dim strSQL As String = "SELECT S.tblSpezifikationID, S.Spezifikation as SpezifikationName,S.Spezifikation as KeyName,S.PictureCAD," & _
        "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID," & _
         "(SELECT count(distinct ks.Typ) from tblSpezifikationTypHersteller as STHS inner join tblSpezifikationSetKategorie as ssks on ssks.SpezifikationSet=sths.tblSpezifikationTypHerstellerID inner join tblKategorie as ks on ssks.kategorie=ks.tblKategorieID where STHS.tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID and STHS.HerstellerTyp=@tblHerstellerTypID and ks.Typ=1) as DCount," & _
         "(SELECT count(distinct ks.Typ) from tblSpezifikationTypHersteller as STHS inner join tblSpezifikationSetKategorie as ssks on ssks.SpezifikationSet=sths.tblSpezifikationTypHerstellerID inner join tblKategorie as ks on ssks.kategorie=ks.tblKategorieID where STHS.tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID and STHS.HerstellerTyp=@tblHerstellerTypID and ks.Typ=0) as SCount " & _
        " from tblSpezifikation as S inner join " & _
         "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation" & _
         " where STH.HerstellerTyp=@tblHerstellerTypID"

        LoadFromDatabase = False

        Select Case _Filter
            Case LoadFillter.isp
                ' Same suggestion-definition join as the language variant, without the translation
                ' table.
                strSQL = "SELECT Distinct S.tblSpezifikationID, S.Spezifikation as SpezifikationName,S.Spezifikation as KeyName,S.PictureCAD," & _
         "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID" & _
         " from tblSpezifikation as S inner join " & _
         "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation  " & _
         "inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID " & _
        "inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
         " where STH.HerstellerTyp=@tblHerstellerTypID and SD.Typ=0"

            Case LoadFillter.ispextended
                strSQL = "SELECT Distinct S.tblSpezifikationID, S.Spezifikation as SpezifikationName,S.Spezifikation as KeyName,S.PictureCAD," & _
       "STH.tblSpezifikationTypHerstellerID,STH.Spezifikation,S.FK_tblSpezifikationTranslationID" & _
       " from tblSpezifikation as S inner join " & _
       "tblSpezifikationTypHersteller as STH on S.tblSpezifikationID=STH.Spezifikation  " & _
       "inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID " & _
      "inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID " & _
       " where STH.HerstellerTyp=@tblHerstellerTypID and SD.Typ=1"

        End Select

        Using cn = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorTyp'")
            cn.Open()
            If Not cn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If


            Using cmd As SqlCommand = New SqlCommand(strSQL, cn)
                With cmd
                    .Parameters.Add("tblHerstellerTypID", SqlDbType.Int)
                    .Parameters.Item("tblHerstellerTypID").Value = IDLoad

                End With
                Using dataadapt = New SqlDataAdapter(cmd)
                    ' Clearing first keeps only this type's specifications.
                    _dtSpezificationList.Clear()
                    dataadapt.Fill(_dtSpezificationList)
                End Using
            End Using

            cn.Close()
        End Using

        LoadFromDatabase = True
    End Function



    ''' <summary>
    ''' Runs the base reset first, then empties the specification table.
    ''' </summary>
    Public Overrides Sub Clear()

        MyBase.Clear()
        Call ClearMe()
    End Sub
    Private Sub ClearMe()
        _dtSpezificationList.Clear()
    End Sub


#End Region
End Class
