' Extends the base group with the machines assigned to it. LoadList reads the group's machine rows
' from the database into a table, loads each row as a machine spec into a collection sorted by
' spec ID, and loads the group's STS allocation alongside. Machines are added by inserting a link
' row and reloading. An optional actualisation then runs the allocation analyzer over the tool
' list and adds or removes tools on each machine to match the analyzer's result for this group.
' The same analyzer also serves the preview path, which attaches a Finished handler to show its
' result. Loading, deleting, adding machines and starting an analysis all stop early while the
' group ID is -1.
Imports OBREREN.MediaManagement.MMShared.tool
Imports System.Data.SqlClient

Public Class clsGroup
    Inherits clsGroupMed

#Region "Private Member"

    ''' <summary>
    ''' Machine specs keyed by tblSpezifikationTypHerstellerID and rebuilt from _dtMachineList by
    ''' LoadCollection. The SortedList keeps iteration in ascending ID order, and a duplicate ID in
    ''' the table would make Add throw.
    ''' </summary>
    Private _colMachine As New SortedList(Of Integer, clsMachineSpec)
    ''' <summary>
    ''' Raw result of the machine query in LoadList, with columns taken from its SELECT. delete uses
    ''' its row count to refuse deleting a group that still has machines.
    ''' </summary>
    Private _dtMachineList As New DataTable("GroupMachines")
    ''' <summary>
    ''' Loaded with the group ID in LoadList, cleared in ClearMe, and deleted before the group row
    ''' in delete.
    ''' </summary>
    Private _gaGroupSTSAllocation As New clsGroupSTSAllocation()
    ''' <summary>
    ''' Shared by ShowToolSTSAllocation and MachineActualisation. Its Finished event is attached and
    ''' detached by hand, only for the preview path.
    ''' </summary>
    Private WithEvents _AlocationAnalyzer As New clsToolListAnalyzeMachineAllocation

#End Region

#Region "Public Property"

    Public ReadOnly Property GroupSTSAllocation As clsGroupSTSAllocation
        Get
            Return _gaGroupSTSAllocation
        End Get
    End Property

    ''' <summary>
    ''' Assigning a table replaces the one LoadList clears and fills, so the caller's table receives
    ''' the next reload.
    ''' </summary>
    Public Property MachineList As DataTable
        Get
            Return _dtMachineList
        End Get
        Set(value As DataTable)
            _dtMachineList = value
        End Set
    End Property

#End Region

#Region "Constructor / Destructor"

    ''' <summary>
    ''' The base constructor runs first. LoadList only does work if the base has already set a group
    ''' ID other than -1.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadList()
    End Sub

#End Region

