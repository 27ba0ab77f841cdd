' Loads one tool record from tblDocument in the catalog SQL database, including its allocation
' links, texts in the chosen language column and its file list, and turns the tool's stored PNG
' into report pages or watermarked PNG streams. An instance is filled by LoadFromDatabase, which
' is reached through the ID or MNR constructors, the overridable Load overloads or Refresh; the
' MNR paths first resolve the ID with GetIdForMNR. Loaded values live in protected fields that the
' mostly read-only properties expose, and those marked DataMember are serialized under the
' attribute names. The drawing methods depend on _Files, which is created only at the end of a
' successful load. Shared search functions query the same table without an instance, and problems
' surface as message boxes or through the ErrorOccurred and ErrorOc events.
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports OBREREN.Global.InfragisticsTemplates.DataForSearchResult
Imports DevExpress.XtraPrinting
Imports System.Runtime.Serialization

''' <summary>
''' With an empty namespace and the contract name "tool", only properties marked DataMember are
''' serialized, under their attribute names: MNR goes out as "toolId", KTXT as "ArticleNo", ToolID
''' as "id" and Gewicht as "Weight".
''' </summary>
<DataContract(Namespace:="", Name:="tool")>
Public Class clsToolBase

#Region "Properties"

    ''' <summary>
    ''' Carries exceptions from the drawing and PNG methods and errors forwarded from _Files.
    ''' Connection failures and a missing original PNG are reported through ErrorOc instead.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' Declared WithEvents so HandleErrorOccurred can pass the file list's ErrorOccurred on to this
    ''' class's listeners. It stays Nothing until LoadFromDatabase succeeds, and each successful
    ''' load replaces it with a fresh instance.
    ''' </summary>
    Protected WithEvents _Files As tool.files.clsToolFile
    ''' <summary>
    ''' The setter discards the value, so the file list is set only by LoadFromDatabase.
    ''' </summary>
    Public Property Files As OBREREN.MediaManagement.MMShared.tool.files.clsToolFile
        Get
            Return _Files
        End Get
        Set(ByVal Value As OBREREN.MediaManagement.MMShared.tool.files.clsToolFile)
        End Set
    End Property

    ''' <summary>
    ''' Passed to the clsToolFile constructor whenever the file list is rebuilt after a load.
    ''' </summary>
    Protected _Theme As String = ""
    Protected _iID As Integer = 0
    ''' <summary>
    ''' Holds FK_tblSTSAllocationID of the loaded row, or 0 when that column is NULL.
    ''' </summary>
    Protected iSTSAllocationID As Integer = 0
    Protected strDocument As String = "", strComment As String = "", strDesc3 As String = "", strDoc2 As String = ""
    ''' <summary>
    ''' The -1 start values mean no translation link has been read. LoadFromDatabase writes these
    ''' only when the column is not NULL, so on a NULL a later load keeps the value from the
    ''' previous one.
    ''' </summary>
    Protected iDocument As Integer = -1, iComment As Integer = -1, iDesc3 As Integer = -1, iDoc2 As Integer = -1
    Protected dX As Double = 0.0
    Protected bIK As Boolean = False
    Protected strMNR As String = "", strKTXT As String = ""
    Protected strCAD_DocNr As String = ""
    Protected strCad_Version As String = ""
    Protected strCad_Revision As String = ""
    Protected strAusrichtung As String = ""
    Protected strTorque As String = "", strPressure As String = "", strSpindleSpeed As String = "", strTransmission As String = ""
    ''' <summary>
    ''' With no initializer this holds the enum's zero value until LoadFromDatabase sets it from the
    ''' DirectionOfRotation column.
    ''' </summary>
    Protected dorDirectionOfRotation As enumDirectionOfRotation
    Private strDrmD As String = ""
    Protected bEnabled As Boolean = False
    Protected _strErr As String = ""
    ''' <summary>
    ''' Used as the column name for the language in LoadFromDatabase's translation joins, after
    ''' QuoteLanguageColumn brackets it.
    ''' </summary>
    Protected _strLanguageCode As String = ""
    Protected strDimension As String = ""
    Protected enutdDirection As enumToolDirection = enumToolDirection.None
    ''' <summary>
    ''' Gets -1 when fk_tblDimensioningID is NULL, which tells the caller that no dimensioning row
    ''' is linked.
    ''' </summary>
    Private itblDimensiningID As Integer = -1
    Protected _dblGewicht As Double = 0.0
    Protected _decStandardPreis As Decimal = 0D

#End Region

#Region "Konstruktoren"

    Sub New()
    End Sub

    ''' <summary>
    ''' Only stores the theme and language, so no data is loaded. Use Load before reading any tool
    ''' fields or calling the drawing methods.
    ''' </summary>
    Sub New(Theme As String, LanguageCode As String)
        _Theme = Theme
        _strLanguageCode = LanguageCode
    End Sub

    ''' <summary>
    ''' Sets the ID, then loads at once. A failed load shows an information box but still completes,
    ''' so check ToolID and the loaded fields rather than relying on an exception.
    ''' </summary>
    Sub New(ID As Integer, Theme As String, LanguageCode As String)

        _Theme = Theme
        _strLanguageCode = LanguageCode
        _strErr = ""

        _iID = ID

        If Not LoadFromDatabase() Then
            MessageBox.Show("ID: " & ID & " konnte nicht aus der Datenbank geladen werden.",
                            "Hinweis...",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' GetIdForMNR returns 0 when no row matches and shows its own message. LoadFromDatabase then
    ''' returns False at once for ID 0, so an unknown MNR shows two message boxes in turn.
    ''' </summary>
    Sub New(MNR As String, Theme As String, LanguageCode As String)

        _Theme = Theme
        _strErr = ""
        _strLanguageCode = LanguageCode

        _iID = GetIdForMNR(MNR)
        If Not LoadFromDatabase() Then
            MessageBox.Show("MNR: " & MNR & " konnte nicht aus der Datenbank geladen werden.",
                            "Hinweis...",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

#Region "Public declarations"

    ''' <summary>
    ''' Forwards file-list errors unchanged, so a caller needs to subscribe only to this class's
    ''' ErrorOccurred.
    ''' </summary>
    Private Sub HandleErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs) Handles _Files.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub

    ''' <summary>
    ''' Raised with a clsErrorOc that names the module and location. GetDrawingPage also fills in
    ''' MNR, KTXT, CAD_DocNr and tblDocumentID so the caller can tell which tool failed.
    ''' </summary>
    Event ErrorOc As EventHandler(Of clsErrorOc)

    ''' <summary>
    ''' Not a DataMember, so unlike Gewicht it is left out of serialization. LoadFromDatabase fills
    ''' it from StandardPreis and uses 0 when that column is NULL.
    ''' </summary>
    Public Property StandardPreis() As Decimal
        Get
            Return _decStandardPreis
        End Get
        Set(ByVal value As Decimal)
            _decStandardPreis = value
        End Set
    End Property

    <DataMember(Name:="Weight")>
    Public Property Gewicht() As Double
        Get
            Return _dblGewicht
        End Get
        Set(ByVal value As Double)
            _dblGewicht = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the STS2 column, or empty when that column is NULL.
    ''' </summary>
    Public ReadOnly Property DrmD() As String
        Get
            Return strDrmD
        End Get
    End Property
    ''' <summary>
    ''' Like the other DataMember properties with empty setters, a write here, including one made
    ''' during deserialization, leaves the loaded value unchanged.
    ''' </summary>
    <DataMember(Name:="Transmission")>
    Public Property Transmission() As String
        Get
            Return strTransmission
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <DataMember(Name:="SpindleSpeed")>
    Public Property SpindleSpeed() As String
        Get
            Return strSpindleSpeed
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <DataMember(Name:="Pressure")>
    Public Property Pressure() As String
        Get
            Return strPressure
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <DataMember(Name:="Torque")>
    Public Property Torque() As String
        Get
            Return strTorque
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Read from the CAD_DOCNR column and also put into the ErrorOc arguments when the original PNG
    ''' is missing.
    ''' </summary>
    Public ReadOnly Property CAD_DocNr() As String
        Get
            Return strCAD_DocNr
        End Get
    End Property

    Public Property CAD_Version() As String
        Get
            Return strCad_Version
        End Get
        Set(ByVal value As String)
            strCad_Version = value
        End Set
    End Property

    ''' <summary>
    ''' LoadFromDatabase never fills this field, so it stays empty unless it is set here or by a
    ''' derived class.
    ''' </summary>
    Public Property CAD_Revision() As String
        Get
            Return strCad_Revision
        End Get
        Set(ByVal value As String)
            strCad_Revision = value
        End Set
    End Property

    Public ReadOnly Property ToolDirection() As enumToolDirection
        Get
            Return enutdDirection
        End Get
    End Property

    ''' <summary>
    ''' Serializes the enum member name rather than its number, so enumToolDirection.None is written
    ''' as "None".
    ''' </summary>
    <DataMember(Name:="ToolDirection")>
    Public Property ToolDirectionText() As String
        Get
            Return enutdDirection.ToString
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Unlike ToolDirectionText, this serializes the number: CShort gives the enum's underlying
    ''' value, which is then converted to text, so a value of 1 is written as "1".
    ''' </summary>
    <DataMember(Name:="DirectionOfRotation")>
    Public Property DirectionOfRotationText() As String
        Get
            ' The Short is converted to String implicitly because the property type is String.
            Return CShort(dorDirectionOfRotation)
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    Public ReadOnly Property DirectionOfRotation() As enumDirectionOfRotation
        Get
            Return dorDirectionOfRotation
        End Get
    End Property

    ''' <summary>
    ''' The load paths reset this to empty and none of the methods shown set it, so it is empty
    ''' unless a derived class writes _strErr.
    ''' </summary>
    Public ReadOnly Property ErrorString() As String
        Get
            Return _strErr
        End Get
    End Property

    ''' <summary>
    ''' The DataMember name is "toolId", but the value is the MNR text. The numeric key is
    ''' serialized separately as "id" through ToolID.
    ''' </summary>
    <DataMember(Name:="toolId")>
    Public Property MNR() As String
        Get
            Return strMNR
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    <DataMember(Name:="ArticleNo")>
    Public Property KTXT() As String
        Get
            Return strKTXT
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <DataMember(Name:="InternalCooling")>
    Public Property IK() As Boolean
        Get
            Return bIK
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
    Public ReadOnly Property Doc2() As String
        Get
            Return strDoc2
        End Get
    End Property
    <DataMember(Name:="x")>
    Public Property X() As Double
        Get
            Return dX
        End Get
        Set(ByVal value As Double)

        End Set
    End Property

    ''' <summary>
    ''' 0 when the loaded row had no allocation link.
    ''' </summary>
    Public ReadOnly Property STSAllocationID() As Integer
        Get
            Return iSTSAllocationID
        End Get
    End Property

    Public ReadOnly Property Document() As String
        Get
            Return strDocument
        End Get
    End Property

    Public ReadOnly Property Comment() As String
        Get
            Return strComment
        End Get
    End Property

    Public ReadOnly Property Desc3() As String
        Get
            Return strDesc3
        End Get
    End Property

    ''' <summary>
    ''' Filled from the Adjustment column.
    ''' </summary>
    Public ReadOnly Property WerkzeugAusrichtung() As String
        Get
            Return strAusrichtung
        End Get
    End Property

    Public ReadOnly Property ToolEnabled() As Boolean
        Get
            Return bEnabled
        End Get
    End Property

    ''' <summary>
    ''' Returns the current _iID, which Clear sets back to 0 and the MNR paths take from
    ''' GetIdForMNR.
    ''' </summary>
    <DataMember(Name:="id")>
    Public Property ToolID() As Integer
        Get
            Return _iID
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Property Dimension() As String
        Get
            Return strDimension
        End Get
        Set(ByVal value As String)
            strDimension = value
        End Set
    End Property

    ''' <summary>
    ''' -1 means no dimensioning row is linked, either because the column was NULL or because no
    ''' load has happened yet.
    ''' </summary>
    Public ReadOnly Property tblDimensioningID() As Integer
        Get
            Return itblDimensiningID
        End Get
    End Property

    ''' <summary>
    ''' These four expose the translation foreign keys read from tblSTSAllocation. Each keeps -1
    ''' until a non-NULL value has been loaded.
    ''' </summary>
    Public ReadOnly Property FK_tblDocumentTranslationID() As Integer
        Get
            Return iDocument
        End Get
    End Property

    Public ReadOnly Property FK_tblCommentTranslationID() As Integer
        Get
            Return iComment
        End Get
    End Property

    Public ReadOnly Property FK_tblDescription3TranslationID() As Integer
        Get
            Return iDesc3
        End Get
    End Property

    Public ReadOnly Property FK_tblDocument2TranslationID() As Integer
        Get
            Return iDoc2
        End Get
    End Property

    ''' <summary>
    ''' Fields set by an earlier load are not cleared first. They are overwritten only when the new
    ''' load finds a row.
    ''' </summary>
    Public Overridable Function Load(ID As Integer) As Boolean

        _strErr = ""
        _iID = ID

        ' Assigning to the function name sets the return value, so the message box test below
        ' reads the result of the load.
        Load = LoadFromDatabase()
        If Not Load Then
            MessageBox.Show("ID: " & ID & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Function

    ''' <summary>
    ''' Resolves the ID from the MNR first. An unknown or duplicated MNR shows GetIdForMNR's
    ''' messages before this load runs.
    ''' </summary>
    Public Overridable Function Load(MNR As String) As Boolean

        _strErr = ""
        _iID = GetIdForMNR(MNR)
        Load = LoadFromDatabase()
        If Not Load Then
            MessageBox.Show("MNR: " & MNR & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Function

    ''' <summary>
    ''' Makes a language code safe to splice into SQL as a column name. The code is wrapped in
    ''' brackets and every closing bracket is doubled, so "en" becomes "[en]" and "a]b" becomes
    ''' "[a]]b]".
    ''' </summary>
    Private Shared Function QuoteLanguageColumn(ByVal LanguageCode As String) As String
        Return "[" & If(LanguageCode, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' KTXT is matched with LIKE and passed as a parameter without changes, so the caller supplies
    ''' any wildcards, for example "%123%". Only rows with Category 'Massblatt' are returned, and
    ''' Max100 caps the result at 100 rows.
    ''' </summary>
    Public Shared Function SearchKTXT(ByVal KTXT As String, Optional Max100 As Boolean = False, Optional ByVal LanguageCode As String = "de") As dsCategorySetDocument.KategorieSetDocumentDataTable
        Dim ResultList As New dsCategorySetDocument.KategorieSetDocumentDataTable
        ' For German the names come straight from the Document, Comment, Description3 and
        ' Document2 columns of tblDocument. Other languages replace this SQL text below.
        Dim strSQL As String = "Document as DocumentName,Comment as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
            & "FROM tblDocument " _
            & "where KTXT like @KTXT and Category = 'Massblatt' order by document, comment asc"

        ' For any other language the names come from the translation tables through the allocation
        ' row. The inner joins drop tools that lack an allocation or a document translation, so a
        ' non-German search can return fewer rows than the German one.
        If LanguageCode <> "de" Then
            Dim strLang As String = QuoteLanguageColumn(LanguageCode)
            ' Sorting uses the translated aliases DocumentName and CommentName, while the German
            ' query sorts by the raw document and comment columns.
            strSQL = "dtd." & strLang & " as DocumentName,ctc." & strLang & " as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR," _
                & "dc3." & strLang & " as Description3Name,dtd2." & strLang & " as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
                & "FROM tblDocument as d " _
                & " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID" _
                & " inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID" _
                & " left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID" _
                & " left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID" _
                & " left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID" _
                & " where d.KTXT like @KTXT" _
                & " and Category = 'Massblatt' order by DocumentName, CommentName asc"
        End If

        ' The SELECT keyword is added only after the language body is chosen, so both bodies must
        ' start with the column list. For example, Max100 True with German gives "SELECT Top 100
        ' Document as DocumentName,...".
        If Max100 Then
            strSQL = "SELECT Top 100 " & strSQL
        Else
            strSQL = "SELECT " & strSQL
        End If

        ' The Application Name suffix labels the connection as MMShared - clsToolBase on the SQL
        ' Server side.
        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolBase'")

            SQL_Connection.Open()
            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' When the connection is not open, an empty typed table is returned, so callers
                ' cannot tell a failed connection from a search with no hits.
                Return ResultList
            End If
            Using SQL_Command As New SqlClient.SqlCommand(strSQL, SQL_Connection)
                With SQL_Command
                    .Parameters.Add("KTXT", SqlDbType.NVarChar).Value = KTXT
                End With
                Using SQLDataAdapter As New SqlClient.SqlDataAdapter(SQL_Command)
                    ' The adapter loads the rows into the typed KategorieSetDocument table. Each
                    ' query selects the same column aliases so that they map to the same table
                    ' columns.
                    SQLDataAdapter.Fill(ResultList)

                    ' Returning inside the Using blocks still disposes the adapter, command and
                    ' connection.
                    Return ResultList

                End Using
            End Using
            SQL_Connection.Close()
        End Using
    End Function

    ''' <summary>
    ''' Works like SearchKTXT, but both language variants also require Enabled = 1, so deactivated
    ''' tools never appear in the results.
    ''' </summary>
    Public Shared Function SearchKTXTEnabled(ByVal KTXT As String, Optional Max100 As Boolean = False, Optional ByVal LanguageCode As String = "de") As dsCategorySetDocument.KategorieSetDocumentDataTable
        Dim ResultList As New dsCategorySetDocument.KategorieSetDocumentDataTable
        Dim strSQL As String = "Document as DocumentName,Comment as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
            & "FROM tblDocument " _
            & "where KTXT like @KTXT and Category = 'Massblatt' and Enabled = 1" _
            & " order by document, comment asc"

        If LanguageCode <> "de" Then
            Dim strLang As String = QuoteLanguageColumn(LanguageCode)
            strSQL = "dtd." & strLang & " as DocumentName,ctc." & strLang & " as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR," _
                & "dc3." & strLang & " as Description3Name,dtd2." & strLang & " as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
                & "FROM tblDocument as d " _
                & " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID" _
                & " inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID" _
                & " left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID" _
                & " left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID" _
                & " left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID" _
                & " where d.KTXT like @KTXT" _
                & " and Category = 'Massblatt' and Enabled = 1 order by DocumentName, CommentName asc"
        End If

        If Max100 Then
            strSQL = "SELECT Top 100 " & strSQL
        Else
            strSQL = "SELECT " & strSQL
        End If

        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolBase'")

            SQL_Connection.Open()
            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ResultList
            End If
            Using SQL_Command As New SqlClient.SqlCommand(strSQL, SQL_Connection)
                With SQL_Command
                    .Parameters.Add("KTXT", SqlDbType.NVarChar).Value = KTXT
                End With
                Using SQLDataAdapter As New SqlClient.SqlDataAdapter(SQL_Command)
                    SQLDataAdapter.Fill(ResultList)

                    Return ResultList

                End Using
            End Using
            SQL_Connection.Close()
        End Using
    End Function
    ''' <summary>
    ''' Works like SearchKTXT, but filters with LIKE on MNR instead of KTXT, using the same language
    ''' joins, ordering and 100-row limit.
    ''' </summary>
    Public Shared Function SearchMNR(ByVal MNR As String, Optional Max100 As Boolean = False, Optional ByVal LanguageCode As String = "de") As dsCategorySetDocument.KategorieSetDocumentDataTable
        Dim ResultList As New dsCategorySetDocument.KategorieSetDocumentDataTable
        Dim strSQL As String = "Document as DocumentName,Comment as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR,Description3 as Description3Name,Document2 as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
                & "FROM tblDocument " _
                & "where MNR like @MNR and Category = 'Massblatt' order by document, comment asc"

        If LanguageCode <> "de" Then
            Dim strLang As String = QuoteLanguageColumn(LanguageCode)
            strSQL = "dtd." & strLang & " as DocumentName,ctc." & strLang & " as CommentName,Category,X,KTXT,PreviewThumb,StaticAnimation,IK,MNR," _
                    & "dc3." & strLang & " as Description3Name,dtd2." & strLang & " as Document2Name,ToolDirection,tblDocumentID,DirectionOfRotation " _
                    & "FROM tblDocument as d " _
                    & " inner join tblSTSAllocation sta on sta.tblSTSAllocationID=d.fk_tblSTSAllocationID" _
                    & " inner join tblDocumentTranslation as dtd on dtd.tblDocumentTranslationID=sta.fk_tblDocumentTranslationID" _
                    & " left join tblDocumentTranslation as dtd2 on dtd2.tblDocumentTranslationID=sta.fk_tblDocument2TranslationID" _
                    & " left join tblCommentTranslation as ctc on ctc.tblCommentTranslationID=sta.fk_tblCommentTranslationID" _
                    & " left join tblCommentTranslation as dc3 on dc3.tblCommentTranslationID=sta.fk_tblDescription3TranslationID" _
                    & " where d.MNR like @MNR" _
                    & " and Category = 'Massblatt' order by DocumentName, CommentName asc"
        End If

        If Max100 Then
            strSQL = "SELECT Top 100 " & strSQL
        Else
            strSQL = "SELECT " & strSQL
        End If

        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolBase'")

            SQL_Connection.Open()

            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ResultList
            End If
            Using SQL_Command As New SqlClient.SqlCommand(strSQL, SQL_Connection)
                With SQL_Command
                    .Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                End With
                Using SQLDataAdapter As New SqlClient.SqlDataAdapter(SQL_Command)
                    SQLDataAdapter.Fill(ResultList)
                    Return ResultList
                End Using
            End Using
            SQL_Connection.Close()

        End Using
    End Function

#End Region

#Region "Private declares"

    ''' <summary>
    ''' Returns the tblDocumentID for an MNR, or 0 when no row matches or the connection is not
    ''' open; LoadFromDatabase treats 0 as nothing to load. The match uses LIKE, so a wildcard in
    ''' the MNR can hit several rows.
    ''' </summary>
    Protected Function GetIdForMNR(MNR As String) As Integer
        Dim idup As Integer = 0
        GetIdForMNR = 0
        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolBase'")

            SQL_Connection.Open()

            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If

            Using SQL_Command As New SqlClient.SqlCommand("Select * from tblDocument where MNR like @MNR", SQL_Connection)

                With SQL_Command
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = MNR
                End With

                Using oSQL_dataReader As SqlClient.SqlDataReader = SQL_Command.ExecuteReader
                    If oSQL_dataReader.HasRows = False Then
                        MessageBox.Show("Kein Quelldatensatz für MNR " & MNR & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return 0
                    Else
                        ' With several matches the last row read wins, and for each row after the
                        ' first the user sees a duplicate message. For example, rows with IDs 17
                        ' and 42 show "ID 42 - 17" and the function returns 42.
                        While oSQL_dataReader.Read = True


                            GetIdForMNR = CInt(oSQL_dataReader.Item("tblDocumentID"))

                            If idup <> 0 Then
                                MessageBox.Show("Doppelte MNR gefunden: " & MNR & " ID " & oSQL_dataReader.Item("tblDocumentID") & " - " & idup, "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End If
                            ' idup holds the ID of the previous row, so the duplicate message can
                            ' show both the current ID and the one before it.
                            idup = CInt(oSQL_dataReader.Item("tblDocumentID"))
                        End While
                    End If
                    oSQL_dataReader.Close()
                End Using


            End Using
            SQL_Connection.Close()
        End Using
    End Function

    ''' <summary>
    ''' Reloads the current _iID using the inner-join query.
    ''' </summary>
    Private Function Refresh() As Boolean
        Refresh = LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Returns False without querying when _iID is 0, which is what GetIdForMNR returns for a
    ''' missing or duplicate-free failed lookup. The inner joins on tblSTSAllocation and
    ''' tblDocumentTranslation mean a document lacking either link yields no row, so the load
    ''' fails, unless withoutRelatedTables is set.
    ''' </summary>
    Protected Function LoadFromDatabase(Optional ByVal withoutRelatedTables As Boolean = False) As Boolean
        Dim strSQL As String = "Select * from tblDocument where tblDocumentID=@ToolID"
        Dim oSQL_dataReader As SqlClient.SqlDataReader

        LoadFromDatabase = False
        ' Guards against an unset or unresolved ID, so Clear, the default constructor and an
        ' unknown MNR all end here with False and run no SQL.
        If _iID = 0 Then Exit Function

        Dim strConnection As String = ""

        strConnection = AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection
        Using SQL_Connection As New SqlClient.SqlConnection(strConnection & ";Application Name='MMShared - clsToolBase'")

            SQL_Connection.Open()

            ' Unlike the search functions, a failed connection here shows no message box. ErrorOc
            ' is raised with the module and location, and the caller decides how to react.
            If (SQL_Connection.State <> ConnectionState.Open) Then
                Dim event_args As clsErrorOc = New clsErrorOc()
                event_args.Message = "Keine Verbindung zur SQL-Katalog Datenbank möglich."
                event_args.Modul = "MMShared"
                event_args.Location = "LoadFromDatabase"
                RaiseEvent ErrorOc(Me, event_args)
                Return False
            End If

            ' The texts are read from the column named by the current language code, so each load
            ' returns texts in the language given to the constructor.
            Dim strLang As String = QuoteLanguageColumn(_strLanguageCode)
            strSQL = "Select D.*,SAL.FK_tblDocumentTranslationID,SAL.FK_tblCommentTranslationID," _
                & "SAL.FK_tblDescription3TranslationID,SAL.FK_tblDocument2TranslationID," _
                & "DT1." & strLang & " as DocTr," _
                & "C1." & strLang & " as ComTr," _
                & "DT2." & strLang & " as Doc2TR," _
                & "Desc3." & strLang & " as Desc3TR " _
                & "from tblDocument as D " _
                & "inner join tblSTSAllocation as SAL on SAL.tblSTSAllocationID=D.FK_tblSTSAllocationID " _
                & "inner join tblDocumentTranslation as DT1 on DT1.tblDocumentTranslationID=SAL.FK_tblDocumentTranslationID " _
                & "left join tblDocumentTranslation as DT2 on DT2.tblDocumentTranslationID=SAL.FK_tblDocument2TranslationID " _
                & "left join tblCommentTranslation as C1 on C1.tblCommentTranslationID=SAL.FK_tblCommentTranslationID " _
                & "left join tblCommentTranslation as Desc3 on Desc3.tblCommentTranslationID=SAL.FK_tblDescription3TranslationID " _
                & "where D.tblDocumentID=@ToolID"
            ' Without related tables (STSUpdateForce) a tool whose allocation is missing still loads.
            If withoutRelatedTables Then strSQL = strSQL.Replace("inner join", "left join")

            ' Parameter name ToolID matches the @ToolID placeholder in both the joined query and
            ' the left-join form.
            Using SQL_Command As New SqlClient.SqlCommand(strSQL, SQL_Connection)

                With SQL_Command
                    .Parameters.Add("ToolID", SqlDbType.Int)
                    .Parameters("ToolID").Value = _iID
                End With

                oSQL_dataReader = SQL_Command.ExecuteReader

                With oSQL_dataReader
                    ' With no row, nothing is changed and _Files is not rebuilt, so fields and
                    ' files from any earlier load stay in place.
                    If .HasRows = False Then
                        LoadFromDatabase = False
                        Exit Function
                    End If

                    ' Only the first row is read. tblDocumentID is expected to be unique, and the
                    ' one-to-one joins keep it to a single row.
                    .Read()

                    If IsDBNull(oSQL_dataReader("FK_tblDocumentTranslationID")) = False Then
                        iDocument = oSQL_dataReader("FK_tblDocumentTranslationID")
                    End If
                    If IsDBNull(oSQL_dataReader("FK_tblCommentTranslationID")) = False Then
                        iComment = oSQL_dataReader("FK_tblCommentTranslationID")
                    End If
                    If IsDBNull(oSQL_dataReader("FK_tblDescription3TranslationID")) = False Then
                        iDesc3 = oSQL_dataReader("FK_tblDescription3TranslationID")
                    End If
                    If IsDBNull(oSQL_dataReader("FK_tblDocument2TranslationID")) = False Then
                        iDoc2 = oSQL_dataReader("FK_tblDocument2TranslationID")
                    End If
                    If IsDBNull(oSQL_dataReader("MNR")) = False Then
                        strMNR = oSQL_dataReader("MNR")
                    Else
                        strMNR = ""
                    End If
                    If IsDBNull(oSQL_dataReader("KTXT")) = False Then
                        strKTXT = oSQL_dataReader("KTXT")
                    Else
                        strKTXT = ""
                    End If
                    If IsDBNull(oSQL_dataReader("CAD_DOCNR")) = False Then
                        strCAD_DocNr = oSQL_dataReader("CAD_DOCNR")
                    Else
                        strCAD_DocNr = ""
                    End If
                    If IsDBNull(oSQL_dataReader("CAD_Version")) = False Then
                        strCad_Version = oSQL_dataReader("CAD_Version")
                    Else
                        strCad_Version = ""
                    End If
                    If IsDBNull(oSQL_dataReader("FK_tblSTSAllocationID")) = False Then
                        iSTSAllocationID = oSQL_dataReader("FK_tblSTSAllocationID")
                    Else
                        iSTSAllocationID = 0
                    End If
                    If IsDBNull(oSQL_dataReader("DocTR")) = False Then
                        strDocument = oSQL_dataReader("DocTR")
                    Else
                        strDocument = ""
                    End If
                    If IsDBNull(oSQL_dataReader("ComTR")) = False Then
                        strComment = oSQL_dataReader("ComTR")
                    Else
                        strComment = ""
                    End If
                    If IsDBNull(oSQL_dataReader("Desc3TR")) = False Then
                        strDesc3 = oSQL_dataReader("Desc3TR")
                    Else
                        strDesc3 = ""
                    End If
                    If IsDBNull(oSQL_dataReader("Doc2TR")) = False Then
                        strDoc2 = oSQL_dataReader("Doc2TR")
                    Else
                        strDoc2 = ""
                    End If
                    If IsDBNull(oSQL_dataReader("ToolDirection")) = False Then
                        ' The Integer read from ToolDirection is converted to the enum implicitly,
                        ' so a number outside the enum's members is still stored as is.
                        enutdDirection = CInt(oSQL_dataReader("ToolDirection"))
                    Else
                        enutdDirection = enumToolDirection.None
                    End If
                    If IsDBNull(oSQL_dataReader("Dimension")) = False Then
                        strDimension = oSQL_dataReader("Dimension")
                    Else
                        strDimension = ""
                    End If
                    If IsDBNull(oSQL_dataReader("fk_tblDimensioningID")) = False Then
                        itblDimensiningID = CInt(oSQL_dataReader("fk_tblDimensioningID"))
                    Else
                        itblDimensiningID = -1
                    End If
                    If IsDBNull(oSQL_dataReader("IK")) = False Then
                        bIK = CBool(oSQL_dataReader("IK"))
                    Else
                        bIK = False
                    End If
                    If IsDBNull(oSQL_dataReader("X")) = False Then
                        dX = CDbl(oSQL_dataReader("X"))
                    Else
                        dX = 0
                    End If
                    If IsDBNull(oSQL_dataReader("Adjustment")) = False Then
                        strAusrichtung = CStr(oSQL_dataReader("Adjustment"))
                    Else
                        strAusrichtung = ""
                    End If
                    If IsDBNull(oSQL_dataReader("Enabled")) = False Then
                        bEnabled = CBool(oSQL_dataReader("Enabled"))
                    Else
                        bEnabled = False
                    End If
                    If IsDBNull(oSQL_dataReader("Torque")) = False Then
                        strTorque = CStr(oSQL_dataReader("Torque"))
                    Else
                        strTorque = ""
                    End If
                    If IsDBNull(oSQL_dataReader("Pressure")) = False Then
                        strPressure = CStr(oSQL_dataReader("Pressure"))
                    Else
                        strPressure = ""
                    End If
                    If IsDBNull(oSQL_dataReader("SpindleSpeed")) = False Then
                        strSpindleSpeed = CStr(oSQL_dataReader("SpindleSpeed"))
                    Else
                        strSpindleSpeed = ""
                    End If
                    If IsDBNull(oSQL_dataReader("Transmission")) = False Then
                        strTransmission = CStr(oSQL_dataReader("Transmission"))
                    Else
                        strTransmission = ""
                    End If
                    If IsDBNull(oSQL_dataReader("DirectionOfRotation")) = False Then
                        ' Converted to Integer first, then to the enum, so numeric types other
                        ' than Integer in that column are handled the same way.
                        dorDirectionOfRotation = CType(CInt(oSQL_dataReader("DirectionOfRotation")), enumDirectionOfRotation)
                    Else
                        dorDirectionOfRotation = enumDirectionOfRotation.None
                    End If
                    If IsDBNull(oSQL_dataReader("Gewicht")) = False Then
                        _dblGewicht = CDbl(oSQL_dataReader("Gewicht"))
                    Else
                        _dblGewicht = 0
                    End If
                    If IsDBNull(oSQL_dataReader("StandardPreis")) = False Then
                        _decStandardPreis = CDec(oSQL_dataReader("StandardPreis"))
                    Else
                        _decStandardPreis = 0
                    End If
                    ' DrmD takes its value from the STS2 column, not from a column of its own
                    ' name.
                    If IsDBNull(oSQL_dataReader("STS2")) = False Then
                        strDrmD = CStr(oSQL_dataReader("STS2"))
                    Else
                        strDrmD = ""
                    End If

                    oSQL_dataReader.Close()

                    LoadFromDatabase = True

                End With

            End Using

            SQL_Connection.Close()

        End Using
        ' Rebuilding the file list after the reader and connection are closed means every
        ' successful load, including a reload, points _Files at the files of the current ID.
        _Files = New OBREREN.MediaManagement.MMShared.tool.files.clsToolFile(_Theme)
        _Files.LoadList(_iID, "")
    End Function

    ''' <summary>
    ''' Needs a successful load first, because _Files is created only there. Portrait or landscape
    ''' is chosen from the image shape: an image taller than wide, such as 1414×2000, goes on the
    ''' portrait layout, while a wider or square one goes on the landscape layout.
    ''' </summary>
    Public Function GetDrawingPage() As DevExpress.XtraPrinting.Page
        Dim xr As New xrDrawingLandscape
        Dim xrport As New xrDrawingPortrait
        ' The check is made against the original PNG, but the page is built from FilePNG_PDF
        ' below. A missing original raises ErrorOc with the tool's identifiers and returns Nothing
        ' without touching the stream.
        If _Files.Exists_PNGOrig.Exists = False Then
            Dim event_args As New clsErrorOc
            event_args.Message = "Zeichnung konnte für " & strKTXT & "-" & strMNR & " nicht erstellt werden da kein Original PNG vorhanden ist."
            event_args.Modul = "MMShared"
            event_args.Location = "GetDrawingPage"
            event_args.MNR = strMNR
            event_args.KTXT = KTXT
            event_args.CAD_DocNr = CAD_DocNr
            event_args.tblDocumentID = Me._iID
            RaiseEvent ErrorOc(Me, event_args)
            Return Nothing
        End If
        Try
            Dim img As Image
            ' Reading the stream, creating the document and all other faults are caught below and
            ' reported through ErrorOccurred, and Nothing is returned, so callers must handle a
            ' Nothing page.
            img = Image.FromStream(_Files.FilePNG_PDF.FileStream)

            If img.Height > img.Width Then
                xrport.XrPictureBox1.Image = img
                xrport.CreateDocument()
                ' Only the first page of the generated report is returned, and the report holds
                ' one picture.
                Return xrport.Pages(0)
            End If

            xr.XrPictureBox1.Image = img
            xr.CreateDocument()
            Return xr.Pages(0)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolBase", "GetDrawingPagePortrait", ex, "Beim Erstellen der Zeichnung trat ein Fehler auf."))
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Always builds a portrait page. A wider image is turned first, so a 2000×1414 drawing becomes
    ''' 1414×2000 and fills the portrait layout. A square image is not turned.
    ''' </summary>
    Public Function GetDrawingPagePortrait() As DevExpress.XtraPrinting.Page
        Debug.Print("GetDrawingPagePortrait ")
        Dim xr As New xrDrawingLandscape
        Dim xrport As New xrDrawingPortrait
        If _Files.Exists_PNGOrig.Exists = False Then
            Dim event_args As New clsErrorOc
            event_args.Message = "Zeichnung konnte für " & strKTXT & "-" & strMNR & " nicht erstellt werden da kein Original PNG vorhanden ist."
            event_args.Modul = "MMShared"
            event_args.Location = "GetDrawingPage"
            event_args.MNR = strMNR
            event_args.KTXT = KTXT
            event_args.CAD_DocNr = CAD_DocNr
            event_args.tblDocumentID = Me._iID
            RaiseEvent ErrorOc(Me, event_args)
            Return Nothing
        End If
        Try
            Dim img As Image
            img = Image.FromStream(_Files.FilePNG_PDF.FileStream)

            If img.Width > img.Height Then
                ' Rotate270FlipNone turns the bitmap 270 degrees clockwise, which is 90 degrees
                ' counter-clockwise, and swaps its width and height.
                img.RotateFlip(RotateFlipType.Rotate270FlipNone)
            End If

            xrport.XrPictureBox1.Image = img
            xrport.CreateDocument()
            Return xrport.Pages(0)
        Catch ex As Exception
            Debug.Print("GetDrawingPagePortrait ERROR " & ex.Message & vbNewLine & ex.StackTrace)
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolBase", "GetDrawingPagePortrait", ex, "Beim Erstellen der Zeichnung trat ein Fehler auf."))
            Return Nothing
        End Try

    End Function

    Protected Function PrepPNG_PDF(ByVal Src As MemoryStream) As MemoryStream
        Dim myCallback As System.Drawing.Image.GetThumbnailImageAbort
        Dim myCallback2 As IntPtr
        Try
            Dim img As Bitmap
            Dim r As Rectangle
            Dim g As Graphics

            ' Src must be positioned at image data, because Image.FromStream reads from its
            ' current position.
            Dim srcImage As Image = Image.FromStream(Src)

            Dim h As Integer = srcImage.Height
            Dim w As Integer = srcImage.Width
            ' An alpha of 20 out of 255 makes the watermark text only lightly visible over the
            ' drawing.
            Dim text As System.Drawing.SolidBrush = New SolidBrush(Color.FromArgb(20, Color.Black))
            Dim fontl As Font = New Font("Arial Black", 100, FontStyle.Bold, GraphicsUnit.Pixel)


            Dim fontp As Font = New Font("Arial Black", 74, FontStyle.Bold, GraphicsUnit.Pixel)


            If h > w Then

                ' The thumbnail is forced to exactly 1414×2000, so a source with another aspect
                ' ratio is stretched, for example a 1000×1600 drawing is drawn 1414 wide by 2000
                ' tall.
                r = New Rectangle(0, 0, 1414, 2000)
                img = My.Resources.master_pdf_portrait

                g = Graphics.FromImage(img)
                With g
                    ' GetThumbnailImage is given no abort callback and a zero data pointer, and it
                    ' resizes the image to the target rectangle.
                    Using thumb As Image = srcImage.GetThumbnailImage(1414, 2000, myCallback, myCallback2)
                        .DrawImage(thumb, r)
                    End Using
                    ' The rotation applies only to drawing calls made after it, so the drawing
                    ' above stays upright, and the text coordinates (-500, 900) are in the rotated
                    ' space.
                    .RotateTransform(-40)
                    .DrawString(Chr(169) & " OBREREN Tool Technologies", fontp, text, -500, 900)
                End With

            Else
                ' The landscape path is taken when width is greater than or equal to height, so
                ' square sources use the 2000×1414 landscape master.
                r = New Rectangle(0, 0, 2000, 1414)
                img = My.Resources.master_pdf_landscape
                g = Graphics.FromImage(img)
                With g
                    Using thumb As Image = srcImage.GetThumbnailImage(2000, 1414, myCallback, myCallback2)
                        .DrawImage(thumb, r)
                    End Using
                    ' The landscape watermark uses a different angle and the larger 100-pixel
                    ' font, while the portrait one uses the 74-pixel font.
                    .RotateTransform(-31.3)
                    .DrawString(Chr(169) & " OBREREN Tool Technologies", fontl, text, -300, 1000)
                End With
            End If
            ' Save to a memory stream...

            Dim ms As New System.IO.MemoryStream()
            ' After saving, the stream's position is at the end of the PNG data, so a caller must
            ' seek back to 0 before reading it.
            img.Save(ms, Imaging.ImageFormat.Png)

            ' The graphics, fonts, brush and bitmaps are disposed only on the success path. When
            ' an exception occurs, they are left to the garbage collector.
            g.Dispose()
            fontl.Dispose()
            fontp.Dispose()
            text.Dispose()

            srcImage.Dispose()
            srcImage = Nothing
            img.Dispose()
            img = Nothing
            GC.Collect()
            Return ms
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolComplete", "PrepPNGDrawing", ex, "Beim Erstellen der PNG trat ein Fehler auf."))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the machines that can use this tool by following a chain of inner joins from
    ''' manufacturer through type, specification, specification set and category to the document
    ''' with the current _iID. Each matching combination becomes one clsToolMachineUseWS entry,
    ''' sorted by manufacturer, and the list is empty when nothing is linked or the ID is 0.
    ''' </summary>
    Public Function GetMachineVerwendungWS() As OBREREN.MediaManagement.MMShared.tool.clsDefinition.MachineCompatibilityList(Of clsToolMachineUseWS)
        Dim temp As New OBREREN.MediaManagement.MMShared.tool.clsDefinition.MachineCompatibilityList(Of clsToolMachineUseWS)
        Dim machine As clsToolMachineUseWS

        ' This connection carries no Application Name suffix, unlike the ones in the load and
        ' search methods.
        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)

            SQL_Connection.Open()

            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return temp
            End If

            Using SQL_Command As New SqlClient.SqlCommand("SELECT K.Kategorie, H.Hersteller, T.Typ,S.Spezifikation FROM ((((((((tblHersteller as H " _
                                                          & "INNER JOIN tblHerstellerTyp as HT ON HT.Hersteller = H.tblHerstellerID)  " _
                                                          & "INNER JOIN tblTyp as T On HT.Typ = T.tblTypID) " _
                                                          & "INNER JOIN tblSpezifikationTypHersteller as STH On HT.tblHerstellerTypID = STH.HerstellerTyp) " _
                                                          & "INNER JOIN tblSpezifikation as S On STH.Spezifikation = S.tblSpezifikationID) " _
                                                          & "INNER JOIN tblSpezifikationSetKategorie as SSK On STH.tblSpezifikationTypHerstellerID = SSK.SpezifikationSet) " _
                                                          & "INNER JOIN tblKategorie as K On SSK.Kategorie = K.tblKategorieID) " _
                                                          & "INNER JOIN tblKategorieSetDocument as KSD On SSK.tblSpezifikationSetKategorieID = KSD.KategorieSet) " _
                                                          & "INNER JOIN tblDocument as D On KSD.Document = D.tblDocumentID) " _
                                                          & "Where D.tblDocumentID = @ID order by H.Hersteller", SQL_Connection)
                With SQL_Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                Using data_reader As SqlClient.SqlDataReader = SQL_Command.ExecuteReader

                    With data_reader
                        Do While .Read
                            With data_reader
                                ' The raw reader values are passed to the constructor in the order
                                ' manufacturer, type, specification, category, which differs from
                                ' the column order in the SELECT.
                                machine = New clsToolMachineUseWS(.Item("Hersteller"), .Item("Typ"), .Item("Spezifikation"), .Item("Kategorie"))
                            End With
                            temp.Add(machine)
                        Loop
                    End With

                End Using


            End Using
            SQL_Connection.Close()
        End Using
        Return temp
    End Function

    ''' <summary>
    ''' Runs the same join as GetMachineVerwendungWS but builds text, one line per combination in
    ''' the form "Hersteller - Typ - Spezifikation - Kategorie" followed by a line break. It returns
    ''' an empty string when nothing matches or the connection is not open.
    ''' </summary>
    Public Function GetMachineVerwendung() As String
        Dim temp As String = ""
        Using SQL_Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)

            SQL_Connection.Open()

            If SQL_Connection.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return temp
            End If

            Using SQL_Command As New SqlClient.SqlCommand("SELECT K.Kategorie, H.Hersteller, T.Typ,S.Spezifikation FROM ((((((((tblHersteller as H " _
                                                          & "INNER JOIN tblHerstellerTyp as HT ON HT.Hersteller = H.tblHerstellerID)  " _
                                                          & "INNER JOIN tblTyp as T On HT.Typ = T.tblTypID) " _
                                                          & "INNER JOIN tblSpezifikationTypHersteller as STH On HT.tblHerstellerTypID = STH.HerstellerTyp) " _
                                                          & "INNER JOIN tblSpezifikation as S On STH.Spezifikation = S.tblSpezifikationID) " _
                                                          & "INNER JOIN tblSpezifikationSetKategorie as SSK On STH.tblSpezifikationTypHerstellerID = SSK.SpezifikationSet) " _
                                                          & "INNER JOIN tblKategorie as K On SSK.Kategorie = K.tblKategorieID) " _
                                                          & "INNER JOIN tblKategorieSetDocument as KSD On SSK.tblSpezifikationSetKategorieID = KSD.KategorieSet) " _
                                                          & "INNER JOIN tblDocument as D On KSD.Document = D.tblDocumentID) " _
                                                          & "Where D.tblDocumentID = @ID order by H.Hersteller", SQL_Connection)
                With SQL_Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iID
                End With

                Using data_reader As SqlClient.SqlDataReader = SQL_Command.ExecuteReader

                    With data_reader
                        Do While .Read
                            ' ToString turns a NULL column into an empty part, so a missing type
                            ' still keeps its separators, for example "A -  - C - D".
                            temp &= .Item("Hersteller").ToString & " - " & .Item("Typ").ToString & " - " & .Item("Spezifikation").ToString & " - " & .Item("Kategorie").ToString & vbNewLine
                        Loop
                    End With

                End Using

            End Using
            SQL_Connection.Close()

        End Using
        Return temp
    End Function

#End Region

    ''' <summary>
    ''' Resets only the error text and the ID. Loaded fields and _Files keep their values, and a
    ''' later Refresh or parameterless reload returns False because the ID is 0.
    ''' </summary>
    Public Overridable Sub Clear()
        _strErr = ""
        _iID = 0
    End Sub

    Protected Enum EnumFileAttributes
        LastAccessTime
        LastWriteTime
        CreationTime
    End Enum

End Class
