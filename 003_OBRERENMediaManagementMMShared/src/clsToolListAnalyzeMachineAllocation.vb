' Runs the group-allocation check for a queue of tool IDs on 52 worker threads and gathers the
' returned allocation records by group. Analyze deals the IDs round-robin to private clsCheckTool
' workers, starts one thread per worker and polls until all of them have stopped. It then merges
' each worker's records into containers keyed by group name, which Result exposes. Tools, GroupID
' and the two flag properties must be set before Analyze, which copies them into the workers.
' Finished is raised at the end, on the thread that called Analyze.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports System.Threading

Public Class clsToolListAnalyzeMachineAllocation

    ''' <summary>
    ''' The input queue; Analyze empties it while dealing IDs out to the workers.
    ''' </summary>
    Private _queueToolsComplete As Queue(Of Int32)
    ''' <summary>
    ''' The output, cleared and rebuilt by each Analyze call: one container per group name.
    ''' </summary>
    Private _colGroups As New Dictionary(Of String, clsGroupToolSTSAllocationContainer)
    Private _LogText As New Text.StringBuilder
    Private _iCompleteCount As Int32 = 0
    Private _bIsRunning As Boolean = False
    Private _iGroupID As Int32 = -1
    Private _bOnlyForBlacklistedGroups As Boolean = False
    Private _bToolsCreatedSinceLastBlacklistDate As Boolean = False

    Public Event Finished()
    Public Event Progress(ByVal Percentage As Int32)

    Public WriteOnly Property ToolsCreatedSinceLastBlacklistDate As Boolean
        Set(value As Boolean)
            _bToolsCreatedSinceLastBlacklistDate = value
        End Set
    End Property

    Public WriteOnly Property OnlyForBlacklistedGroups As Boolean
        Set(value As Boolean)
            _bOnlyForBlacklistedGroups = value
        End Set
    End Property

    Public Property GroupID As Int32
        Get
            Return _iGroupID
        End Get
        Set(value As Int32)
            _iGroupID = value
        End Set
    End Property


    Public ReadOnly Property IsRunning As Boolean
        Get
            Return _bIsRunning
        End Get
    End Property

    Public ReadOnly Property LogText As Text.StringBuilder
        Get
            Return _LogText
        End Get
    End Property

    Public ReadOnly Property Result As Dictionary(Of String, clsGroupToolSTSAllocationContainer)
        Get
            Return _colGroups
        End Get
    End Property

    Public WriteOnly Property Tools As Queue(Of Int32)
        Set(value As Queue(Of Int32))
            _queueToolsComplete = value
        End Set
    End Property

    ''' <summary>
    ''' Blocks the caller until every worker has finished. An empty queue returns at once, without
    ''' writing log lines and without raising Finished.
    ''' </summary>
    Public Sub Analyze()

        Dim dtStart As DateTime
        Dim iMaxThreads As Int32
        Dim thrCheckTool As Threading.Thread()
        Dim objCheckTool As clsCheckTool()
        Dim blnAllDone As Boolean
        Dim objGroupAnalyzeSTSContainer As clsGroupToolSTSAllocationContainer


        If _queueToolsComplete.Count = 0 Then Exit Sub

        dtStart = Now
        iMaxThreads = 52
        ReDim thrCheckTool(iMaxThreads - 1)
        ReDim objCheckTool(iMaxThreads - 1)

        _bIsRunning = True
        _LogText.AppendLine("Start: " & Format(dtStart, "dd.MM.yyyy"))

        For i As Int32 = 0 To iMaxThreads - 1
            objCheckTool(i) = New clsCheckTool(_iGroupID)
            objCheckTool(i).OnlyForBlacklistedGroups = _bOnlyForBlacklistedGroups
            objCheckTool(i).ToolsCreatedSinceLastBlacklistDate = _bToolsCreatedSinceLastBlacklistDate
        Next

        ' Deals the IDs round-robin: with 110 tools, the first 6 workers get 3 IDs each and the
        ' other 46 get 2. All dealing ends before any thread starts, so no worker queue is touched
        ' by two threads at once.
        Do While _queueToolsComplete.Count <> 0

            For i As Int32 = 0 To iMaxThreads - 1
                If _queueToolsComplete.Count <> 0 Then
                    objCheckTool(i).Enqueue(_queueToolsComplete.Dequeue)
                End If
            Next

        Loop


        ' Every worker gets a thread, even one whose queue is empty; its DoWork then returns at
        ' once.
        For i As Int32 = 0 To iMaxThreads - 1
            thrCheckTool(i) = New Threading.Thread(AddressOf objCheckTool(i).DoWork)
            thrCheckTool(i).Start()
        Next

        ' ---- Warten, bis alle Threads dane sind
        blnAllDone = False
        ' Polls every 125 ms; the merge below reads each worker's list only after every thread
        ' reports Stopped.
        Do Until blnAllDone = True
            blnAllDone = True

            For i As Int32 = 0 To iMaxThreads - 1
                If thrCheckTool(i).ThreadState <> Threading.ThreadState.Stopped Then blnAllDone = False
            Next
            Threading.Thread.Sleep(125)
        Loop

        ' Records are grouped by group name, so two groups with the same name would share one
        ' container loaded for whichever group ID appeared first.
        _colGroups.Clear()
        For i As Int32 = 0 To iMaxThreads - 1
            For Each aCount In objCheckTool(i).QueueTmp
                If _colGroups.ContainsKey(aCount.Group.Name) = False Then
                    objGroupAnalyzeSTSContainer = New clsGroupToolSTSAllocationContainer
                    ' The container is stored under aCount.Group.Name, the key the next lines look
                    ' it up by. If Load fails, no container is stored and the record is skipped.
                    If objGroupAnalyzeSTSContainer.Load(CInt(aCount.Group.GroupID)) = True Then
                        _colGroups.Add(aCount.Group.Name, objGroupAnalyzeSTSContainer)
                    End If
                End If
                If _colGroups.ContainsKey(aCount.Group.Name) Then
                    _colGroups(aCount.Group.Name).Add(aCount)
                End If

            Next
        Next

        _iCompleteCount = _queueToolsComplete.Count

        _LogText.AppendLine("Ende: " & Format(Now, "dd.MM.yyyy") & vbNewLine & " Dauer: " & Now.Subtract(dtStart).ToString("hh\:mm\:ss"))

        ' Handlers of Finished still see IsRunning as True, because _bIsRunning is reset only
        ' after they return.
        RaiseEvent Finished()

        _bIsRunning = False

    End Sub
    ''' <summary>
    ''' A single worker that owns its input queue and its result list, so the threads share no
    ''' collection while they run.
    ''' </summary>
    Private Class clsCheckTool
        Private _ccqueueTools1 As New Queue(Of Int32)
        Private _queueTmp1 As New List(Of clsGroupSTSAllocationDataRecord)
        Private _LogText As New Text.StringBuilder
        Private _iGroupID As Int32 = -1
        Private _bOnlyForBlacklistedGroups As Boolean = False
        Private _bToolsCreatedSinceLastBlacklistDate As Boolean = False

        Public WriteOnly Property OnlyForBlacklistedGroups As Boolean
            Set(value As Boolean)
                _bOnlyForBlacklistedGroups = value
            End Set
        End Property

        Public WriteOnly Property ToolsCreatedSinceLastBlacklistDate As Boolean
            Set(value As Boolean)
                _bToolsCreatedSinceLastBlacklistDate = value
            End Set
        End Property

        Public ReadOnly Property QueueTmp As List(Of clsGroupSTSAllocationDataRecord)
            Get
                Return _queueTmp1
            End Get
        End Property

        Public Sub Enqueue(ByVal Doc As Int32)
            _ccqueueTools1.Enqueue(Doc)
        End Sub

        ''' <summary>
        ''' The group ID is passed on to every RefreshToolGroupAllocation call this worker makes.
        ''' </summary>
        Public Sub New(ByVal tblGroupID As Int32)
            _iGroupID = tblGroupID
        End Sub

        ''' <summary>
        ''' Turns each queued ID into a clsToolLight and appends every record from its
        ''' RefreshToolGroupAllocation result, passing True along with the group ID and the two
        ''' flags copied from the analyzer.
        ''' </summary>
        Public Sub DoWork()
            Dim objtool As clsToolLight

            Do While _ccqueueTools1.Count <> 0
                objtool = New clsToolLight(_ccqueueTools1.Dequeue)
                For Each aSTS As clsGroupSTSAllocationDataRecord In objtool.RefreshToolGroupAllocation(True, _iGroupID, _bOnlyForBlacklistedGroups, _bToolsCreatedSinceLastBlacklistDate).GroupSTSAllocationRecord
                    _queueTmp1.Add(aSTS)
                Next
            Loop

        End Sub

    End Class

End Class
