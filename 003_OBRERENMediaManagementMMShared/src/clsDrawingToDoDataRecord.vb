' Reads and writes one row of tblDrawingToDo, keyed by tblDrawingToDoID and found by MNR, along
' with its link rows in tblDrawingToDoSuggestion. Shared functions insert rows or test for
' existence without an instance. Instance methods act on the ID held in _itblDrawingToDoID, so an
' object first needs an ID from the ID constructor or from Load. Each database method opens its
' own SqlConnection from the catalog connection string; if that connection is not open, it shows a
' message box and returns its default. Update, SetComment and SetStatus end by calling
' LoadFromDatabase, which re-reads MNR or clears the object when the row is gone, while Delete
' ends by clearing the object.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient

Public Class clsDrawingToDoDataRecord
#Region "Constructors"
    ''' <summary>
    ''' -1 marks an object with no loaded row; ClearMe sets it back to -1, and LoadFromDatabase
    ''' calls ClearMe whenever no row matches the stored ID.
    ''' </summary>
    Private _itblDrawingToDoID As Int32 = -1
    ''' <summary>
    ''' MNR of the loaded row, filled only by LoadFromDatabase; Delete uses it to decide whether
    ''' suggestion links must be removed first.
    ''' </summary>
    Private _strMNR As String = ""


    Public ReadOnly Property tblDrawingToDoID() As Int32
        Get
            Return _itblDrawingToDoID
        End Get
    End Property

    ''' <summary>
    ''' Leaves the ID at -1; call Load before SetSuggestion, Update, SetComment, SetStatus or
    ''' Delete, since all of them write against the stored ID.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Stores the ID and reads the row at once; the result of the read is ignored, so if no row has
    ''' that ID the object simply ends up cleared with ID -1.
    ''' </summary>
    Public Sub New(ByVal tblDrawingToDoID As Int32)
        _itblDrawingToDoID = tblDrawingToDoID
        LoadFromDatabase()
    End Sub

    ''' <summary>
    ''' Inserts a new to-do row stamped with the current local time and returns True once the insert
    ''' has run. The new ID is not read back, so a caller that wants an instance must follow with
    ''' Load(MNR). Nothing here checks for an existing MNR; CeckExists answers that question.
    ''' </summary>
    Public Shared Function AddNew(ByVal KTXT As String, ByVal MNR As String, ByVal DocNumber As String) As Boolean
        Dim blnS As Boolean = False
        Dim iDTID As Int32 = -1
        AddNew = False
        ' The Application Name suffix labels these sessions on the SQL Server side; every method
        ' in the class builds the same connection string.
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Insert into tblDrawingToDo (MNR,KTXT,DocNumber,Date) Values (@MNR,@KTXT,@DocNumber,@Date)", connSTS)
                sqlSTSCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("MNR").Value = MNR
                sqlSTSCommand.Parameters.Add("KTXT", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("KTXT").Value = KTXT
                sqlSTSCommand.Parameters.Add("DocNumber", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("DocNumber").Value = DocNumber
                sqlSTSCommand.Parameters.Add("Date", SqlDbType.DateTime)
                sqlSTSCommand.Parameters("Date").Value = Now()
                sqlSTSCommand.ExecuteNonQuery()
            End Using
            AddNew = True
            connSTS.Close()
        End Using
    End Function

    ''' <summary>
    ''' Returns True when any tblDrawingToDo row has this MNR. An empty MNR is reported as existing
    ''' without querying, so CeckExists("") is True, and a caller that uses this as a guard before
    ''' AddNew will not insert an empty MNR.
    ''' </summary>
    Public Shared Function CeckExists(ByVal MNR As String) As Boolean
        CeckExists = False
        If MNR = "" Then
            CeckExists = True
            Exit Function
        End If
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Select tblDrawingToDoID from tblDrawingToDo where MNR=@MNR", connSTS)
                sqlSTSCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("MNR").Value = MNR
                Using readerSTS As SqlDataReader = sqlSTSCommand.ExecuteReader()
                    ' HasRows alone decides the result and no row is read, so several rows with
                    ' the same MNR still give a plain True.
                    If readerSTS.HasRows Then
                        CeckExists = True
                    End If
                    readerSTS.Close()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' True when a link row joins this to-do ID to this suggestion definition ID; it lets a caller
    ''' test a pair before adding it through SetSuggestion, which does no check of its own.
    ''' </summary>
    Public Shared Function CeckExistsSuggestion(ByVal tblDrawingToDoID As Int32, ByVal tblSuggestionID As Int32) As Boolean
        CeckExistsSuggestion = False
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Select tblDrawingToDoSuggestionID from tblDrawingToDoSuggestion where FK_tblSuggestionDefinitionID=@ID and FK_tblDrawingToDoID=@DTID", connSTS)
                sqlSTSCommand.Parameters.Add("ID", SqlDbType.Int)
                sqlSTSCommand.Parameters("ID").Value = tblSuggestionID
                sqlSTSCommand.Parameters.Add("DTID", SqlDbType.Int)
                sqlSTSCommand.Parameters("DTID").Value = tblDrawingToDoID
                Using readerSTS As SqlDataReader = sqlSTSCommand.ExecuteReader()
                    If readerSTS.HasRows Then
                        CeckExistsSuggestion = True
                    End If
                    readerSTS.Close()
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Overload by MNR that returns the FK_tblSuggestionDefinitionID of the first link row found
    ''' for any to-do with that MNR, or -1 when there is none. The query has no ORDER BY, so with
    ''' several links the value is whichever row the server returns first; Delete relies only on the
    ''' -1 test.
    ''' </summary>
    Public Shared Function CeckExistsSuggestion(ByVal MNR As String) As Int32
        CeckExistsSuggestion = -1
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Select SDS.FK_tblSuggestionDefinitionID from tblDrawingToDoSuggestion as SDS inner join tblDrawingToDo as ST on SDS.FK_tblDrawingToDoID=ST.tblDrawingToDoID where ST.MNR=@MNR", connSTS)
                sqlSTSCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("MNR").Value = MNR
                Using readerSTS As SqlDataReader = sqlSTSCommand.ExecuteReader()
                    If readerSTS.HasRows Then
                        readerSTS.Read()
                        CeckExistsSuggestion = CInt(readerSTS.Item("FK_tblSuggestionDefinitionID"))
                    End If
                    readerSTS.Close()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Links the loaded to-do to a suggestion definition by inserting a row with the stored ID. The
    ''' argument is an Object bound to an Int parameter, so it must be convertible to an integer
    ''' when the command runs. The method makes no existence check and does not reload the object
    ''' afterwards.
    ''' </summary>
    Public Function SetSuggestion(ByVal tblSuggestionID As Object) As Boolean
        SetSuggestion = False

        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Insert into tblDrawingToDoSuggestion (FK_tblDrawingToDoID,FK_tblSuggestionDefinitionID) Values (@FK_tblDrawingToDoID,@FK_tblSuggestionID)", connSTS)
                sqlSTSCommand.Parameters.Add("FK_tblDrawingToDoID", SqlDbType.Int)
                sqlSTSCommand.Parameters("FK_tblDrawingToDoID").Value = _itblDrawingToDoID
                sqlSTSCommand.Parameters.Add("FK_tblSuggestionID", SqlDbType.Int)
                sqlSTSCommand.Parameters("FK_tblSuggestionID").Value = tblSuggestionID
                sqlSTSCommand.ExecuteNonQuery()
            End Using
            SetSuggestion = True
            connSTS.Close()
        End Using
    End Function

    ''' <summary>
    ''' Writes only the Date column, setting it to the current time. The reload afterwards re-reads
    ''' MNR, or clears the object if the row has been deleted in the meantime.
    ''' </summary>
    Public Function Update() As Boolean
        Dim Ret As Boolean = False
        Update = False
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Update tblDrawingToDo Set Date=@Date where tblDrawingToDoID=@ID", connSTS)
                sqlSTSCommand.Parameters.Add("ID", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("ID").Value = _itblDrawingToDoID
                sqlSTSCommand.Parameters.Add("Date", SqlDbType.DateTime)
                sqlSTSCommand.Parameters("Date").Value = Now()
                sqlSTSCommand.ExecuteNonQuery()
            End Using
            Update = True
            connSTS.Close()
        End Using
        LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Writes the comment text to the stored row and then reloads. True means the update command
    ''' ran, not that a row matched, because the affected-row count from ExecuteNonQuery is
    ''' discarded.
    ''' </summary>
    Public Function SetComment(ByVal Comment As String) As Boolean
        Dim blnS As Boolean = False
        SetComment = False

        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Update tblDrawingToDo Set Comment=@Comment where tblDrawingToDoID=@ID", connSTS)
                sqlSTSCommand.Parameters.Add("ID", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("ID").Value = _itblDrawingToDoID
                sqlSTSCommand.Parameters.Add("Comment", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("Comment").Value = Comment
                sqlSTSCommand.ExecuteNonQuery()
                SetComment = True
            End Using
            connSTS.Close()
        End Using
        LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Writes the status code to the stored row. LoadFromDatabase runs inside the Using block but
    ''' after Close, and it opens its own connection.
    ''' </summary>
    Public Function SetStatus(ByVal Status As DrawingToDoStatusCode) As Boolean
        SetStatus = False

        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Update tblDrawingToDo Set Status=@Status where tblDrawingToDoID=@ID", connSTS)
                sqlSTSCommand.Parameters.Add("Status", SqlDbType.Int)
                sqlSTSCommand.Parameters("Status").Value = Status
                sqlSTSCommand.Parameters.Add("ID", SqlDbType.Int)
                sqlSTSCommand.Parameters("ID").Value = _itblDrawingToDoID
                sqlSTSCommand.ExecuteNonQuery()
            End Using
            SetStatus = True
            connSTS.Close()
            LoadFromDatabase()
        End Using
    End Function

    ''' <summary>
    ''' Removes the stored to-do and any suggestion links it has, then clears the object so its ID
    ''' is -1 and its MNR is empty.
    ''' </summary>
    Public Function Delete() As Boolean
        Dim iDTID As Int32 = -1
        Delete = False
        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The link check runs by _strMNR over a separate connection, so it depends on the
            ' object having been loaded. A result of -1 means no to-do with this MNR has a link,
            ' and the link delete is skipped.
            iDTID = CeckExistsSuggestion(_strMNR)
            If iDTID <> -1 Then
                ' The links are deleted first, so no tblDrawingToDoSuggestion row is left pointing
                ' at a to-do ID that no longer exists.
                Using sqlCommand As New SqlCommand("Delete from tblDrawingToDoSuggestion where FK_tblDrawingToDoID=@ID", connSTS)
                    sqlCommand.Parameters.Add("ID", SqlDbType.Int)
                    sqlCommand.Parameters("ID").Value = _itblDrawingToDoID
                    sqlCommand.ExecuteNonQuery()
                End Using

            End If

            Using sqlCommand As New SqlCommand("Delete from tblDrawingToDo where tblDrawingToDoID=@ID", connSTS)
                sqlCommand.Parameters.Add("ID", SqlDbType.Int)
                sqlCommand.Parameters("ID").Value = _itblDrawingToDoID
                sqlCommand.ExecuteNonQuery()
            End Using

            ' The two deletes run as separate commands with no transaction around them; True is
            ' set once both have executed.
            Delete = True
            connSTS.Close()
            ClearMe()
        End Using
    End Function

    ''' <summary>
    ''' Points the object at the given ID and returns whether that row exists; when the result is
    ''' False, the object is cleared.
    ''' </summary>
    Public Function Load(ByVal tblDrawingToDoID As Int32) As Boolean
        _itblDrawingToDoID = tblDrawingToDoID
        Return LoadFromDatabase()
    End Function
    ''' <summary>
    ''' Resolves the MNR to an ID first. An unknown MNR gives -1, which LoadFromDatabase then looks
    ''' up as an ID.
    ''' </summary>
    Public Function Load(ByVal MNR As String) As Boolean
        _itblDrawingToDoID = GetIDforMNR(MNR)
        Return LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Returns the ID of the first row with this MNR, or -1 when no row matches or the connection
    ''' is not open. With duplicate MNRs, the query does not fix which row comes first.
    ''' </summary>
    Private Function GetIDforMNR(ByVal MNR As String) As Int32
        GetIDforMNR = -1

        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Select tblDrawingToDoID from tblDrawingToDo where MNR=@MNR", connSTS)
                sqlSTSCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                sqlSTSCommand.Parameters("MNR").Value = MNR
                Using readerSTS As SqlDataReader = sqlSTSCommand.ExecuteReader()
                    If readerSTS.HasRows Then
                        readerSTS.Read()
                        GetIDforMNR = CInt(readerSTS.Item("tblDrawingToDoID"))
                        readerSTS.Close()
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Re-reads only MNR for the stored ID and returns True when the row exists. Otherwise it calls
    ''' ClearMe, so a stale ID does not survive a failed read.
    ''' </summary>
    Private Function LoadFromDatabase() As Boolean
        LoadFromDatabase = False

        Using connSTS As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDoDataRecord'")
            connSTS.Open()
            If connSTS.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Using sqlSTSCommand As New SqlCommand("Select tblDrawingToDoID,MNR from tblDrawingToDo where tblDrawingToDoID=@ID", connSTS)
                sqlSTSCommand.Parameters.Add("ID", SqlDbType.Int)
                sqlSTSCommand.Parameters("ID").Value = _itblDrawingToDoID
                Using readerSTS As SqlDataReader = sqlSTSCommand.ExecuteReader()
                    If readerSTS.HasRows Then
                        readerSTS.Read()
                        _strMNR = CStr(readerSTS.Item("MNR"))
                        LoadFromDatabase = True
                        readerSTS.Close()
                    Else
                        ClearMe()
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Resets the object to its unloaded state without touching the database.
    ''' </summary>
    Public Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _itblDrawingToDoID = -1
        _strMNR = ""
    End Sub
#End Region
End Class
