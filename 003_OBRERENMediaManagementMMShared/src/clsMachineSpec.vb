' Extends clsMachineSpecBase with the data attached to one tblSpezifikationTypHersteller entry:
' its category rows, a keyed collection of clsToolCat objects built from them, the documents
' allocated to those categories, a clsGroupList and a clsMachineSTSTAllocationBlackListBase. Load
' first runs the base load and, only if that succeeds, calls LoadSpecsFromDatabase to refill all
' of these for the same ID. RemoveTool, CheckAddTool and RemoveFromGroup change allocations
' through the helper objects, then reload or call CheckCleanUp, which offers to delete the whole
' entry once no category is left. The shared Add creates new entries. Each database step opens its
' own connection and reports a failed connection by message box.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports OBREREN.MediaManagement.MMShared.tool

Public Class clsMachineSpec
    Inherits clsMachineSpecBase

    ''' <summary>
    ''' Keyed by tblKategorieID, with each value built from a tblSpezifikationSetKategorieID.
    ''' LoadCollection rebuilds it from _dtCat, so it mirrors that table after every load.
    ''' </summary>
    Private _colCat As New SortedList(Of Integer, clsToolCat) 'Katalogkategorien

    ''' <summary>
    ''' Raw result of the category query; LoadCollection reads its tblKategorieID and
    ''' tblSpezifikationSetKategorieID columns.
    ''' </summary>
    Private _dtCat As New DataTable("CategoryList")

    Private WithEvents _Groups As New clsGroupList
    ''' <summary>
    ''' Declared WithEvents so that its Reload event reaches ReloadSTSBlacklist further down.
    ''' </summary>
    Private WithEvents _STSBlacklist As New clsMachineSTSTAllocationBlackListBase
    ''' <summary>
    ''' One row per document and category allocation of this entry, sorted by Kategorie;
    ''' CheckBlacklisting walks these rows.
    ''' </summary>
    Private _ToolList As New tool.dsTool.DocumentKategorieListDataTable
    Public ReadOnly Property ToolList() As tool.dsTool.DocumentKategorieListDataTable
        Get
            Return _ToolList
        End Get
    End Property

    Public ReadOnly Property STSBlacklist() As clsMachineSTSTAllocationBlackListBase
        Get
            Return _STSBlacklist
        End Get
    End Property

    Public ReadOnly Property Groups() As clsGroupList
        Get
            Return _Groups
        End Get
    End Property

    Public ReadOnly Property CategoryTable() As DataTable
        Get
            Return _dtCat
        End Get
    End Property

    ''' <summary>
    ''' Callers get the live collection, so any change they make is what RemoveTool, CheckAddTool
    ''' and CheckCleanUp work on.
    ''' </summary>
    Public ReadOnly Property Categories() As SortedList(Of Integer, clsToolCat)
        Get
            Return _colCat
        End Get
    End Property

    '<summary>
    '   Constructor der Class clsMachineSpec
    '      en: defines the LanguageCode as the current LangID at clsLanguage
    '      de: trägt den LanguageCode als die aktulle vom ClsLanguage genutze LangID ein
    '</summary>
    '<param name="LanguageCode">
    '   en: a String to define the LanguageCode at Synonyms -> Objects: objSynDesc and objSynDescShort
    '   de: ein string der beim Aufruf das Argument LanguageCode definiert.
    '</param>
    Public Sub New(ByVal LanguageCode As String)
        ' Only passes the language code to the base; nothing is loaded until Load is called.
        MyBase.New(LanguageCode)
    End Sub

    Public Sub New(ByVal SpezifikationTypHerstellerIDLoad As Integer, ByVal LanguageCode As String)
        MyBase.New(SpezifikationTypHerstellerIDLoad, LanguageCode)

        ' Runs right after the base constructor and does not depend on any base result, so the
        ' category, document, group and blacklist data are always queried for this ID.
        LoadSpecsFromDatabase(SpezifikationTypHerstellerIDLoad)
    End Sub

    Public Overrides Function Load() As Boolean
        Dim bolLoadOK As Boolean = False

        ' The inherited ID must be set (not -1), and this class's data loads only after the base
        ' load returns True. Otherwise False comes back and the collections keep their previous
        ' content.
        If _iSpezifikationTypHerstellerID <> -1 Then
            If MyBase.Load = True Then
                bolLoadOK = LoadSpecsFromDatabase(_iSpezifikationTypHerstellerID)
            End If
        End If

        Return bolLoadOK
    End Function

    Public Overrides Function Load(ByVal SpezifikationTypHerstellerIDLoad As Integer) As Boolean
        Dim bolLoadOK As Boolean = False

        ' The ID is not compared with -1 here; the spec data loads only when the base load returns
        ' True.
        If MyBase.Load(SpezifikationTypHerstellerIDLoad) Then
            bolLoadOK = LoadSpecsFromDatabase(SpezifikationTypHerstellerIDLoad)
        End If

        Return bolLoadOK
    End Function


    ''' <summary>
    ''' Refills, in order, _dtCat and _colCat, then _ToolList, then the groups and the blacklist,
    ''' all for LoadID. The two queries share one connection, and the group and blacklist loads are
    ''' called before it closes.
    ''' </summary>
    Private Function LoadSpecsFromDatabase(ByVal LoadID As Integer) As Boolean
        Dim oClsMachine As New clsMachineBase
        Dim bolLoadOK As Boolean = False

        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection())

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False   'should be false
            End If

            'staement to load from Database
            Dim strQuery As String = "SELECT SSK.tblSpezifikationSetKategorieID, K.tblKategorieID, " & _
                                "K.Kategorie, KT.Name FROM tblSpezifikationSetKategorie AS SSK INNER JOIN " & _
                                "tblKategorie AS K ON SSK.Kategorie = K.tblKategorieID INNER JOIN " & _
                                "tblKategorieTyp AS KT ON K.Typ = KT.tblKategorieTypID where SSK.SpezifikationSet=@STHID"

            Using oSqlCommand As New SqlCommand(strQuery, oConn)
                With oSqlCommand
                    .Parameters.Add("STHID", SqlDbType.Int)
                    .Parameters("STHID").Value = LoadID
                End With


                Using oDataAdapter As New SqlDataAdapter(oSqlCommand)
                    ' Cleared before Fill so that a reload replaces rows instead of appending
                    ' them.
                    _dtCat.Clear()

                    oDataAdapter.Fill(_dtCat)
                    bolLoadOK = True

                    ' Must follow Fill, because _colCat is rebuilt from the rows just loaded.
                    LoadCollection()
                End Using
            End Using

            ' A document appears once for each category of this entry it is allocated to. Each row
            ' also carries the category name and the category's Typ, renamed KategorieTyp.
            Using oSqlCommand As New SqlCommand("Select d.*,k.Kategorie,k.Typ" & _
                                            " as KategorieTyp,k.tblKategorieID from tblDocument as d" & _
                                            " inner join tblKategorieSetDocument as ksd on" & _
                                            " d.tblDocumentID=ksd.Document inner join" & _
                                            " tblSpezifikationSetKategorie as ssk on" & _
                                            " ksd.KategorieSet=ssk.tblSpezifikationSetKategorieID" & _
                                            " inner join tblKategorie as k on" & _
                                            " ssk.Kategorie=k.tblKategorieID where" & _
                                            " ssk.SpezifikationSet=@tblSpezifikationTypHerstellerID" & _
                                            " order by k.Kategorie", oConn)
                With oSqlCommand
                    .Parameters.Add("tblSpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("tblSpezifikationTypHerstellerID").Value = LoadID
                End With

                Using oDataAdapter As New SqlDataAdapter(oSqlCommand)
                    _ToolList.Clear()
                    oDataAdapter.Fill(_ToolList)
                    ' An empty result still counts as success; the flag only records that both
                    ' fills completed.
                    bolLoadOK = True
                End Using
            End Using

            ' The results of these two loads are not checked and do not affect the return value.
            _Groups.Load(LoadID)
            _STSBlacklist.Load(LoadID)

            oConn.Close()
        End Using

        Return bolLoadOK
    End Function

    ''' <summary>
    ''' Removes the document only from the category with this KategorieID. An unknown KategorieID
    ''' skips the removal, but the document is still blacklisted when requested, and CheckCleanUp
    ''' still runs.
    ''' </summary>
    Public Function RemoveTool(ByVal KategorieID As Integer, ByVal DocumentID As Integer, ByVal AddToBlackList As Boolean) As Boolean
        Dim bolOK As Boolean = False

        If _colCat.ContainsKey(KategorieID) Then
            With _colCat.Item(KategorieID)
                .RemoveDoc(DocumentID)
            End With
        End If

        If AddToBlackList Then
            _STSBlacklist.AddNew(DocumentID)
        End If

        ' CheckCleanUp acts only when _colCat holds no entries.
        CheckCleanUp()
        bolOK = True

        ' Returns True whenever the method completes.
        Return bolOK
    End Function

    ''' <summary>
    ''' Every category is asked to remove the document, so it is dropped wherever it is allocated in
    ''' this entry.
    ''' </summary>
    Public Function RemoveTool(ByVal DocumentID As Integer, ByVal AddToBlackList As Boolean) As Boolean
        Dim bolOK As Boolean = False

        For Each singleCat As clsToolCat In _colCat.Values
            singleCat.RemoveDoc(DocumentID)
        Next

        If AddToBlackList Then
            _STSBlacklist.AddNew(DocumentID)
        End If

        CheckCleanUp()
        bolOK = True

        Return bolOK
    End Function


    ''' <summary>
    ''' _Suggestions is inherited. Only the suggestion with this ID loses this entry, and then the
    ''' whole suggestion list is reloaded. An unknown ID just causes the reload.
    ''' </summary>
    Public Function RemoveSuggestion(ByVal tblSuggestionDefinitionID As Integer) As Boolean
        Dim bolOK As Boolean = False

        If _Suggestions.Suggestions.ContainsKey(tblSuggestionDefinitionID) Then
            With _Suggestions.Suggestions(tblSuggestionDefinitionID)
                .RemoveMachine(_iSpezifikationTypHerstellerID)
            End With
        End If

        _Suggestions.Load()
        bolOK = True

        Return bolOK
    End Function

    ''' <summary>
    ''' Returns True whenever a loaded entry has no categories left, whether or not the user agrees
    ''' to delete it. Button2 (No) is the default, so pressing Enter keeps the entry. While the ID
    ''' is -1, no prompt appears and False is returned.
    ''' </summary>
    Public Function CheckCleanUp() As Boolean
        Dim bolOK As Boolean = False

        If _iSpezifikationTypHerstellerID <> -1 Then
            If _colCat.Count = 0 Then
                If MessageBox.Show("Die Maschinenspezifilation enhält keine Kategorien mehr, soll die Maschinenspezifikation gelöscht werden?", _
                                      "Frage...", _
                                      MessageBoxButtons.YesNo, _
                                      MessageBoxIcon.Question, _
                                      MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                    delete()
                End If
                bolOK = True
            End If
        End If

        Return bolOK
    End Function

    ''' <summary>
    ''' Allocates a document to a category only if it is not already allocated there and is not on
    ''' the blacklist. Returns False for an unloaded instance, an existing allocation or a
    ''' blacklisted document.
    ''' </summary>
    Public Function CheckAddTool(ByVal tblDocumentID As Integer, _
                             ByVal KategorieID As Integer) As Boolean
        Dim bolOK As Boolean = False

        If _iSpezifikationTypHerstellerID <> -1 Then

            If Not CheckToolIsAllocatedInCategory(tblDocumentID, KategorieID) Then
                If Not _STSBlacklist.Exists(tblDocumentID) Then
                    If Not _colCat.ContainsKey(KategorieID) Then
                        ' When this entry lacks the category, clsToolCat.Add creates it in the
                        ' database, and the full reload then puts the new key into _colCat before
                        ' AddDoc is called.
                        clsToolCat.Add(_iSpezifikationTypHerstellerID, KategorieID)
                        LoadSpecsFromDatabase(_iSpezifikationTypHerstellerID)
                    End If

                    ' This lookup needs the key to be present; for a new category, the reload
                    ' above adds it.
                    With _colCat.Item(KategorieID)
                        .AddDoc(tblDocumentID)
                    End With
                    bolOK = True
                End If
            End If


        End If

        Return bolOK
    End Function

    '***PRIVATE FUNKTONEN***

    Private Shared Function CheckHerstellerTyp(ByVal tblHerstellerID As Integer, ByVal tblTyp As Integer) As Integer
        ' Returns the tblHerstellerTypID for the Hersteller/Typ pair, or -1. ExecuteScalar yields
        ' Nothing when no row matches, and CInt turns that into 0, so the > 0 test maps "no row"
        ' to -1.
        Dim iCheckHerstellerTyp As Integer = -1
        Dim iCheckHerstellerTypID As Integer

        'Fangen wir an zu überprüfen ob es die tblHerstellerTyp gibt
        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupBase'")

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling?!
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' A failed connection returns -1, the same value as "no such pair", so the caller
                ' cannot tell the two apart.
                Return iCheckHerstellerTyp   'should be false
            End If


            'Dann los mit einem SQL Statement um die ID auszulesen
            Using oSqlCommand As New SqlCommand("Select tblHerstellerTypID from tblHerstellerTyp where Hersteller=@Hersteller and Typ=@Typ", oConn)

                With oSqlCommand
                    .Parameters.Add("Hersteller", SqlDbType.Int).Value = tblHerstellerID
                    .Parameters.Add("Typ", SqlDbType.Int).Value = tblTyp
                End With

                'Scalar mäßig auslesen
                iCheckHerstellerTypID = CInt(oSqlCommand.ExecuteScalar())

                'falls ja wir die ID übergegenn.
                If iCheckHerstellerTypID > 0 Then

                    iCheckHerstellerTyp = iCheckHerstellerTypID
                End If
            End Using

            oConn.Close()
        End Using
        Return iCheckHerstellerTyp
    End Function

    '<summary>
    '   clsMachine.Add()!
    '   Prüfen ob die Hersteller:Maschinen Kombination bereits in der Datenbank ist.
    '   -> Ja -> vorhandene ID wird verwendet
    '   -> Nein
    '       -> wird die Hersteller:Maschinen Kombination (tblHerstellerTyp) geschrieben
    '   -> wird anhand der ID (Hersteller:Maschinen Kombination) die Spezifikationssets zugewiesen
    '       
    '   Hinzufügen der Hersteller:Maschinen Kombination sowie die Zuordnung der Spezifikationsets in der 
    '   Datenbank.
    '</summary>
    Public Shared Function Add(ByVal tblHerstellerID As Integer, ByVal tblTyp As Integer, _
                        ByVal tblSpezifikation As Integer) As Integer
        'Prüfen ob der Typ schon existiert falls ja wird die HerstellerTypID zurückgegeben
        'falls nein -1 damit später gecheckt wird ob der Eintrag neu erstellt werden kann
        Dim iCheckHerstellerTyp As Integer = CheckHerstellerTyp(tblHerstellerID, tblTyp)

        'Wenn der Typ vollständig neu in die Datenbank kommt muss die ID auch ermittelt werden
        'ich habe zur klarheit eine neue variable erstellt
        Dim iID As Integer = -1

        ' Two inserts follow on one connection. The tblHerstellerTyp row is inserted only when
        ' CheckHerstellerTyp returned -1; the tblSpezifikationTypHersteller row is always
        ' inserted. Example: if the pair already exists as ID 12, the first insert is skipped and
        ' 12 becomes the HerstellerTyp of the new row.
        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroupBase'")

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling?!
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returns -1 before any insert, and no WhatsNew entry is written.
                Return iID   'should be false
            End If

            'Wenn iCheckHerstellerTyp der Wert -1 hat wird die Hersteller - Typ neu eingepflegt, ansonsten wurde sie bereits vorher geprüft
            If iCheckHerstellerTyp = -1 Then

                ' SCOPE_IDENTITY returns the new key as a decimal, which CInt converts into the
                ' Integer ID used by the second insert.
                Using oSqlCommand As New SqlCommand("insert into tblHerstellerTyp (Hersteller,Typ) Values (@Hersteller,@Typ);Select Scope_Identity()", oConn)
                    With oSqlCommand
                        .Parameters.Add("Hersteller", SqlDbType.Int)
                        .Parameters("Hersteller").Value = tblHerstellerID
                        .Parameters.Add("Typ", SqlDbType.Int)
                        .Parameters("Typ").Value = tblTyp
                    End With

                    iCheckHerstellerTyp = CInt(oSqlCommand.ExecuteScalar())

                End Using
            End If

            Using oSqlCommand As New SqlCommand("insert into tblSpezifikationTypHersteller (HerstellerTyp,Spezifikation) Values (@HerstellerTyp,@Spezifikation);Select Scope_Identity()", oConn)
                With oSqlCommand
                    .Parameters.Add("HerstellerTyp", SqlDbType.Int)
                    .Parameters("HerstellerTyp").Value = iCheckHerstellerTyp
                    .Parameters.Add("Spezifikation", SqlDbType.Int)
                    .Parameters("Spezifikation").Value = tblSpezifikation
                End With

                ' iID is the new tblSpezifikationTypHersteller key. It is both the return value
                ' and the reference stored in the WhatsNew entry.
                iID = CInt(oSqlCommand.ExecuteScalar())
            End Using

            oConn.Close()
        End Using
        ' Reached after both inserts, so each completed Add records a NewMachine entry for the new
        ' ID.
        clsCatalogWhatsNew.Add("", clsCatalogWhatsNew.Type.NewMachine, iID)
        Add = iID
    End Function

    ''' <summary>
    ''' Reloads first, then deletes the categories, blacklist and suggestions, and removes this
    ''' entry from each loaded group. Only after that is the tblSpezifikationTypHersteller row
    ''' itself deleted.
    ''' </summary>
    Public Function delete() As Boolean
        Dim clsMachineSpec As New clsMachine
        Dim bolOK As Boolean = False

        ' The result of Load is ignored; the deletes below work on whatever the collections hold
        ' afterwards.
        Load()

        For Each singleCatalogCat As clsToolCat In _colCat.Values
            singleCatalogCat.delete()
        Next

        _STSBlacklist.delete()
        _Suggestions.delete()

        For Each singleGroup As clsGroupBase In _Groups.Groups.Values
            singleGroup.RemoveMachine(_iSpezifikationTypHerstellerID)
        Next

        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection())

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' At this point the categories, blacklist, suggestions and group links have
                ' already been removed; only the entry row remains.
                Return False
            End If

            'statement to delete the specs
            Dim strSQLStatement As String = "delete from tblSpezifikationTypHersteller" & _
                                   " where tblSpezifikationTypHerstellerID=@SpezifikationSet"

            Using oSqlCommand As New SqlCommand(strSQLStatement, oConn)

                With oSqlCommand
                    .Parameters.Add("SpezifikationSet", SqlDbType.Int)
                    .Parameters("SpezifikationSet").Value = _iSpezifikationTypHerstellerID
                End With

                'execute SQL Statement
                oSqlCommand.ExecuteNonQuery()
            End Using

            oConn.Close()
        End Using
        ' _Machine is inherited. Its HerstellerTypID is loaded into a clsMachine, and if that load
        ' succeeds, CheckCleanUp runs on it after this entry's row has been deleted.
        If clsMachineSpec.Load(_Machine.HerstellerTypID) Then
            clsMachineSpec.CheckCleanUp()
        End If

        ' Only this class's collections are reset; the base fields, including the inherited ID,
        ' keep their values.
        ClearMe()
        bolOK = True

        Return bolOK
    End Function

    Public Function RemoveFromGroup(ByVal tblGroupID As Integer) As Boolean
        ' Expects tblGroupID to be one of the groups loaded for this entry. The full reload
        ' afterwards refreshes _Groups and the other collections.
        _Groups.Groups(tblGroupID).RemoveMachine(_iSpezifikationTypHerstellerID)

        Return LoadSpecsFromDatabase(_iSpezifikationTypHerstellerID)
    End Function

    ''' <summary>
    ''' Each Reload of the blacklist re-checks the tool list non-silently, so one message box
    ''' appears for every blacklisted allocation.
    ''' </summary>
    Private Sub ReloadSTSBlacklist() Handles _STSBlacklist.Reload
        CheckBlacklisting()
    End Sub

    ''' <summary>
    ''' Counts the allocations of the document in the given category of this entry. Only a count of
    ''' exactly 1 gives True: 0 or 2 both return False.
    ''' </summary>
    Public Function CheckToolIsAllocatedInCategory(ByVal tblDocumentID As Integer, ByVal tblKategorieID As Integer) As Boolean
        Dim bolOK As Boolean = False

        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection())

            'oConn öffnen
            oConn.Open()

            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False   'should be false
            End If

            'staement to load from Database
            Dim strQuery As String = "Select Count(d.tblDocumentID) from tblDocument as d inner join" & _
                                     " tblKategorieSetDocument as ksd on" & _
                                     " d.tblDocumentID=ksd.Document inner join" & _
                                     " tblSpezifikationSetKategorie as ssk on" & _
                                     " ksd.KategorieSet=ssk.tblSpezifikationSetKategorieID" & _
                                     " inner join tblKategorie as k on" & _
                                     " ssk.Kategorie=k.tblKategorieID where ssk.SpezifikationSet=@tblSpezifikationTypHerstellerID" & _
                                     " and d.tblDocumentID=@DocID and k.tblKategorieID=@CatID"

            Using oSqlCommand As New SqlCommand(strQuery, oConn)
                With oSqlCommand
                    .Parameters.Add("tblSpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("tblSpezifikationTypHerstellerID").Value = _iSpezifikationTypHerstellerID

                    .Parameters.Add("CatID", SqlDbType.Int)
                    .Parameters("CatID").Value = tblKategorieID

                    .Parameters.Add("DocID", SqlDbType.Int)
                    .Parameters("DocID").Value = tblDocumentID
                End With

                If CInt(oSqlCommand.ExecuteScalar) = 1 Then
                    bolOK = True
                End If

            End Using

            oConn.Close()

        End Using

        Return bolOK
    End Function

    ''' <summary>
    ''' Same query without the category filter, so any count above zero means the document is
    ''' allocated somewhere in this entry.
    ''' </summary>
    Public Function CheckToolIsAllocated(ByVal tblDocumentID As Integer) As Boolean
        Dim bolOK As Boolean = False

        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection())

            'oConn öffnen
            oConn.Open()

            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False   'should be false
            End If

            'staement to load from Database
            Dim strQuery As String = "Select Count(d.tblDocumentID) from tblDocument as d inner join" & _
                                     " tblKategorieSetDocument as ksd on" & _
                                     " d.tblDocumentID=ksd.Document inner join" & _
                                     " tblSpezifikationSetKategorie as ssk on" & _
                                     " ksd.KategorieSet=ssk.tblSpezifikationSetKategorieID" & _
                                     " inner join tblKategorie as k on" & _
                                     " ssk.Kategorie=k.tblKategorieID where ssk.SpezifikationSet=@tblSpezifikationTypHerstellerID" & _
                                     " and d.tblDocumentID=@DocID"

            Using oSqlCommand As New SqlCommand(strQuery, oConn)
                With oSqlCommand
                    .Parameters.Add("tblSpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("tblSpezifikationTypHerstellerID").Value = _iSpezifikationTypHerstellerID

                    .Parameters.Add("DocID", SqlDbType.Int)
                    .Parameters("DocID").Value = tblDocumentID
                End With

                If CInt(oSqlCommand.ExecuteScalar) <> 0 Then
                    bolOK = True
                End If

            End Using

            oConn.Close()

        End Using

        Return bolOK
    End Function

    ''' <summary>
    ''' Reloads the blacklist, then checks every row of _ToolList, and returns True if at least one
    ''' allocated document is blacklisted. Because the list has one row per category, a document in
    ''' three categories gives three messages unless silent is True.
    ''' </summary>
    Public Function CheckBlacklisting(Optional ByVal silent As Boolean = False) As Boolean
        Dim bolOK As Boolean = False

        _STSBlacklist.Load()

        For Each singleRow As tool.dsTool.DocumentKategorieListRow In _ToolList.Rows
            If _STSBlacklist.Exists(singleRow.tblDocumentID) Then
                If Not silent Then
                    MessageBox.Show("Werkzeug " & singleRow.MNR & " - " & singleRow.KTXT & " ist in der Blacklist und muss entfernt werden.")
                End If
                bolOK = True
            End If
        Next

        Return bolOK
    End Function

    '*****************************************************
    '   *PRIVATE FUNCTIONS*
    '*****************************************************

    Private Sub LoadCollection()
        ' Rebuilt from scratch on every load. SortedList.Add throws if _dtCat contains the same
        ' tblKategorieID twice.
        _colCat.Clear()

        Dim singleCollection As clsToolCat

        For Each singleRow As DataRow In _dtCat.Rows

            singleCollection = New clsToolCat(CInt(singleRow("tblSpezifikationSetKategorieID")))
            _colCat.Add(CInt(singleRow("tblKategorieID")), singleCollection)

        Next


    End Sub

    ''' <summary>
    ''' Clears the base state first, then this class's collections.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' The blacklist is not cleared here and keeps its last loaded content until the next load.
    ''' </summary>
    Private Sub ClearMe()
        _ToolList.Clear()
        _dtCat.Clear()
        _colCat.Clear()
        _Groups.Clear()
    End Sub
End Class