#Region "Public Function & Sub"

    ''' <summary>
    ''' Returns True only after the group row is deleted. It stays False when the group ID is -1,
    ''' when machines are still assigned, or when the connection is not open. The list is reloaded
    ''' first so the machine check reflects the current database.
    ''' </summary>
    Public Function delete() As Boolean
        Dim ReturnValue As Boolean = False
        Dim MySettings As clsMyAppSettings = AppSettings.NativSettingsObject
        If _iGroupID = -1 Then Exit Function
        LoadList()
        If _dtMachineList.Rows.Count > 0 Then
            MessageBox.Show("Eine Gruppe mit zugeordneten Maschinen kann nicht gelöscht werden.")
            Exit Function
        End If
        Using cnn As New SqlConnection(MySettings.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroup'")
            cnn.Open()
            If cnn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' The allocation is deleted before the group row and is not passed this connection.
            _gaGroupSTSAllocation.delete()
            Using cmd As New SqlClient.SqlCommand("delete from tblGroup where tblGroupID=@GroupID", cnn)
                With cmd
                    .Parameters.Add("GroupID", SqlDbType.Int)
                    .Parameters("GroupID").Value = _iGroupID
                End With
                cmd.ExecuteNonQuery()
            End Using
            cnn.Close()
        End Using
        ' Empties the machine table and the allocation once the group row is gone.
        ClearMe()
        ReturnValue = True
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Handles the base class's Reload event, so any reload raised by the base also refreshes the
    ''' machines; AddMachine calls it directly too.
    ''' </summary>
    Private Sub ReloadMe() Handles Me.Reload
        LoadList()
    End Sub

    ''' <summary>
    ''' The base load must succeed first. Otherwise False is returned and the machine list is left
    ''' as it was.
    ''' </summary>
    Public Overloads Overrides Function Load() As Boolean
        Load = False
        If MyBase.Load = False Then Exit Function
        Return LoadList()
    End Function

    Public Overloads Overrides Function Load(ByVal GroupIDLoad As Integer) As Boolean
        Load = False
        If MyBase.Load(GroupIDLoad) = False Then Exit Function
        Return LoadList()
    End Function

    ''' <summary>
    ''' Returns True only when the query ran. After a successful fill, the STS allocation and
    ''' _colMachine are refreshed from the new rows. A group ID of -1 or a closed connection returns
    ''' False and keeps the previous data.
    ''' </summary>
    Private Function LoadList() As Boolean
        LoadList = False
        Dim MySettings As clsMyAppSettings = AppSettings.NativSettingsObject
        If _iGroupID = -1 Then Exit Function
        Using cnn As New SqlConnection(MySettings.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsGroup'")
            cnn.Open()
            If cnn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' Joins manufacturer, type and specification through tblGroupMachines, so each row is
            ' one spec linked to this group. LoadCollection keys on the
            ' tblSpezifikationTypHerstellerID column.
            Using cmd As New SqlClient.SqlCommand("SELECT H.tblHerstellerID, H.Hersteller, HT.tblHerstellerTypID, T.Typ, T.tblTypID, S.Spezifikation, STH.tblSpezifikationTypHerstellerID FROM tblHersteller AS H INNER JOIN tblHerstellerTyp AS HT ON H.tblHerstellerID = HT.Hersteller INNER JOIN tblTyp AS T ON HT.Typ = T.tblTypID INNER JOIN tblSpezifikationTypHersteller AS STH ON STH.HerstellerTyp = HT.tblHerstellerTypID INNER JOIN tblSpezifikation AS S ON STH.Spezifikation = S.tblSpezifikationID inner join tblGroupMachines as G on G.SpezifikationTypHersteller=STH.tblSpezifikationTypHerstellerID where G.GroupID=@GID", cnn)
                With cmd
                    .Parameters.Add("GID", SqlDbType.Int)
                    .Parameters("GID").Value = _iGroupID
                End With
                Using sqlada As New SqlDataAdapter(cmd)
                    ' Fill appends to existing rows, so the old rows are cleared first. The
                    ' columns stay, which keeps the table's schema across reloads.
                    _dtMachineList.Rows.Clear()
                    sqlada.Fill(_dtMachineList)

                    _gaGroupSTSAllocation.Load(GroupID)
                    LoadCollection()
                    LoadList = True
                End Using
            End Using
            cnn.Close()
        End Using
    End Function

    ''' <summary>
    ''' Loads one clsMachineSpec per row in parallel. Specs whose Load fails are left out, so the
    ''' collection can hold fewer entries than the table. SyncLock is needed because SortedList is
    ''' not thread-safe; the sorted keys give ID order whatever order the threads finish in.
    ''' </summary>
    Private Sub LoadCollection()
        _colMachine.Clear()
        Parallel.ForEach(Of DataRow)(_dtMachineList.AsEnumerable, Sub(r)
                                                                      Dim newMachine As New clsMachineSpec("de")
                                                                      If newMachine.Load(r("tblSpezifikationTypHerstellerID")) Then
                                                                          SyncLock _colMachine
                                                                              _colMachine.Add(r("tblSpezifikationTypHerstellerID"), newMachine)
                                                                          End SyncLock
                                                                      End If
                                                                  End Sub)

    End Sub

#Region "GroupBlackList"

    ''' <summary>
    ''' Returns True if any machine has any blacklisted document allocated. Each hit shows its own
    ''' message unless silent is set; for example, two machines holding the same blacklisted tool
    ''' give two messages and True.
    ''' </summary>
    Public Function CheckBlacklisting(Optional ByVal silent As Boolean = False) As Boolean
        Dim ReturnValue As Boolean = False
        _STSAllocationBlackList.Load()
        For Each CurrentMachine As clsMachineSpec In _colMachine.Values
            For Each BlackDatabaseTool As dsGroupSTSAllocationBlackList.GroupSTSAllocationBlackListRow In _STSAllocationBlackList.BlackList.Rows
                If CurrentMachine.CheckToolIsAllocated(BlackDatabaseTool.fk_tblDocumentID) Then
                    If silent = False Then MessageBox.Show("Werkzeug " & BlackDatabaseTool.MNR & " - " & BlackDatabaseTool.KTXT & " ist in der Blacklist und muss aus der Maschine & " & CurrentMachine.FriendlyName & " entfernt werden.")
                    ReturnValue = True
                End If
            Next
        Next
        Return ReturnValue
    End Function

#End Region

#Region "GroupSTSAllocation"

    ''' <summary>
    ''' Removing the handler before adding it leaves exactly one attached across repeated calls. It
    ''' is detached again only if no analysis started and none is running; if another analysis is
    ''' already running, it stays so the preview opens when that one finishes.
    ''' </summary>
    Public Function ShowToolSTSAllocation() As Boolean
        RemoveHandler _AlocationAnalyzer.Finished, AddressOf AnalyzePreview
        AddHandler _AlocationAnalyzer.Finished, AddressOf AnalyzePreview
        If Not LoadToolSTSAllocation(False) AndAlso Not _AlocationAnalyzer.IsRunning Then RemoveHandler _AlocationAnalyzer.Finished, AddressOf AnalyzePreview
    End Function

    ''' <summary>
    ''' Builds the tool list, restricted to tools created before BlacklistDate when the flag is set
    ''' and otherwise using the default list with Date.MinValue. It then queues every tblDocumentID
    ''' for the analyzer and starts it. Returns False if an analysis is already running or the group
    ''' ID is -1.
    ''' </summary>
    Private Function LoadToolSTSAllocation(ByVal FilterToolsCreatedBeforBlacklistDate As Boolean) As Boolean
        If _AlocationAnalyzer.IsRunning Then MessageBox.Show("Es läuft bereits eine Analyse.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Function
        ' The previous result is cleared before each run, so readers of Result see only this run's
        ' groups.
        _AlocationAnalyzer.Result.Clear()
        Dim ToolList As clsToolList
        If FilterToolsCreatedBeforBlacklistDate Then
            ToolList = New clsToolList(MMShared.ListTyp.FilterCreatedBefore, MMShared.DocumentReturnSelection.Drawing, BlacklistDate)
        Else
            ToolList = New clsToolList(MMShared.ListTyp.Default, MMShared.DocumentReturnSelection.Drawing, Date.MinValue)
        End If
        ToolList.Load()
        LoadToolSTSAllocation = False
        ' This check comes after ToolList.Load, so for a group ID of -1 the list is loaded but
        ' nothing is analyzed.
        If _iGroupID = -1 Then Exit Function
        _AlocationAnalyzer.GroupID = _iGroupID
        Dim QueueTools As New Queue(Of Integer)
        For Each RowTool As DataRow In ToolList.ToolList.Rows
            QueueTools.Enqueue(RowTool("tblDocumentID"))
        Next
        _AlocationAnalyzer.Tools = QueueTools
        _AlocationAnalyzer.Analyze()
        Return True
    End Function

#End Region
#Region "Machine functions"

    ''' <summary>
    ''' The reload after the insert attempt runs whether the insert succeeded or not, so _colMachine
    ''' holds the new spec before MachineActualisation filters on its ID. A failed insert shows the
    ''' error and returns False.
    ''' </summary>
    Private Function AddMachine(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
        AddMachine = False
        If _iGroupID = -1 Then Exit Function
        Using cnn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsGroupBase'")
            cnn.Open()
            If cnn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using cmd As New SqlClient.SqlCommand("insert into tblGroupMachines (SpezifikationTypHersteller,GroupID) Values (@STHID,@GroupID)", cnn)
                With cmd
                    .Parameters.Add("GroupID", SqlDbType.Int)
                    .Parameters("GroupID").Value = _iGroupID
                    .Parameters.Add("STHID", SqlDbType.Int)
                    .Parameters("STHID").Value = tblSpezifikationTypHerstellerID
                End With
                Try
                    cmd.ExecuteNonQuery()
                    AddMachine = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
            cnn.Close()
        End Using
        ReloadMe()
    End Function

    ''' <summary>
    ''' The spec is created from the dialog's manufacturer, type and specification; a return of -1
    ''' means none was created. A test load confirms the spec is readable before it is linked, and
    ''' actualisation is limited to that spec.
    ''' </summary>
    Public Sub AddNewMachineSpec(ByVal Actualisation As Boolean)
        Dim dlg As New dlgMachineAdd
        Dim tblSpezifikationTypHerstellerID As Integer = -1
        Dim TestMachineSpec As New clsMachineSpec("de")
        With dlg
            If .ShowDialog = DialogResult.OK Then
                tblSpezifikationTypHerstellerID = clsMachineSpec.Add(.tblHerstellerID, .tblTypID, .tblSpezifikationID)
                If tblSpezifikationTypHerstellerID = -1 Then Exit Sub
                If TestMachineSpec.Load(tblSpezifikationTypHerstellerID) = False Then Exit Sub
                AddMachine(tblSpezifikationTypHerstellerID)
                If Actualisation Then
                    MachineActualisation(tblSpezifikationTypHerstellerID)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Links a spec chosen in the dialog, after a test load confirms it can be read.
    ''' </summary>
    Public Sub AddExistingMachineSpec(ByVal Actualisation As Boolean)
        Dim dlg As New dlgMachineSelect
        Dim TestMachineSpec As New clsMachineSpec("de")
        With dlg
            If .ShowDialog = DialogResult.OK Then
                If TestMachineSpec.Load(.tblSpezifikationTypHerstellerID) = False Then Exit Sub
                AddMachine(.tblSpezifikationTypHerstellerID)
                If Actualisation Then
                    MachineActualisation(.tblSpezifikationTypHerstellerID)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The source spec must load before the dialog opens. Its suggestions are allocated to the new
    ''' target spec before the target is linked to this group.
    ''' </summary>
    Public Sub CopyExistingMachineSpec(ByVal tblSpezifikationTypHerstellerID As Integer, ByVal Actualisation As Boolean)
        Dim dlg As New dlgMachineAdd
        Dim SourceMachineSpec As New clsMachineSpec("de")
        Dim TargetMachineSpec As New clsMachineSpec("de")
        Dim TargetSpecID As Integer = -1
        If SourceMachineSpec.Load(tblSpezifikationTypHerstellerID) = False Then Exit Sub
        With dlg
            If .ShowDialog = DialogResult.OK Then
                TargetSpecID = clsMachineSpec.Add(.tblHerstellerID, .tblTypID, .tblSpezifikationID)
                If TargetSpecID = -1 Then Exit Sub
                If TargetMachineSpec.Load(TargetSpecID) = False Then Exit Sub
            End If
        End With
        ' Catches a cancelled dialog, which leaves TargetSpecID at -1.
        If TargetSpecID = -1 Then Exit Sub
        For Each CurrentSuggestion As clsSuggestionBase In SourceMachineSpec.Suggestions.Suggestions.Values
            CurrentSuggestion.AllocateMachineSuggestion(TargetSpecID)
        Next

        AddMachine(TargetSpecID)
        If Actualisation Then
            MachineActualisation(TargetSpecID)
        End If

    End Sub

    ''' <summary>
    ''' With the default -1, every machine is updated and LastActualisationDate is stamped and
    ''' saved. With a specific ID, only that machine is updated and no date is stamped. The analysis
    ''' filters tools by the blacklist date, and exactly one group must be in the result; its
    ''' container is read by Me.Name.
    ''' </summary>
    Public Sub MachineActualisation(Optional ByVal tblSpezifikationTypHerstellerID As Integer = -1)
        Dim ToolAdded As Boolean = False

        Call LoadToolSTSAllocation(True)

        If _AlocationAnalyzer.Result.Count <> 1 Then
            MessageBox.Show("Keine ausgewerteten STS Datensätze zum aktualisieren vorhanden.")
            Exit Sub
        End If

        Dim GR As clsGroupToolSTSAllocationContainer = _AlocationAnalyzer.Result(Me.Name)
        For Each CurrentMachine As clsMachineSpec In _colMachine.Values
            If tblSpezifikationTypHerstellerID <> -1 AndAlso CurrentMachine.SpezifikationTypHerstellerID <> tblSpezifikationTypHerstellerID Then
                Continue For
            End If
            ' First pass: each analyzed tool and category pair is offered to the machine through
            ' CheckAddTool.
            For Each STSRecord As clsGroupSTSAllocationDataRecord In GR.ToolAllocationRecords
                CurrentMachine.CheckAddTool(STSRecord.Tool.ToolID, STSRecord.Category.CategoryID)
            Next
            ' Second pass removes a tool row when its tool is missing from the result, or when no
            ' result entry has its category. For example, tool 5 held in category 3 is removed if
            ' the result lists tool 5 only with category 7.
            For Each ToolRecord As MMShared.tool.dsTool.DocumentKategorieListRow In CurrentMachine.ToolList
                'Test if the Category and tool combination is still allowed

                Dim MatchingSTSAllocation = From Tool In GR.ToolAllocationRecords Where Tool.Tool.ToolID = ToolRecord.tblDocumentID

                If MatchingSTSAllocation.Count = 0 Then
                    CurrentMachine.RemoveTool(CInt(ToolRecord.tblKategorieID), ToolRecord.tblDocumentID, False)
                Else
                    ToolAdded = False
                    For Each STSAllocation In MatchingSTSAllocation
                        If STSAllocation.Category.CategoryID = CDbl(ToolRecord.tblKategorieID) Then ToolAdded = True
                    Next
                    If ToolAdded = False Then CurrentMachine.RemoveTool(CInt(ToolRecord.tblKategorieID), ToolRecord.tblDocumentID, False)
                End If
            Next
        Next
        ' Only a full actualisation stamps the date and saves the group.
        If tblSpezifikationTypHerstellerID = -1 Then
            Me.LastActualisationDate = Now
            Me.Save()
        End If

    End Sub

    ''' <summary>
    ''' Shows the log modally first, then the preview without blocking. The handler is detached so
    ''' later analyses run by MachineActualisation do not open the preview.
    ''' </summary>
    Private Sub AnalyzePreview()
        Dim dlg As New frmSTSAllocationPreview()
        Dim logDlg As New frmCommonLog
        With logDlg
            .Header = "Analyse Resultat"
            .LogText = _AlocationAnalyzer.LogText.ToString
            .ShowDialog()
        End With
        With dlg
            .Groups = _AlocationAnalyzer.Result
            RemoveHandler _AlocationAnalyzer.Finished, AddressOf AnalyzePreview
            .Show()
        End With
    End Sub

#End Region

    ''' <summary>
    ''' The base fields are cleared first, then the machine table and allocation.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtMachineList.Rows.Clear()
        _gaGroupSTSAllocation.Clear()
    End Sub

#End Region

End Class
