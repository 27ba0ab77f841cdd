' Holds the blacklisted documents for one specification-type-manufacturer assignment, read from
' tblMachineSTSAllocationBlackList and joined with tblDocument to add MNR and KTXT, in a typed
' DataTable. A successful load stores the assignment ID. Exists, AddNew, Remove and delete all
' return False without querying while that ID is -1. After a write, AddNew and Remove reload the
' table and delete clears it, and all three then raise Reload so listeners can refresh their
' views. Every method opens its own connection, so AddNew's call to Exists runs on a separate
' connection from the insert.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient

Public Class clsMachineSTSTAllocationBlackListBase

    ''' <summary>
    ''' Holds every column of the blacklist table plus MNR and KTXT from the document join.
    ''' </summary>
    Private _dtBlackList As New dsMachineSTSAllocationBlackList.MachineSTSAllocationBlackListDataTable
    ''' <summary>
    ''' -1 means no assignment is loaded; it is set only by a completed LoadFromDatabase and reset
    ''' by ClearMe.
    ''' </summary>
    Private _itblSpezifikationTypHerstellerID As Integer = -1

    ''' <summary>
    ''' Raised after a successful AddNew, Remove or delete, once the table has been reloaded or
    ''' cleared.
    ''' </summary>
    Public Event Reload()

#Region "properties"
    Public ReadOnly Property BlackList As dsMachineSTSAllocationBlackList.MachineSTSAllocationBlackListDataTable
        Get
            Return _dtBlackList
        End Get
    End Property

    Public ReadOnly Property tblSpezifikationTypHerstellerID As Integer
        Get
            Return _itblSpezifikationTypHerstellerID
        End Get
    End Property

#End Region ' properties

#Region "Functions"
    ''' <summary>
    ''' Refreshes the assignment that is already loaded; returns False if none has been loaded yet.
    ''' </summary>
    Public Function Load() As Boolean
        Dim bLoaded As Boolean = False

        If _itblSpezifikationTypHerstellerID = -1 Then Exit Function

        bLoaded = LoadFromDatabase(_itblSpezifikationTypHerstellerID)


        Return bLoaded
    End Function

    ''' <summary>
    ''' Switches this object to the given assignment, because the ID is stored on a successful fill.
    ''' </summary>
    Public Function Load(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
        Dim bLoaded As Boolean = False

        bLoaded = LoadFromDatabase(tblSpezifikationTypHerstellerID)

        Return bLoaded
    End Function

    Private Function LoadFromDatabase(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
        Dim bLoaded As Boolean

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackListBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The inner join leaves out blacklist rows whose document has no matching tblDocument
            ' row.
            Using cmd = New SqlCommand("SELECT ms.*,d.MNR,d.KTXT FROM tblMachineSTSAllocationBlackList AS ms INNER JOIN tblDocument AS d ON ms.fk_tblDocumentID = d.tblDocumentID where ms.fk_tblSpezifikationTypHerstellerID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = tblSpezifikationTypHerstellerID
                End With

                Using adapter = New SqlDataAdapter(cmd)
                    _dtBlackList.Clear()
                    adapter.Fill(_dtBlackList)
                    bLoaded = True

                    ' Stored only after Fill succeeds, so an exception during the query leaves the
                    ' previous assignment ID in place.
                    _itblSpezifikationTypHerstellerID = tblSpezifikationTypHerstellerID

                End Using
            End Using
            con.Close()
        End Using

        Return bLoaded
    End Function

    Public Function AddNew(ByVal tblDocumentID As Integer) As Boolean
        Dim bAddedNew As Boolean = False

        If _itblSpezifikationTypHerstellerID = -1 Then Exit Function

        ' Prevents a second row for the same document and assignment; adding document 42 twice
        ' makes the second call return False with no insert.
        If Exists(tblDocumentID) = True Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackListBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd = New SqlCommand("Insert into tblMachineSTSAllocationBlackList (fk_tblDocumentID,fk_tblSpezifikationTypHerstellerID) Values (@tblDocumentID,@tblSpezifikationTypHerstellerID)", con)
                With cmd
                    .Parameters.Add("tblDocumentID", SqlDbType.Int)
                    .Parameters("tblDocumentID").Value = tblDocumentID

                    .Parameters.Add("tblSpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("tblSpezifikationTypHerstellerID").Value = _itblSpezifikationTypHerstellerID

                    ' ExecuteScalar runs the insert, and its return value is ignored.
                    .ExecuteScalar()
                End With

            End Using
            con.Close()
            bAddedNew = True
            ' Reloads on a new connection so the new row appears with its MNR and KTXT from the
            ' join.
            LoadFromDatabase(_itblSpezifikationTypHerstellerID)
            RaiseEvent Reload()
        End Using


        Return bAddedNew
    End Function

    Public Function Exists(ByVal tblDocumentID As Integer) As Boolean
        Dim bExists As Boolean = False

        If _itblSpezifikationTypHerstellerID = -1 Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackListBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd = New SqlCommand("Select Count(tblMachineSTSAllocationBlackListID) from tblMachineSTSAllocationBlackList where fk_tblDocumentID=@tblDocumentID and fk_tblSpezifikationTypHerstellerID=@tblSpezifikationTypHerstellerID", con)
                With cmd
                    .Parameters.Add("tblDocumentID", SqlDbType.Int)
                    .Parameters("tblDocumentID").Value = tblDocumentID

                    .Parameters.Add("tblSpezifikationTypHerstellerID", SqlDbType.Int)
                    .Parameters("tblSpezifikationTypHerstellerID").Value = _itblSpezifikationTypHerstellerID

                    ' Any nonzero count counts as present, so duplicate rows already in the table
                    ' still give True.
                    If CInt(.ExecuteScalar) <> 0 Then
                        bExists = True
                    End If

                End With

            End Using
            con.Close()
        End Using


        Return bExists
    End Function

    ''' <summary>
    ''' Deletes by the entry's own primary key and does not filter by the loaded assignment; returns
    ''' True even when no row matched.
    ''' </summary>
    Public Function Remove(ByVal tblMachineSTSAllocationBlackListID As Integer) As Boolean
        Dim bRemove As Boolean = False

        If _itblSpezifikationTypHerstellerID = -1 Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackListBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd = New SqlCommand("delete from tblMachineSTSAllocationBlackList where tblMachineSTSAllocationBlackListID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = tblMachineSTSAllocationBlackListID

                    .ExecuteScalar()
                End With

            End Using
            con.Close()
            bRemove = True
            LoadFromDatabase(_itblSpezifikationTypHerstellerID)
            RaiseEvent Reload()
        End Using


        Return bRemove
    End Function

    ''' <summary>
    ''' Removes every blacklist entry of the current assignment, then ClearMe resets the ID to -1,
    ''' so later writes return False until Load is called with an ID.
    ''' </summary>
    Public Function delete() As Boolean
        Dim bDelete As Boolean = False

        If _itblSpezifikationTypHerstellerID = -1 Then Exit Function

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineSTSTAllocationBlackListBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd = New SqlCommand("delete from tblMachineSTSAllocationBlackList where fk_tblSpezifikationTypHerstellerID=@ID", con)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblSpezifikationTypHerstellerID

                    .ExecuteScalar()
                End With

            End Using
            con.Close()
            bDelete = True
            ClearMe()
            RaiseEvent Reload()
        End Using


        Return bDelete
    End Function

    ''' <summary>
    ''' Overridable for derived classes, while delete calls the private ClearMe directly, so an
    ''' override does not run during delete.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtBlackList.Clear()
        _itblSpezifikationTypHerstellerID = -1
    End Sub

#End Region ' Functions

End Class
