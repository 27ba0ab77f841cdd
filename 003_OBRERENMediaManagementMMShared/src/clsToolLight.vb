' Holds a light, read-only view of one tool record from tblDocument, loaded either by its id or by
' its MNR. Each Load clears the fields with ClearMe and then fills them from the first reader row
' through ReadSql. RefreshToolGroupAllocation, Parse and ParseLokal fill _dtToolSTS with the
' article rows for the stored MNR. They pass those rows, together with candidate allocation rows,
' to the shared parser, and the row index it returns picks the match. Load must run first, because
' the STS lookup searches by _strMNR and the refresh compares against _iID and _dtCreated.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports OBREREN.Global.ToolBox.Dorveren
Imports OBREREN.Global.ToolBox.Dorveren.Geben
Imports OBREREN.Global.ToolBox.Dorveren.Artikel
Imports System.Data.SqlClient

''' <summary>
''' The empty namespace and the name "tool" fix the serialized element names so they do not depend
''' on the class name.
''' </summary>
<DataContractAttribute(Namespace:="", name:="tool")>
Public Class clsToolLight
    ''' <summary>
    ''' Holds the article rows for this tool's MNR, filled by LoadSTS or ParseLokal; the allocation
    ''' refresh reads STS1 from the first row only.
    ''' </summary>
    Private _dtToolSTS As New dsArtikel.tblArtikelDataTable
    Private _strMNR As String = "", _strKTXT As String = ""
    Private _strDocument As String = "", _strComment As String = "", _strDesc3 As String = "", _strDoc2 As String = ""
    Private _dX As Double = 0
    Private _dtCreated As Date
    ''' <summary>
    ''' A value of -1 means no record is loaded, and ReadSql reports success only when the loaded id
    ''' is above -1.
    ''' </summary>
    Private _iID As Integer = -1 '<< Primary Key
    ''' <summary>
    ''' Comes from the record's ToolDirection column and falls back to None when that column is
    ''' null.
    ''' </summary>
    Private enutdDirection As enumToolDirection = enumToolDirection.None

    ''' <summary>
    ''' The setter is empty, so assigning MNR, including during deserialization, leaves the loaded
    ''' value unchanged; the same holds for KTXT and ToolID.
    ''' </summary>
    <DataMemberAttribute(Name:="toolId")>
    Public Property MNR() As String
        Get
            Return _strMNR
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <DataMemberAttribute(Name:="ArticleNo")>
    Public Property KTXT() As String
        Get
            Return _strKTXT
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    Public ReadOnly Property Doc2() As String
        Get
            Return _strDoc2
        End Get
    End Property
    Public ReadOnly Property X() As Double
        Get
            Return _dX
        End Get
    End Property
    Public ReadOnly Property Document() As String
        Get
            Return _strDocument
        End Get
    End Property
    Public ReadOnly Property Comment() As String
        Get
            Return _strComment
        End Get
    End Property
    Public ReadOnly Property Desc3() As String
        Get
            Return _strDesc3
        End Get
    End Property
    Public ReadOnly Property ToolDirection() As enumToolDirection
        Get
            Return enutdDirection
        End Get
    End Property

    <DataMemberAttribute(Name:="id")>
    Public Property ToolID() As Integer
        Get
            Return _iID
        End Get

        Set(ByVal value As Integer)

        End Set

    End Property
    ''' <summary>
    ''' Read from the Created column, and the allocation refresh compares it with a group's
    ''' blacklist date.
    ''' </summary>
    Public ReadOnly Property Created() As Date
        Get
            Return _dtCreated
        End Get
    End Property

    ''' <summary>
    ''' Leaves the defaults in place, so ToolID stays -1 until Load is called.
    ''' </summary>
    Public Sub New()
        'Nothing to do. 
    End Sub
    ''' <summary>
    ''' The Load result is discarded here, so callers must check ToolID &lt;&gt; -1 to learn whether
    ''' a row was found.
    ''' </summary>
    Public Sub New(ByVal ID As Integer)
        Load(ID)
    End Sub

    ''' <summary>
    ''' Returns False when the connection does not open or no row matches; the fields are cleared
    ''' beforehand either way, so a failed load leaves an empty tool.
    ''' </summary>
    Public Function Load(ByVal ID As Integer) As Boolean
        Dim LoadTool As Boolean = False

        ClearMe()

        ' The Application Name appended to the connection string tags these sessions on the server
        ' side.
        Using ConnToolSql As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolLight'")
            ConnToolSql.Open()
            If ConnToolSql.State <> ConnectionState.Open Then Return False
            Using SelectRowCmd As New SqlCommand("Select * from tblDocument where tblDocumentID=@ToolID", ConnToolSql)
                With SelectRowCmd
                    .Parameters.Add("ToolID", SqlDbType.Int)
                    .Parameters("ToolID").Value = ID
                End With
                Using SelectTool As SqlDataReader = SelectRowCmd.ExecuteReader
                    ' The return value of Read is not checked; ReadSql uses HasRows instead, so an
                    ' empty result yields False.
                    SelectTool.Read()
                    LoadTool = ReadSql(SelectTool)
                    SelectTool.Close()
                End Using
            End Using
            ConnToolSql.Close()
        End Using

        'Return 
        Return LoadTool

    End Function
    ''' <summary>
    ''' Works like the id overload but matches on the MNR column; if several rows share an MNR, only
    ''' the first row read is used.
    ''' </summary>
    Public Function Load(ByVal MNR As String) As Boolean
        Dim LoadTool As Boolean = False

        ClearMe()

        Using ConnToolSql As New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolLight'")
            ConnToolSql.Open()
            If ConnToolSql.State <> ConnectionState.Open Then Return False
            Using SelectRowCmd As New Data.SqlClient.SqlCommand("Select * from tblDocument where MNR=@MNR", ConnToolSql)
                With SelectRowCmd
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = MNR
                End With

                Using SelectTool As SqlDataReader = SelectRowCmd.ExecuteReader
                    SelectTool.Read()
                    LoadTool = ReadSql(SelectTool)
                    SelectTool.Close()
                End Using
            End Using
            ConnToolSql.Close()
        End Using

        'Return 
        Return LoadTool
    End Function
    ''' <summary>
    ''' Copies the current reader row into the fields, turning null text columns into "", a null
    ''' direction into None and a null X into 0. Returns True only when rows exist and the id is
    ''' above -1.
    ''' </summary>
    Private Function ReadSql(ByVal SelectTool As SqlDataReader) As Boolean
        Dim blnResult As Boolean = False

        With SelectTool
            If .HasRows = False Then Return False

            ' The id column is read without a null check.
            _iID = .Item("tblDocumentId")
            If _iID > -1 Then blnResult = True

            If Not (IsDBNull(.Item("MNR"))) Then _strMNR = .Item("MNR") Else _strMNR = ""
            If Not (IsDBNull(.Item("KTXT"))) Then _strKTXT = .Item("KTXT") Else _strKTXT = ""
            If Not (IsDBNull(.Item("Document"))) Then _strDocument = .Item("Document") Else _strDocument = ""
            If Not (IsDBNull(.Item("Comment"))) Then _strComment = .Item("Comment") Else _strComment = ""
            If Not (IsDBNull(.Item("Description3"))) Then _strDesc3 = .Item("Description3") Else _strDesc3 = ""
            If Not (IsDBNull(.Item("Document2"))) Then _strDoc2 = .Item("Document2") Else _strDoc2 = ""
            ' With Option Strict Off, the column value is converted to the enum at run time.
            If Not (IsDBNull(.Item("ToolDirection"))) Then enutdDirection = .Item("ToolDirection") Else enutdDirection = enumToolDirection.None
            If Not (IsDBNull(.Item("X"))) Then _dX = .Item("X") Else _dX = 0


            ' Created is also read without a null check, unlike the optional columns above.
            _dtCreated = .Item("Created")
        End With

        'Return Result
        Return blnResult
    End Function

    ''' <summary>
    ''' Check whether, based on material number, this tool does agree to an
    ''' existing group allocation Tool/Cut/Program in teh Katakog database
    ''' if not (and ToolCorrection is requested), this will add the tool to the allocationtable
    ''' for SD-fertigfahrten
    ''' </summary>
    ''' <param name="ReturnErrStr">Reserved, currently not evaluated</param>
    ''' <param name="ForGroupIDOnly">If other then -1 then only this groupID will be corrected, if -1 then all tool/group/cut/program results will be corrected</param>
    ''' <returns>Object holding the matching group/STS allocation records</returns>
    Public Function RefreshToolGroupAllocation(Optional ReturnErrStr As Boolean = False, Optional ForGroupIDOnly As Integer = -1, Optional OnlyForBlacklistedGroups As Boolean = False, Optional ToolsCreatedSinceLastBlacklistDate As Boolean = False) As RefreshToolGroupAllocationReturnObject
        '
        ' Tool/Cut/Program should be ok and agree with the group/tool/cut/program search.
        Dim Result As New RefreshToolGroupAllocationReturnObject
        Dim RecordCount As Integer = 0
        ' Receives the distinct group and category-type pairs allocated to this tool's STS1; every
        ' pair is then checked and parsed on its own.
        Dim tblAvailableGroups As New DataTable
        Dim Allocation As Integer = -1
        '
        Dim GroupMed As New clsGroupMed
        ' The same list object is assigned to Result right away, so even the early returns hand
        ' back an empty list rather than Nothing.
        Dim listGroupSTSAllocationDataRecord As New List(Of clsGroupSTSAllocationDataRecord) '<< Extend this for every entry inside the database!
        Dim Parsed As Integer = -1
        Dim GroupSTSAllocationDataRecord As clsGroupSTSAllocationDataRecord
        '
        Dim strSelect As String = "Select Distinct GSA.fk_tblGroupID,K.Typ from tblGroupSTSAllocation as GSA " &
                                  "inner join tblKategorie AS K ON K.tblKategorieID = GSA.fk_tblKategorieID " &
                                  "where GSA.STS1=@STS1"
        Result.GroupSTSAllocationRecord = listGroupSTSAllocationDataRecord
        '
        Call LoadSTS()
        '
        If _dtToolSTS.Rows.Count = 0 Then
            ' Without article rows there is no STS1 to look up, so an empty result is returned
            ' after the message.
            MsgBox("Keine STS Zuordnung für RefreshToolGroupAllocation vorhanden " & _strMNR)
            Return Result
        End If
        '
        Dim ConnToolSql As SqlConnection
        '
        Using dtAllocation As New DataTable
            Try

                ' The connection is created outside a Using block, so the Finally block below
                ' disposes it even when an early Return leaves the Try.
                ConnToolSql = New SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
                ConnToolSql.Open()
                If ConnToolSql.State <> ConnectionState.Open Then
                    MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return Result
                End If
                '
                ' Group SQL
                If OnlyForBlacklistedGroups = True Then
                    ' Both variants keep only groups whose BlacklistDate differs from the fixed
                    ' date parameter, but only this one selects G.BlacklistDate, which the loop
                    ' reads when both flags are set.
                    If ToolsCreatedSinceLastBlacklistDate = True Then
                        '
                        ' Only Groups that are blacklisted, with their blacklistdate, plus the Tool/Cut/Program
                        strSelect = "Select Distinct GSA.fk_tblGroupID,K.Typ,G.BlacklistDate from tblGroupSTSAllocation as GSA " &
                                    "inner join tblKategorie AS K ON K.tblKategorieID = GSA.fk_tblKategorieID " &
                                    "inner join tblGroup as G on G.tblGroupID=GSA.fk_tblGroupID " &
                                    "where GSA.STS1=@STS1 and G.BlacklistDate<>@BlacklistDate"
                    Else
                        '
                        ' Only Groups that are blacklisted plus the Tool/Cut/Program
                        strSelect = "Select Distinct GSA.fk_tblGroupID,K.Typ from tblGroupSTSAllocation as GSA " &
                                    "inner join tblKategorie AS K ON K.tblKategorieID = GSA.fk_tblKategorieID " &
                                    "inner join tblGroup as G on G.tblGroupID=GSA.fk_tblGroupID " &
                                    "where GSA.STS1=@STS1 and G.BlacklistDate<>@BlacklistDate"
                    End If
                End If
                '
                ' Read all group/tool/cut/program
                Using cmdSTSTyp As New SqlCommand(strSelect, ConnToolSql)
                    With cmdSTSTyp
                        ' Both parameters are always added, so the same command text works for the
                        ' default query, which has no BlacklistDate placeholder.
                        .Parameters.Add("STS1", SqlDbType.NVarChar).Value = _dtToolSTS.Rows(0).Item("STS1").ToString.Trim
                        .Parameters.Add("BlacklistDate", SqlDbType.DateTime).Value = New Date(2004, 1, 1)
                    End With
                    Using ODBCTypToolReader As New SqlDataAdapter(cmdSTSTyp)
                        ODBCTypToolReader.Fill(tblAvailableGroups)
                    End Using
                End Using
                '
                'tblAvailableGroups holds all entries in the database referencing this STS1 in tblGroupSTSAllocation 'All possible allocations
                '
                ' loop thru all Group/Tool/Cut/Program in groupsts1allocation
                For Each rowAllocation As DataRow In tblAvailableGroups.Rows
                    '
                    ' If this is only for a single group then okay
                    If ForGroupIDOnly <> -1 Then
                        ' Skips every group except the requested one; the comparison is late-bound
                        ' on the row value.
                        If rowAllocation.Item("fk_tblGroupID") <> ForGroupIDOnly Then GoTo NextGroupCheck
                    End If
                    '
                    ' If this is only for blacklisted groups then check blacklist date against tool creation date
                    ' Do not do anything if the group is blacklisted after the tool used to be within
                    '
                    If OnlyForBlacklistedGroups = True And ToolsCreatedSinceLastBlacklistDate = True Then
                        ' Skips a group whose blacklist date is later than the tool's creation
                        ' date. For example, a tool created before the group's blacklist date is
                        ' left untouched for that group.
                        If rowAllocation.Item("BlackListDate") > _dtCreated Then GoTo NextGroupCheck
                    End If
                    '
                    ' Only correct the allocation if it is not within the blacklist.
                    '
                    If GroupMed.Load(rowAllocation.Item("fk_tblGroupID")) = False Then
                        MessageBox.Show("Gruppe konnte für RefreshToolGroupAllocation nicht geladen werden.")
                        GoTo NextGroupCheck
                    End If
                    ' A tool whose id appears in the group's STS blacklist gets no allocation
                    ' record for that group.
                    If GroupMed.STSAllocationBlackList.Exists(_iID) = True Then
                        ' tool not allowed within this group
                        GoTo NextGroupCheck
                    End If
                    '
                    ' Load Sql entry of tblGroupSTSAllocationwithin currently processed group
                    '
                    Using cmdSelect1 As New SqlCommand("Select * from tblGroupSTSAllocation as GSA inner join tblKategorie AS K ON K.tblKategorieID = GSA.fk_tblKategorieID " _
                                                     & " where GSA.STS1=@STS1 and GSA.fk_tblGroupID=@GroupID and K.Typ=@Typ", ConnToolSql)
                        With cmdSelect1
                            .Parameters.Add("STS1", SqlDbType.NVarChar)
                            .Parameters("STS1").Value = _dtToolSTS.Rows(0).Item("STS1").ToString.Trim
                            .Parameters.Add("GroupID", SqlDbType.Int)
                            .Parameters("GroupID").Value = rowAllocation.Item("fk_tblGroupID")
                            .Parameters.Add("Typ", SqlDbType.Int)
                            .Parameters("Typ").Value = rowAllocation.Item("Typ")
                        End With
                        Using dbAdapterSTS As New SqlDataAdapter(cmdSelect1)
                            ' dtAllocation is reused across iterations; clearing its rows first
                            ' means the parser sees only the current group's and type's
                            ' candidates.
                            dtAllocation.Rows.Clear()
                            dbAdapterSTS.Fill(dtAllocation)
                        End Using
                    End Using
                    '
                    ' Check whether current Document fits to one of the multiple parsing pathways
                    '
                    Parsed = Params.Parser.Parser.ParseTables(_dtToolSTS, dtAllocation)
                    '
                    ' This is the returnobject
                    If Parsed <> -1 Then
                        '
                        ' We have a hit
                        GroupSTSAllocationDataRecord = New clsGroupSTSAllocationDataRecord(dtAllocation.Rows(Parsed).Item("tblGroupSTSAllocationID"), Me)
                        listGroupSTSAllocationDataRecord.Add(GroupSTSAllocationDataRecord)
                    End If
' This is the jump target for every skipped group, so the loop moves on to the next pair.
NextGroupCheck:
                Next
                '
                ConnToolSql.Close()
            Finally
                If Not ConnToolSql Is Nothing Then ConnToolSql.Dispose()
            End Try
        End Using
        '
        Result.GroupSTSAllocationRecord = listGroupSTSAllocationDataRecord
        '
        Return Result
    End Function
    ''' <summary>
    ''' Reloads the article rows from the search on every call, then returns the parser's row index
    ''' into TabletoParse or -1.
    ''' </summary>
    Public Function Parse(ByVal TabletoParse As DataTable) As Integer
        Dim Count As Integer = -1
        Call LoadSTS()
        Count = Params.Parser.Parser.ParseTables(_dtToolSTS, TabletoParse)
        Return Count
    End Function
    ''' <summary>
    ''' Takes the article rows from clsTool.LoadSTSLokal instead of the database search and replaces
    ''' _dtToolSTS with them before parsing.
    ''' </summary>
    Public Function ParseLokal(ByVal TabletoParse As DataTable) As Integer
        Dim Count As Integer = -1
        _dtToolSTS = clsTool.LoadSTSLokal(_strMNR)
        Count = Params.Parser.Parser.ParseTables(_dtToolSTS, TabletoParse)
        Return Count
    End Function

    ''' <summary>
    ''' Replaces _dtToolSTS with the search result for the stored MNR and always returns True,
    ''' whatever the search finds.
    ''' </summary>
    Private Function LoadSTS() As Boolean
        Dim blnResult As Boolean = False
        Dim DorverenDBTool As New OBREREN.Global.ToolBox.Dorveren.Artikel.DorverenArtikel(Global.OBREREN.Global.ToolBox.Dorveren.DorverenDefinition.Company.OBREREN, modObjects.AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection & ";Application Name='MMShared - clsToolLight'")

        '<< Fill DataRecord
        'Use ConnectioString from DorverenDB to read out the values within tblArtikel Table
        _dtToolSTS = DorverenDBTool.Search(Global.OBREREN.Global.ToolBox.Dorveren.DorverenDefinition.Artikel_Search.SearchForMNR, _strMNR)

        blnResult = True

        'Return  
        Return blnResult
    End Function
    ''' <summary>
    ''' Sets _dX to -1, whereas ReadSql uses 0 for a null X; _dtCreated and the tool direction are
    ''' not reset here.
    ''' </summary>
    Private Sub ClearMe()
        _dtToolSTS.Rows.Clear()
        _dX = -1
        _iID = -1
        _strComment = ""
        _strDesc3 = ""
        _strDoc2 = ""
        _strDocument = ""
        _strKTXT = ""
        _strMNR = ""
    End Sub

End Class
