' Provides the base record classes and the manufacturer list used by clsVendor and clsVendorTyp,
' plus the category loader for one manufacturer-type specification. clsVendorBase reads, inserts,
' updates and deletes single rows of tblHersteller keyed by _itblHerstellerID, which is -1 until a
' load succeeds. After each write it raises Reload so subclasses can refresh dependent data.
' clsVendorList fills a typed table with manufacturers, optionally narrowed by
' suggestion-definition Typ. clsVendorTypBase and clsVendorTypSpezificationBase supply overridable
' Load and Clear entry points that subclasses call before their own queries.
' clsVendorTypSpezification fills category tables for one specification set, narrowed by
' KategorieLoadTyp.
Option Explicit On

Imports OBREREN.Global.Enums
Imports System.Data.SqlClient
Imports OBREREN.MediaManagement.Params.ParamsShared

''' <summary>
''' Subclasses override Load to run their own query after this class has read the name, and override
''' Clear to reset their own data before or after this reset.
''' </summary>
Public Class clsVendorBase

    ''' <summary>
    ''' -1 means no manufacturer; it is set only by a successful LoadFromDatabase, reset by ClearMe,
    ''' and checked by Load, Delete and SaveToDatabase.
    ''' </summary>
    Protected _itblHerstellerID As Integer = -1
    Private _strName As String = ""
    ''' <summary>
    ''' Setting Name changes only the in-memory value; Save writes it to the current row.
    ''' </summary>
    Public Property Name() As String
        Get
            Return _strName
        End Get
        Set(ByVal Value As String)
            _strName = Value
        End Set
    End Property
    ''' <summary>
    ''' Protected, so only subclasses can handle it; it is raised after the connection has been
    ''' closed in AddNew, Delete and SaveToDatabase.
    ''' </summary>
    Protected Event Reload()
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Read-only; the ID changes only through a load, Delete or Clear.
    ''' </summary>
    Public ReadOnly Property HerstellerID() As Integer
        Get
            Return _itblHerstellerID
        End Get
    End Property
    Public Overridable Function Load() As Boolean

        ' -1 returns False without opening a connection.
        If _itblHerstellerID = -1 Then

            Return False

        Else

            Return LoadFromDatabase(_itblHerstellerID)

        End If

    End Function
    ''' <summary>
    ''' The ID is not checked here; an unknown ID shows a message and returns False.
    ''' </summary>
    Public Overridable Function Load(ByVal tblHerstellerID As Integer) As Boolean
        Return LoadFromDatabase(tblHerstellerID)

    End Function
    ''' <summary>
    ''' Reads the manufacturer name; on success it copies name and ID into the fields, and on any
    ''' failure it leaves both unchanged.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
            con.Open()
            ' Exit Function leaves the Boolean result at its default, False.
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlCommand("SELECT Hersteller from tblHersteller where tblHerstellerID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = IDLoad
                End With
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    With dr
                        ' An ID without a row shows a message naming it, e.g. ID 42, and returns
                        ' False before any field is touched.
                        If .HasRows = False Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                        ' Only the first returned row is read.
                        dr.Read()
                        _strName = .Item("Hersteller").ToString
                        ' The ID is stored only after the name was read, so a failed lookup never
                        ' changes which manufacturer is loaded.
                        _itblHerstellerID = CInt(IDLoad)
                        .Close()
                    End With
                End Using
            End Using
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Inserts a manufacturer with the given name; the new row's ID is not read back, so this
    ''' object still refers to whatever it held before.
    ''' </summary>
    Public Function AddNew(ByVal Hersteller As String) As Boolean
        ' An empty name is rejected before any connection is opened; in Visual Basic a Nothing
        ' string also compares equal to "".
        If Hersteller = "" Then Return False
        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
            con.Open()
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlCommand("Insert into tblHersteller (Hersteller) Values (@Hersteller)", con)
                With cmd
                    .Parameters.Add("Hersteller", SqlDbType.NVarChar)
                    .Parameters("Hersteller").Value = Hersteller
                End With
                ' ExecuteScalar only runs the INSERT here; its return value is discarded.
                cmd.ExecuteScalar()
            End Using
            con.Close()

            ' Lets clsVendor reload its manufacturer list so the new name appears there.
            RaiseEvent Reload()

            Return True

        End Using

    End Function
    ''' <summary>
    ''' Deletes the current manufacturer row; with -1 it returns 0, which converts to False.
    ''' </summary>
    Public Function Delete() As Boolean
        If _itblHerstellerID = -1 Then Return 0
        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
            con.Open()
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlCommand("delete from tblHersteller where tblHerstellerID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblHerstellerID
                End With
                cmd.ExecuteScalar()
            End Using
            con.Close()
            ' Reload is raised while the ID is still set; ClearMe then resets name and ID to -1,
            ' so Save and Delete do nothing until the next load.
            RaiseEvent Reload()
            ClearMe()
            Return True
        End Using

    End Function
    ''' <summary>
    ''' Writes the in-memory Name to the current row and raises Reload on success.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean

        ' No manufacturer is loaded: 0 converts to False and nothing is written.
        If _itblHerstellerID = -1 Then
            Return 0
        End If
        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorBase'")
            con.Open()
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlCommand("Update tblHersteller Set Hersteller=@Hersteller where tblHerstellerID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblHerstellerID
                    .Parameters.Add("Hersteller", SqlDbType.NVarChar)
                    .Parameters("Hersteller").Value = _strName
                End With
                cmd.ExecuteScalar()
            End Using
            con.Close()

            RaiseEvent Reload()

            Return True

        End Using

    End Function
    ''' <summary>
    ''' Overridable so a subclass can save more than the name.
    ''' </summary>
    Public Overridable Function Save() As Boolean

        Return SaveToDatabase()

    End Function
    ''' <summary>
    ''' Subclass overrides call MyBase.Clear to reach this class's private reset of name and ID.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()

    End Sub
    Private Sub ClearMe()
        _strName = ""
        _itblHerstellerID = -1


    End Sub
End Class
''' <summary>
''' Holds manufacturers (tblHerstellerID, Hersteller), sorted by name, in one typed table that is
''' refilled in place.
''' </summary>
Public Class clsVendorList

    Private _dtVendorList As New dsHersteller.tblHerstellerDataTable
    ''' <summary>
    ''' Read at the next Load; the default none loads every manufacturer.
    ''' </summary>
    Private _Filter As LoadFillter = LoadFillter.none

    Public WriteOnly Property Filter() As LoadFillter
        Set(ByVal value As LoadFillter)
            _Filter = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the same table instance across loads, so code holding it sees each refill.
    ''' </summary>
    Public ReadOnly Property VendorList() As dsHersteller.tblHerstellerDataTable
        Get
            Return _dtVendorList
        End Get
    End Property

    Public Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' Chooses the query from _Filter, then clears and fills the table; the result is True only
    ''' after a completed Fill.
    ''' </summary>
    Private Function LoadList() As Boolean

        Dim strSQL As String = "SELECT tblHerstellerID,Hersteller from tblHersteller order by Hersteller"
        Dim result As Boolean = False

        Select Case _Filter

            Case LoadFillter.isp
                ' Keeps only manufacturers that have a type whose specification is allocated to a
                ' suggestion definition of Typ 0; Distinct removes the duplicates produced by the
                ' joins.
                strSQL = "SELECT Distinct H.tblHerstellerID,H.Hersteller from tblHersteller as H inner join tblHerstellerTyp as HT on H.tblHerstellerID=HT.Hersteller inner join tblSpezifikationTypHersteller as STH on HT.tblHerstellerTypID=STH.HerstellerTyp inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID where SD.Typ=0 order by H.Hersteller"
            Case LoadFillter.ispextended
                ' Same joins, but keeps only suggestion definitions of Typ 1.
                strSQL = "SELECT Distinct H.tblHerstellerID,H.Hersteller from tblHersteller as H inner join tblHerstellerTyp as HT on H.tblHerstellerID=HT.Hersteller inner join tblSpezifikationTypHersteller as STH on HT.tblHerstellerTypID=STH.HerstellerTyp inner join tblSuggestionAllocation as SA on SA.fk_tblSpezifikationTypHerstellerID=STH.tblSpezifikationTypHerstellerID inner join tblSuggestionDefinition as SD on SD.tblSuggestionDefinitionID=SA.fk_tblSuggestionDefinitionID where SD.Typ=1 order by H.Hersteller"
        End Select

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorList'")

            con.Open()

            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returns the function's default False; result is not returned on this path.
                Exit Function
            End If
            Using cmd As New SqlCommand(strSQL, con)
                Using da As New SqlDataAdapter(cmd)
                    ' Clearing first means the table mirrors only this query; Fill alone would add
                    ' to the earlier rows.
                    _dtVendorList.Clear()
                    da.Fill(_dtVendorList)
                    ' Set only after Fill completed; an exception from Fill propagates instead.
                    result = True
                End Using
            End Using

            con.Close()

        End Using

        Return result

    End Function
    Public Sub Clear()

        ClearMe()

    End Sub
    Private Sub ClearMe()
        _dtVendorList.Clear()

    End Sub

End Class
''' <summary>
''' Base for clsVendorTyp, supplying the overridable Load and Clear entry points.
''' </summary>
Public Class clsVendorTypBase

    ''' <summary>
    ''' Starts at 0; the parameterless Load treats only -1 as "no type".
    ''' </summary>
    Protected _itblHerstellerTypID As Integer = 0
    Public Sub New()
    End Sub

    Public Overridable Function Load() As Boolean

        If _itblHerstellerTypID = -1 Then

            Return False

        Else

            Return LoadFromDatabase(_itblHerstellerTypID)

        End If

    End Function
    Public Overridable Function Load(ByVal tblHerstellerTypID As Integer) As Boolean

        Return LoadFromDatabase(tblHerstellerTypID)

    End Function
    ''' <summary>
    ''' Returns True for every ID without running a query; the connection is constructed and
    ''' disposed without being opened.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorTypBase'")

            Return True

        End Using
    End Function

    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Empty; Clear exists so subclass overrides can call MyBase.Clear.
    ''' </summary>
    Private Sub ClearMe()

    End Sub


End Class
''' <summary>
''' Loads the categories of one specification set (tblSpezifikationSetKategorie), the documents
''' attached to each category, and the comments of those documents into typed tables.
''' </summary>
Public Class clsVendorTypSpezification
    Inherits clsVendorTypSpezificationBase

    ''' <summary>
    ''' One row per category linked to the specification set.
    ''' </summary>
    Private _dtSpezifikationSetKategorieList As New dsSpezifikationSetKategorie.SpezifikationSetKategorieDataTable
    ''' <summary>
    ''' One row per category and attached document, with the document text and DocumentHash as
    ''' subcategory.
    ''' </summary>
    Private _dtSpezifikationSetKategorieSubKategorieList As New dsSpezifikationSetKategorie.SpezifikationSetKategorieSubKategorieDataTable
    ''' <summary>
    ''' Same table type as the document list, but SubKategorie and SubKategorieHash come from the
    ''' document's comment.
    ''' </summary>
    Private _dtSpezifikationSetKategorieSubKategorieCommentList As New dsSpezifikationSetKategorie.SpezifikationSetKategorieSubKategorieDataTable
    ''' <summary>
    ''' AllKategories adds no Typ condition; Driventools keeps K.Typ=1 and StaticTools keeps
    ''' K.Typ=0.
    ''' </summary>
    Private _KategorieLoadTyp As KategorieTyp = KategorieTyp.AllKategories
    Public Property KategorieLoadTyp() As KategorieTyp
        Get
            Return _KategorieLoadTyp
        End Get
        Set(ByVal Value As KategorieTyp)
            _KategorieLoadTyp = Value
        End Set
    End Property


    Public ReadOnly Property SpezifikationSetKategorieList() As dsSpezifikationSetKategorie.SpezifikationSetKategorieDataTable
        Get
            Return _dtSpezifikationSetKategorieList
        End Get
    End Property
    Public ReadOnly Property SpezifikationSetKategorieSubKategorieDocumentList() As dsSpezifikationSetKategorie.SpezifikationSetKategorieSubKategorieDataTable
        Get
            Return _dtSpezifikationSetKategorieSubKategorieList
        End Get
    End Property
    Public ReadOnly Property SpezifikationSetKategorieSubKategorieCommentList() As dsSpezifikationSetKategorie.SpezifikationSetKategorieSubKategorieDataTable
        Get
            Return _dtSpezifikationSetKategorieSubKategorieCommentList
        End Get
    End Property

    Public Sub New()
    End Sub
    Public Overrides Function Load() As Boolean
        ' -1 returns False; the base class starts this ID at 0.
        If _itblHerstellerTypSpezifikationID = -1 Then Return False
        ' The base load returns Nothing, which is False, for every ID, so its result does not gate
        ' the category queries.
        MyBase.Load(_itblHerstellerTypSpezifikationID)
        Return LoadFromDatabase(_itblHerstellerTypSpezifikationID)
    End Function
    Public Overloads Overrides Function Load(ByVal tblHerstellerTypSpezifikationID As Integer) As Boolean

        MyBase.Load(tblHerstellerTypSpezifikationID)
        Return LoadFromDatabase(tblHerstellerTypSpezifikationID)

    End Function
    ''' <summary>
    ''' Language names the translation column used for category and subcategory text.
    ''' </summary>
    Public Overloads Function Load(ByVal tblHerstellerTypSpezifikationID As Integer, ByVal Language As String) As Boolean

        MyBase.Load(tblHerstellerTypSpezifikationID)
        Return LoadFromDatabase(tblHerstellerTypSpezifikationID, Language)

    End Function
    Private Function LoadFromDatabase(IDLoad As Integer, ByVal Language As String) As Boolean
        ' Wraps Language in brackets with any ] doubled, so "en" becomes [en] and the value can
        ' only name a column.
        Dim strLanguageColumn As String = "[" & Replace(Language, "]", "]]") & "]"
        Dim _strSQLStatementKategorieList = "SELECT SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,kt." & strLanguageColumn & " as KategorieName,kt.en as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie inner join tblKategorieTranslation as kt on kt.tblKategorieTranslationID=k.fk_tblKategorieTranslationID" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        ' Joins categories to their documents through tblKategorieSetDocument and takes the
        ' translated document text via tblSTSAllocation; Distinct removes repeated
        ' category-document rows.
        Dim _strSQLStatementSubKategorieList = "SELECT distinct SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,kt." & strLanguageColumn & " as KategorieName,kt.en as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ,dt." & strLanguageColumn & " as SubKategorie,dt.en as SubKategorieKeyName,D.DocumentHash as SubKategorieHash" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie inner join tblKategorieSetDocument as KSD on KSD.KategorieSet=SK.tblSpezifikationSetKategorieID inner join tblDocument as D on D.tblDocumentID=KSD.Document" _
                                           & " inner join tblKategorieTranslation as kt on kt.tblKategorieTranslationID=k.fk_tblKategorieTranslationID inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID inner join tblDocumentTranslation as dt on dt.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        ' Same joins, but the text comes from tblCommentTranslation and the hash from
        ' D.CommentHash.
        Dim _strSQLStatementSubKategorieCommentList = "SELECT distinct SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,kt." & strLanguageColumn & " as KategorieName,kt.en as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ,ct." & strLanguageColumn & " as SubKategorie,ct.en as SubKategorieKeyName,D.CommentHash as SubKategorieHash" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie inner join tblKategorieSetDocument as KSD on KSD.KategorieSet=SK.tblSpezifikationSetKategorieID inner join tblDocument as D on D.tblDocumentID=KSD.Document" _
                                           & " inner join tblKategorieTranslation as kt on kt.tblKategorieTranslationID=k.fk_tblKategorieTranslationID  inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID inner join tblCommentTranslation as ct on ct.tblCommentTranslationID=sta.fk_tblCommentTranslationID" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        ' The Typ condition must be appended before ORDER BY; with StaticTools the category query
        ' ends "where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID and K.Typ=0 order by
        ' KategorieName".
        Select Case _KategorieLoadTyp

            Case KategorieTyp.Driventools
                _strSQLStatementKategorieList &= " and K.Typ=1"
                _strSQLStatementSubKategorieList &= " and K.Typ=1"
                _strSQLStatementSubKategorieCommentList &= " and K.Typ=1"
            Case KategorieTyp.StaticTools
                _strSQLStatementKategorieList &= " and K.Typ=0"
                _strSQLStatementSubKategorieList &= " and K.Typ=0"
                _strSQLStatementSubKategorieCommentList &= " and K.Typ=0"
        End Select
        _strSQLStatementKategorieList &= " order by KategorieName"
        _strSQLStatementSubKategorieList &= " order by KategorieName"
        _strSQLStatementSubKategorieCommentList &= " order by KategorieName"

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorTypSpezification'")
            con.Open()
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Each command adds its own parameter because parameters belong to a single
            ' SqlCommand; the commands share the one open connection.
            Using cmd As New SqlCommand(_strSQLStatementKategorieList, con)
                With cmd
                    .Parameters.Add("tblHerstellerTypSpezifikationID", SqlDbType.Int)
                    .Parameters("tblHerstellerTypSpezifikationID").Value = IDLoad
                End With
                Using da As New SqlDataAdapter(cmd)
                    ' Clearing first keeps only this specification set's categories.
                    _dtSpezifikationSetKategorieList.Clear()
                    da.Fill(_dtSpezifikationSetKategorieList)
                End Using
            End Using
            Using cmd As New SqlCommand(_strSQLStatementSubKategorieList, con)
                With cmd
                    .Parameters.Add("tblHerstellerTypSpezifikationID", SqlDbType.Int)
                    .Parameters("tblHerstellerTypSpezifikationID").Value = IDLoad
                End With
                Using da As New SqlDataAdapter(cmd)
                    _dtSpezifikationSetKategorieSubKategorieList.Clear()
                    da.Fill(_dtSpezifikationSetKategorieSubKategorieList)
                End Using
            End Using

            con.Close()

            Return True

        End Using

    End Function
    ''' <summary>
    ''' Untranslated variant: category, document and comment texts come straight from tblKategorie
    ''' and tblDocument and serve as both name and key.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean
        Dim _strSQLStatementKategorieList = "SELECT SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,K.Kategorie as KategorieName,K.Kategorie as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        ' Document subcategories, with D.Document as text and D.DocumentHash as hash.
        Dim _strSQLStatementSubKategorieList = "SELECT distinct SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,K.Kategorie as KategorieName,K.Kategorie as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ,D.Document as SubKategorie,D.Document as SubKategorieKeyName,D.DocumentHash as SubKategorieHash" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie inner join tblKategorieSetDocument as KSD on KSD.KategorieSet=SK.tblSpezifikationSetKategorieID inner join tblDocument as D on D.tblDocumentID=KSD.Document" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        ' Comment subcategories, with D.Comment as text and D.CommentHash as hash.
        Dim _strSQLStatementSubKategorieCommentList = "SELECT distinct SK.tblSpezifikationSetKategorieID,SK.SpezifikationSet,K.tblKategorieID,K.Kategorie as KategorieName,K.Kategorie as KategorieKeyName,fk_tblKategorieTranslationID,K.Typ,D.Comment as SubKategorie,D.Comment as SubKategorieKeyName,D.CommentHash as SubKategorieHash" _
                                           & " FROM tblSpezifikationSetKategorie as SK inner join tblKategorie as K on K.tblKategorieID=SK.Kategorie inner join tblKategorieSetDocument as KSD on KSD.KategorieSet=SK.tblSpezifikationSetKategorieID inner join tblDocument as D on D.tblDocumentID=KSD.Document" _
                                           & " where SK.SpezifikationSet=@tblHerstellerTypSpezifikationID"
        Select Case _KategorieLoadTyp

            Case KategorieTyp.Driventools
                _strSQLStatementKategorieList &= " and K.Typ=1"
                _strSQLStatementSubKategorieList &= " and K.Typ=1"
                _strSQLStatementSubKategorieCommentList &= " and K.Typ=1"
            Case KategorieTyp.StaticTools
                _strSQLStatementKategorieList &= " and K.Typ=0"
                _strSQLStatementSubKategorieList &= " and K.Typ=0"
                _strSQLStatementSubKategorieCommentList &= " and K.Typ=0"
        End Select
        _strSQLStatementKategorieList &= " order by KategorieName"
        _strSQLStatementSubKategorieList &= " order by KategorieName"
        _strSQLStatementSubKategorieCommentList &= " order by KategorieName"

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsVendorTypSpezification'")
            con.Open()
            If con.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlCommand(_strSQLStatementKategorieList, con)
                With cmd
                    .Parameters.Add("tblHerstellerTypSpezifikationID", SqlDbType.Int)
                    .Parameters("tblHerstellerTypSpezifikationID").Value = IDLoad
                End With
                Using da As New SqlDataAdapter(cmd)
                    _dtSpezifikationSetKategorieList.Clear()
                    da.Fill(_dtSpezifikationSetKategorieList)
                End Using
            End Using
            Using cmd As New SqlCommand(_strSQLStatementSubKategorieList, con)
                With cmd
                    .Parameters.Add("tblHerstellerTypSpezifikationID", SqlDbType.Int)
                    .Parameters("tblHerstellerTypSpezifikationID").Value = IDLoad
                End With
                Using da As New SqlDataAdapter(cmd)
                    _dtSpezifikationSetKategorieSubKategorieList.Clear()
                    da.Fill(_dtSpezifikationSetKategorieSubKategorieList)
                End Using
            End Using
            ' Fills the comment table from the third query, after categories and documents.
            Using cmd As New SqlCommand(_strSQLStatementSubKategorieCommentList, con)
                With cmd
                    .Parameters.Add("tblHerstellerTypSpezifikationID", SqlDbType.Int)
                    .Parameters("tblHerstellerTypSpezifikationID").Value = IDLoad
                End With
                Using da As New SqlDataAdapter(cmd)
                    _dtSpezifikationSetKategorieSubKategorieCommentList.Clear()
                    da.Fill(_dtSpezifikationSetKategorieSubKategorieCommentList)
                End Using
            End Using


            con.Close()

            Return True

        End Using

    End Function
    ''' <summary>
    ''' Runs the empty base reset first, then empties all three tables.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _dtSpezifikationSetKategorieList.Clear()
        _dtSpezifikationSetKategorieSubKategorieList.Clear()
        _dtSpezifikationSetKategorieSubKategorieCommentList.Clear()
    End Sub

End Class
''' <summary>
''' Base for clsVendorTypSpezification, supplying overridable Load and Clear.
''' </summary>
Public Class clsVendorTypSpezificationBase

    Protected _itblHerstellerTypSpezifikationID As Integer = 0
    Private _strName As String = ""

    Public Sub New()
    End Sub
    Public Overridable Function Load() As Boolean

        If _itblHerstellerTypSpezifikationID = -1 Then

            Return False

        Else

            Return LoadFromDatabase(_itblHerstellerTypSpezifikationID)

        End If

    End Function
    Public Overridable Function Load(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean

        Return LoadFromDatabase(tblSpezifikationTypHerstellerID)

    End Function
    ''' <summary>
    ''' Returns Nothing, which converts to False for every ID.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Return Nothing

    End Function

    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()

    End Sub

End Class
