' Keeps an in-memory table of tblDimensionAllocation rows, each joined with the Comment of its
' tblDimensioning row, and writes single-cell updates, inserts and deletes to the catalog SQL
' Server database. Each method opens its own connection from the application settings and returns
' False on failure. Exceptions are reported through the ErrorHandling event instead of being
' thrown. Adding and deleting reload the full table afterwards, but UpdateAllocation does not, so
' the local rows can differ from the database until the next load.
Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox.ErrorHandling

Public Class clsParamsAllocation
    Public Event ErrorHandling(ByVal Detail As ErrorArgs)
    ''' <summary>
    ''' Holds the data shared by all methods. LoadFromDatabase clears and refills it, and the
    ''' Allocation setter can swap in a different table instance.
    ''' </summary>
    Private dttblDimensionAllocation As New dsParams.tblDimensionAllocationDataTable

    Public Property Allocation() As dsParams.tblDimensionAllocationDataTable
        Get
            Return dttblDimensionAllocation
        End Get
        Set(ByVal value As dsParams.tblDimensionAllocationDataTable)
            ' Later loads fill whichever table was assigned here, so a caller bound to the old
            ' instance stops seeing new data.
            dttblDimensionAllocation = value
        End Set
    End Property


    ''' <summary>
    ''' Writes strValue into column strCell of the row whose key is tblDimensionAllocationID. It
    ''' returns True once the command has run and leaves the local table unchanged.
    ''' </summary>
    Public Function UpdateAllocation(ByVal strCell As String, ByVal strValue As String, tblDimensionAllocationID As Integer) As Boolean
        UpdateAllocation = False
        ' A column name cannot be sent as a SQL parameter, so it is concatenated into the
        ' statement below. The pattern admits only letters, digits and underscores: "STS3" passes,
        ' while "STS3]" or "" fails. Nothing becomes "" and also fails. In that case the function
        ' returns False without raising the event.
        If Not System.Text.RegularExpressions.Regex.IsMatch(If(strCell, ""), "^[A-Za-z0-9_]+$") Then
            Exit Function
        End If
        Try
            Using catalogSQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                catalogSQLConnection.Open()

                ' If the state is not Open, a message box is shown and the function returns False
                ' without raising ErrorHandling.
                If (catalogSQLConnection.State <> ConnectionState.Open) Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsAllocation UpdateAllocation.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                Using catalogSQLCommand As New SqlCommand("Update tblDimensionAllocation Set [" & strCell & "]=@Value   where tblDimensionAllocationID= @ID", catalogSQLConnection)
                    ' The value is always sent as NVarChar, whatever the column's type. A
                    ' conversion failure on the server throws and lands in the Catch block.
                    catalogSQLCommand.Parameters.Add("Value", SqlDbType.NVarChar)
                    catalogSQLCommand.Parameters("Value").Value = strValue

                    catalogSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                    catalogSQLCommand.Parameters("ID").Value = tblDimensionAllocationID


                    ' The number of affected rows is not checked, so an unknown ID still ends in
                    ' True.
                    catalogSQLCommand.ExecuteNonQuery()
                End Using
                catalogSQLConnection.Close()
            End Using
        Catch ex As Exception
            Dim exErrorArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            exErrorArgs.SystemException = ex
            exErrorArgs.FunctionName = "UpdateAllocation"
            exErrorArgs.ClassName = "clsParamsAllocation"
            ' If no handler is attached, the failure is visible only through the False result.
            RaiseEvent ErrorHandling(exErrorArgs)
            Exit Function
        End Try
        UpdateAllocation = True
    End Function

    ''' <summary>
    ''' Deletes one allocation row by key and then reloads the local table.
    ''' </summary>
    Public Function DeleteAllocation(ByVal DimensionAllocationID As Integer) As Boolean
        DeleteAllocation = False
        Try
            Using catalogSQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                catalogSQLConnection.Open()

                If (catalogSQLConnection.State <> ConnectionState.Open) Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition SaveDefinition.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                Using catalogSQLCommand As New SqlCommand("Delete from tblDimensionAllocation where tblDimensionAllocationID=@ID", catalogSQLConnection)
                    catalogSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                    catalogSQLCommand.Parameters("ID").Value = DimensionAllocationID
                    catalogSQLCommand.ExecuteNonQuery()
                End Using
                catalogSQLConnection.Close()
            End Using
            ' The reload uses no STS1 filter, so a previously filtered view becomes unfiltered.
            ' LoadAllocation handles its own errors, so a failed reload still returns True here.
            LoadAllocation()
        Catch ex As Exception
            Dim exErrorArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            exErrorArgs.SystemException = ex
            exErrorArgs.FunctionName = "DeleteAllocation"
            exErrorArgs.ClassName = "clsParamsAllocation"
            RaiseEvent ErrorHandling(exErrorArgs)
            Exit Function
        End Try
        DeleteAllocation = True
    End Function

    Public Function AddAllocation(ByVal DimensioningID As Integer) As Boolean
        AddAllocation = False
        Try
            Using catalogSQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                catalogSQLConnection.Open()

                If (catalogSQLConnection.State <> ConnectionState.Open) Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition SaveDefinition.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                ' Only the foreign key is supplied. The STS columns get whatever the database
                ' assigns by default, and the reload below makes the new row visible locally.
                Using catalogSQLCommand As New SqlCommand("INSERT INTO tblDimensionAllocation (fk_tblDimensioningID) VALUES (@DimensioningID)", catalogSQLConnection)
                    catalogSQLCommand.Parameters.Add("DimensioningID", SqlDbType.Int)
                    catalogSQLCommand.Parameters("DimensioningID").Value = DimensioningID
                    catalogSQLCommand.ExecuteNonQuery()
                End Using
                catalogSQLConnection.Close()
            End Using
            LoadAllocation()
        Catch ex As Exception
            Dim exErrorArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            exErrorArgs.SystemException = ex
            exErrorArgs.FunctionName = "AddAllocation"
            exErrorArgs.ClassName = "clsParamsAllocation"
            RaiseEvent ErrorHandling(exErrorArgs)
            Exit Function
        End Try
        AddAllocation = True
    End Function

    ''' <summary>
    ''' Loads every allocation row.
    ''' </summary>
    Public Function LoadAllocation() As Boolean
        Return LoadFromDatabase()
    End Function
    ''' <summary>
    ''' Loads only rows whose STS1 equals the given text. An empty string behaves like the
    ''' parameterless overload.
    ''' </summary>
    Public Function LoadAllocation(ByVal STS1 As String) As Boolean
        Return LoadFromDatabase(STS1)
    End Function

    ''' <summary>
    ''' Shared worker for both LoadAllocation overloads. It returns True only when at least one row
    ''' was loaded.
    ''' </summary>
    Private Function LoadFromDatabase(Optional ByVal STS1 As String = "") As Boolean
        LoadFromDatabase = False

        Dim AllocationSQLStmnt As String = "Select D.Comment, DA.tblDimensionAllocationID,DA.fk_tblDimensioningID,DA.STS1,DA.STS2,DA.STS3,DA.STS4,DA.STS5,DA.STS6,DA.STS7,DA.STS8,DA.STS9,DA.STS10,DA.STS11,DA.STS12,DA.STS13,DA.STS14,DA.STS15,DA.STS16,DA.STS17,DA.STS18,DA.STS19,DA.STS20 from tblDimensionAllocation as DA inner join tblDimensioning as D on DA.fk_tblDimensioningID=D.tblDimensioningID"

        Try
            Using catalogSQLConnection As New SqlConnection(modObjects.AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                catalogSQLConnection.Open()

                If (catalogSQLConnection.State <> ConnectionState.Open) Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition LoadDefinition.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                Using catalogSQLCommand As New SqlCommand
                    catalogSQLCommand.Connection = catalogSQLConnection

                    ' Visual Basic compares Nothing as equal to "", so a null STS1 also selects
                    ' the unfiltered query.
                    If STS1 <> "" Then
                        catalogSQLCommand.CommandText = (AllocationSQLStmnt & " where STS1 = @sts1")
                        catalogSQLCommand.Parameters.Add("sts1", SqlDbType.NVarChar).Value = STS1
                    Else
                        catalogSQLCommand.CommandText = AllocationSQLStmnt
                    End If

                    Using sqlDataAdapter As New SqlDataAdapter(catalogSQLCommand)
                        ' The table is cleared before filling so rows from an earlier, possibly
                        ' filtered, load do not remain alongside the new result.
                        dttblDimensionAllocation.Clear()
                        sqlDataAdapter.Fill(dttblDimensionAllocation)
                    End Using
                End Using
                catalogSQLConnection.Close()
                Debug.Print(dttblDimensionAllocation.Rows.Count)
            End Using
            ' An empty result leaves the table cleared and returns False without raising an event,
            ' so False here does not always mean an error occurred.
            If dttblDimensionAllocation.Rows.Count = 0 Then
                Exit Function
            End If
        Catch ex As Exception
            Dim exErrorArgs As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            exErrorArgs.SystemException = ex
            exErrorArgs.FunctionName = "LoadFromDatabase"
            exErrorArgs.ClassName = "clsParamsAllocation"
            RaiseEvent ErrorHandling(exErrorArgs)
            Exit Function
        End Try
        LoadFromDatabase = True
    End Function
    ''' <summary>
    ''' Loads all rows immediately. Any ErrorHandling event raised here fires before a caller can
    ''' attach a handler, so a failed first load shows only as an empty table.
    ''' </summary>
    Public Sub New()
        LoadAllocation()
    End Sub
End Class
