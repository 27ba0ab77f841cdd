' Keeps the rows of tblDimensioning in a local typed table and syncs them with the catalog SQL
' Server database, together with related lookups in tblDocument, tblDimensionAllocation and the
' template folder. The constructor fills dtDimensioning through LoadDefinition and then attaches
' two RowChanged handlers. One stamps ChangedTimeStamp and ChangedUser. The other keeps NoPicture
' in step with whether the picture file exists in the template folder. Rows edited in memory reach
' the database only through SaveDefinition, while the other write methods run their own SQL and
' leave the local table as it is unless they reload it. Failures either raise ErrorHandling or
' show a message box, and each method returns False or -1.
Option Strict Off

Imports System.Data.SqlClient
''' <summary>
''' Klasse zum anzeigen der Liste für die Eigenschaften der Zeichnung(en)
''' </summary>
Public Class clsParamsDefinition
    Inherits clsParamsDefinitionBase


#Region "Declarations"
    '**************************************************************************
    ' Member vars
    '**************************************************************************
    Dim exParamsDefinition As Exception
    ''' <summary>
    ''' Filled by LadeZuordnung and exposed through TableForGrid, so the grid sees the new rows
    ''' after each call without rebinding.
    ''' </summary>
    Private dtZuordnung As New dsParams.DocumentListDataTable
    ''' <summary>
    ''' Filled by LoadWithNoAllocation and exposed through DimensioningWithoutAllocation. It is
    ''' separate from dtDimensioning, so edits here are never saved by SaveDefinition.
    ''' </summary>
    Private dtDimensioningNoAllocation As New dsParams.tblDimensioningDataTable
    ''' <summary>
    ''' Rebuilt by RefreshUnUsedDrawings and holds only file names. Nothing in this class writes it
    ''' back to the database.
    ''' </summary>
    Private dtUnusedDrawings As New dsParams.UnusedDrawingsDataTable
#End Region

#Region " Events Raised "

    ''' <summary>
    ''' Die Eigenschaften der Zeichnung(en) konnten nicht geladen werden
    ''' </summary>
    ''' <param name="Detail"></param>
    ''' <remarks></remarks>
    Public Event ErrorHandling(ByVal Detail As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

#End Region ' Events Raised

#Region " Properties "

#Region "Table Dimensioning"
    ''' <summary>
    ''' The main working table. LoadDefinition, SaveDefinition and the row-change handlers all act
    ''' on this one instance, which the constructor creates.
    ''' </summary>
    Protected Friend WithEvents dtDimensioning As dsParams.tblDimensioningDataTable

    ''' <summary>
    ''' The handlers attached with AddHandler are bound to the table instance that was current when
    ''' they were added. Assigning a new table here leaves them on the old one, and the new table
    ''' gets no stamping or NoPicture checks.
    ''' </summary>
    Public Property Dimensioning As dsParams.tblDimensioningDataTable
        Get
            Return dtDimensioning
        End Get
        Set(ByVal Value As dsParams.tblDimensioningDataTable)
            dtDimensioning = Value
        End Set
    End Property

#End Region

#End Region ' Properties

#Region "Public Property"

    Public ReadOnly Property TableForGrid As dsParams.DocumentListDataTable
        Get
            Return dtZuordnung
        End Get
    End Property

    Public ReadOnly Property DimensioningWithoutAllocation As dsParams.tblDimensioningDataTable
        Get
            Return dtDimensioningNoAllocation
        End Get
    End Property

    Public ReadOnly Property TableUnusedDrawings As dsParams.UnusedDrawingsDataTable
        Get
            Return dtUnusedDrawings
        End Get
    End Property

#End Region


#Region "Method Load / Save Dimensioning"

    ''' <summary>
    ''' Writes every pending local change in dtDimensioning to tblDimensioning and then reloads the
    ''' table. It returns True only when the update and the reload both succeed.
    ''' </summary>
    Public Overridable Function SaveDefinition() As Boolean
        Dim Result As Boolean = False
        ' Detaches the stamping handler so the adapter's own row changes during Update do not
        ' stamp rows again.
        RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition SaveDefinition.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Result
                Else
                    ' The command builder generates INSERT, UPDATE and DELETE commands from this
                    ' SELECT, so the table schema in the database decides which columns are
                    ' written.
                    Using Com As New SqlClient.SqlCommand("Select * from tblDimensioning", Conn)
                        Using DA As New SqlClient.SqlDataAdapter(Com)
                            Using CB As New SqlClient.SqlCommandBuilder(DA)
                                ' Update sends each Added, Modified or Deleted row and then
                                ' accepts the changes, so calling it twice in a row sends nothing
                                ' the second time.
                                DA.Update(dtDimensioning)
                            End Using
                        End Using
                    End Using
                End If
                Conn.Close()
            End Using
            ' An empty table after the update returns False without reloading and without
            ' attaching the stamping handler again.
            If dtDimensioning.Rows.Count < 1 Then Return Result
            ' LoadDefinition clears the table and fills it again, so row IDs assigned by the
            ' database for inserted rows appear locally. On success it also attaches the stamping
            ' handler.
            LoadDefinition()
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "SaveDefinition"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try

        ' LoadDefinition has already added the handler on success, so removing it first keeps
        ' exactly one subscription. Without this step every edit would stamp the row twice.
        RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged
        AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged
        Result = True
        Return Result
    End Function

#End Region

#Region "Unterprogramme für ParamsForm"
    ''' <summary>
    ''' Laden der Datensätze in das Dimensioning Grid and ParamsTab
    ''' </summary>
    ''' <remarks></remarks>
    Overloads Overridable Function LoadDefinition() As Boolean
        ' Returns True only when at least one row was loaded. An empty table, an exception or a
        ' closed connection all return False.
        Dim Result As Boolean = False

        ' The table is cleared before the handler is removed, so a failed load still leaves
        ' dtDimensioning empty.
        dtDimensioning.Rows.Clear()
        ' Detached for the duration of the fill so loaded rows keep their stored ChangedTimeStamp
        ' and ChangedUser. The NoPicture handler stays attached while the fill runs.
        RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition LoadDefinition.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Result
                Else
                    Using Com As New SqlClient.SqlCommand("Select * from tblDimensioning", Conn)
                        Using DA As New SqlClient.SqlDataAdapter(Com)
                            dtDimensioning.Rows.Clear()
                            DA.Fill(dtDimensioning)
                        End Using
                    End Using
                End If
                Conn.Close()
            End Using
            ' On this early return the stamping handler is not attached again. Edits after loading
            ' an empty table are then not stamped until a later load succeeds.
            If dtDimensioning.Rows.Count < 1 Then Return Result
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "LoadDefinition"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try

        ' This is reached only after a successful non-empty load. Callers that already hold the
        ' handler must remove it first, as SaveDefinition does, or it is subscribed twice.
        AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged
        Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Deletes the database row with this ID only if no tblDimensionAllocation row references it,
    ''' then reloads the local table. The check does not look at tblDocument references.
    ''' </summary>
    Public Function DeleteRow(ByVal ID As Integer) As Boolean
        Dim Result As Boolean = False
        ' CheckForAllocationConnection also returns True on an exception, so a failed check blocks
        ' the delete and shows the same "already allocated" notice.
        If CheckForAllocationConnection(ID) Then
            MessageBox.Show("Der Eintrag kann nicht gelöscht werden, da er bereits zugeordnet wurde.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Try
                Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                    Conn.Open()
                    If Conn.State <> ConnectionState.Open Then
                        Return Result
                    Else
                        Using Com As New SqlClient.SqlCommand("DELETE FROM tblDimensioning WHERE tblDimensioningID=@ID", Conn)
                            Com.Parameters.Add("ID", SqlDbType.Int).Value = ID
                            Com.ExecuteNonQuery()
                        End Using
                    End If
                    Conn.Close()
                End Using
                ' Reloads dtDimensioning so the deleted row disappears locally. Any unsaved local
                ' edits are discarded by the reload.
                HandleDataChanged()
            Catch ex As Exception
                MessageBox.Show("clsParamsDefinition - DeleteRow" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Result
            End Try
            Result = True
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Moves every tblDocument reference from fk_Old to fk_New. It returns True when at least one
    ''' document row changed, so no matching rows, a closed connection or an exception all give
    ''' False.
    ''' </summary>
    Public Function ReplaceDimID(ByVal fk_Old As Integer, ByVal fk_New As Integer) As Boolean
        Dim Result As Boolean = False
        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden zu Datenbank in clsParamsDefinition ReplaceDimID()", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Exit Try skips the update and falls through to Return with Result still
                    ' False.
                    Exit Try
                End If
                Using Com As New SqlClient.SqlCommand("Update tblDocument SET FK_tblDimensioningID=@fk_New WHERE FK_tblDimensioningID =@fk_Old", Conn)
                    Com.Parameters.Add("fk_New", SqlDbType.NVarChar)
                    Com.Parameters("fk_New").Value = fk_New
                    Com.Parameters.Add("fk_Old", SqlDbType.NVarChar)
                    Com.Parameters("fk_Old").Value = fk_Old
                    If Com.ExecuteNonQuery <> 0 Then
                        Result = True
                    End If
                End Using
                Conn.Close()
            End Using
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "ReplaceDimID"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Sets one column of one tblDimensioning row directly in the database and stamps the change
    ''' time and user. The local table is not refreshed here.
    ''' </summary>
    Public Function UpdateCell(ByVal ID As Integer, ByVal Spalte As String, ByVal Value As String) As Boolean
        Dim Result As Boolean = False

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Return Result
                Else
                    ' The column name cannot be passed as a parameter, so it is bracketed and each
                    ' "]" is doubled. For example, Spalte "a]b" becomes "[a]]b]". The value is
                    ' always sent as NVarChar, and the server converts it to the column's type.
                    Using Com As New SqlClient.SqlCommand("UPDATE tblDimensioning SET [" & Replace(Spalte, "]", "]]") & "]=@Value,ChangedTimeStamp=@Time,ChangedUser=@User WHERE tblDimensioningID=@ID", Conn)

                        Com.Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        Com.Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        Com.Parameters.Add("Value", SqlDbType.NVarChar).Value = Value
                        Com.Parameters.Add("ID", SqlDbType.Int).Value = ID

                        ' The affected-row count is ignored, so an ID that matches no row still
                        ' returns True.
                        Com.ExecuteNonQuery()
                    End Using

                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - UpdateCell" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Result
        End Try
        Result = True
        Return Result
    End Function
    ''' <summary>
    ''' Adds a row only to the local table. It reaches the database on the next SaveDefinition.
    ''' </summary>
    Public Function AddNewRowToTblDimensioning(ByVal strPicture As String, Optional ByVal strComment As String = "", Optional ByVal strDimensioning As String = "") As Boolean
        Dim Result As Boolean = False
        Try
            Dim AddRow As dsParams.tblDimensioningRow = Dimensioning.NewtblDimensioningRow
            AddRow.Picture = strPicture
            ' Starts with NoPicture False. The Add event then runs
            ' HandleBaseDimensioningRowUpdate, which sets it to True when the file is missing from
            ' the template folder.
            AddRow.NoPicture = False
            AddRow.Comment = strComment
            AddRow.Dimensioning = strDimensioning
            ' Adding raises RowChanged with Add, so the attached handlers stamp the row and
            ' correct NoPicture before the call returns.
            Dimensioning.Rows.Add(AddRow)
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "AddNewRowToTblDimensioning"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try
        Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Loads the definitions that no tblDimensionAllocation row references into
    ''' dtDimensioningNoAllocation.
    ''' </summary>
    Public Function LoadWithNoAllocation() As Boolean
        Dim Result As Boolean = False
        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsLoadGrid LoadForShowGrid.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Result
                Else
                    ' NOT IN against a subquery matches nothing if the subquery returns a NULL. A
                    ' NULL fk_tblDimensioningID in tblDimensionAllocation therefore leaves the
                    ' result empty.
                    Using Com As New SqlClient.SqlCommand("Select * From tblDimensioning Where tblDimensioningID NOT IN (SELECT fk_tblDimensioningID FROM tblDimensionAllocation)", Conn)
                        Using DA As New SqlClient.SqlDataAdapter(Com)
                            dtDimensioningNoAllocation.Rows.Clear()
                            DA.Fill(dtDimensioningNoAllocation)
                        End Using
                    End Using
                End If
                Conn.Close()
            End Using
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "LoadWithNoAllocation"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try
        Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Loads the KTXT and MNR of every document that references the given dimensioning ID into
    ''' dtZuordnung. Any other columns of that table stay at their defaults.
    ''' </summary>
    Public Function LadeZuordnung(ByVal FK As Integer) As Boolean
        Dim Result As Boolean = False

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsLoadGrid LoadForShowGrid.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Result
                Else
                    Using Com As New SqlClient.SqlCommand("Select KTXT, MNR From tblDocument Where fk_tblDimensioningID = @FK", Conn)
                        Com.Parameters.Add("FK", SqlDbType.NVarChar)
                        Com.Parameters("FK").Value = FK
                        Using DA As New SqlClient.SqlDataAdapter(Com)
                            ' The rows are cleared inside the adapter block, so a connection
                            ' failure before this point leaves the previous rows in place.
                            dtZuordnung.Rows.Clear()
                            DA.Fill(dtZuordnung)
                        End Using
                    End Using
                End If
                Conn.Close()
            End Using
        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                .FunctionName = "LadeZurodnung"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try
        Result = True
        Return Result
    End Function

#End Region

#Region " Error Handling "
    ''' <summary>
    ''' Fehler  von clsParamsDefinitionBase zu durchreichen
    ''' </summary>
    ''' <param name="Args"></param>
    ''' <remarks></remarks>
    Private Sub HandleBaseError(ByVal Args As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
        ' Wired to the base class's ErrorOccurred in the constructor, so the base class's errors
        ' reach subscribers through this class's single ErrorHandling event.
        RaiseEvent ErrorHandling(Args)
    End Sub
#End Region ' Error Handling


#Region " Event Handling "

    ''' <summary>
    ''' Neue Bilder werden importiert
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub HandleBaseDimensioningRowUpdate(ByVal sender As Object, ByVal e As dsParams.tblDimensioningRowChangeEvent)
        ' Runs for Add and Change and sets NoPicture so it matches the file's existence. For
        ' example, when the file exists and NoPicture is True, the flag becomes False. When the
        ' file is missing and NoPicture is False, the flag becomes True. In every other case
        ' nothing changes.
        If e.Action = DataRowAction.Change Or e.Action = DataRowAction.Add Then
            ' The path is the template folder plus "\" plus the row's Picture value, so Picture
            ' must be a bare file name relative to that folder.
            Dim exist As Boolean = My.Computer.FileSystem.FileExists(AppSettings.NativSettingsObject.Vorlagen & "\" & e.Row.Picture)
            If exist And e.Row.NoPicture = True Then
                ' Setting NoPicture raises RowChanged again. Detaching first stops this handler
                ' from calling itself, but the stamping handler still runs on that nested change.
                RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
                e.Row.NoPicture = False
                AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
            ElseIf exist = False And e.Row.NoPicture = False Then
                RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
                e.Row.NoPicture = True
                AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stamps the current time and Windows user name into every row that is added or changed
    ''' locally, so SaveDefinition writes these values with the row.
    ''' </summary>
    Private Sub HandleAfterLoadDefinitionRowChanged(ByVal sender As Object, ByVal e As dsParams.tblDimensioningRowChangeEvent)
        If e.Action = DataRowAction.Change Or e.Action = DataRowAction.Add Then
            ' Writing the two columns raises RowChanged again. Detaching first prevents endless
            ' recursion.
            RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged
            e.Row.Item("ChangedTimeStamp") = Now
            e.Row.Item("ChangedUser") = My.User.Name
            AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleAfterLoadDefinitionRowChanged
        End If
    End Sub
    ''' <summary>
    ''' Runs the NoPicture correction over every loaded row at once, with the per-row handler
    ''' detached so each flag change is not checked a second time. The stamping handler still stamps
    ''' each changed row.
    ''' </summary>
    Private Function CheckNoPicture() As Boolean
        RemoveHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
        Try
            For Each Picture As dsParams.tblDimensioningRow In dtDimensioning
                Dim myFileInfo As New System.IO.FileInfo(AppSettings.NativSettingsObject.Vorlagen & "\" & Picture.Picture)
                If myFileInfo.Exists = True And Picture.NoPicture = True Then
                    Picture.NoPicture = False
                ElseIf myFileInfo.Exists = False And Picture.NoPicture = False Then
                    Picture.NoPicture = True
                End If
            Next
        Catch exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = exp
                .FunctionName = "CheckNoPicture"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            ' On an exception the function exits before the AddHandler below, so the NoPicture
            ' handler stays detached. The return value is always the default False.
            Exit Function
        End Try
        AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
    End Function

#End Region

#Region "Handle Improting and delete pics"
    ''' <summary>
    ''' Inserts a new definition with only a comment and a change stamp directly into the database.
    ''' The local table does not show it until the next load.
    ''' </summary>
    Public Function AddNewRow(ByVal Name As String) As Boolean
        Dim Result As Boolean = False
        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Return Result
                Else

                    Using Com As New SqlClient.SqlCommand("INSERT INTO tblDimensioning (Comment,ChangedTimeStamp,ChangedUser) VALUES (@Comment,@Time,@User)", Conn)

                        Com.Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        Com.Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        Com.Parameters.Add("Comment", SqlDbType.NVarChar).Value = Name

                        Com.ExecuteNonQuery()
                    End Using

                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - AddNewRow" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Result
        End Try
        Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Like the other overload, but it also stores the picture file name and the catalog image
    ''' bytes, for example the bytes from CreateKatalogPicForTif.
    ''' </summary>
    Public Function AddNewRow(ByVal Name As String, ByVal Picture As String, ByVal bPicture As Byte()) As Boolean
        Dim Result As Boolean = False
        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Return Result
                Else

                    Using Com As New SqlClient.SqlCommand("INSERT INTO tblDimensioning (Comment,ChangedTimeStamp,ChangedUser,Picture,Picture_Katalog) VALUES (@Comment,@Time,@User,@Picture,@Picture_Katalog)", Conn)

                        Com.Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        Com.Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        Com.Parameters.Add("Comment", SqlDbType.NVarChar).Value = Name
                        Com.Parameters.Add("Picture", SqlDbType.NVarChar).Value = Picture
                        Com.Parameters.Add("Picture_Katalog", SqlDbType.VarBinary).Value = bPicture
                        Com.ExecuteNonQuery()
                    End Using

                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - AddNewRow" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Result
        End Try
        Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Clears the stored catalog image of one row by setting Picture_Katalog to NULL. The change is
    ''' stamped, and True is returned even when no row matched the ID.
    ''' </summary>
    Public Function DeleteKatalogPictureForID(ByVal DimensioningID As Integer) As Boolean
        Dim Result As Boolean = False

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Return Result
                Else
                    Using Com As New SqlClient.SqlCommand("UPDATE tblDimensioning SET Picture_Katalog=@NoPic,ChangedTimeStamp=@Time,ChangedUser=@User WHERE tblDimensioningID=@ID", Conn)

                        Com.Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        Com.Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        Com.Parameters.Add("NoPic", SqlDbType.Binary).Value = DBNull.Value
                        Com.Parameters.Add("ID", SqlDbType.Int).Value = DimensioningID

                        Com.ExecuteNonQuery()
                    End Using

                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - DeleteKatalogPictureForID" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Result
        End Try
        Result = True
        Return Result
    End Function
    ''' <summary>
    ''' Replaces the catalog image of one row. It returns True only when exactly one row was
    ''' updated, and it then reloads the local table whatever that count was.
    ''' </summary>
    Public Function SaveKatalogPictureForID(ByVal DimensioningID As Integer, ByVal aByte As Byte()) As Boolean
        Dim result As Boolean = False

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Return result
                Else
                    Using Com As New SqlClient.SqlCommand("UPDATE tblDimensioning SET Picture_Katalog=@aByte,ChangedTimeStamp=@Time,ChangedUser=@User WHERE tblDimensioningID=@ID", Conn)
                        Com.Parameters.Add("Time", SqlDbType.DateTime).Value = Now
                        Com.Parameters.Add("User", SqlDbType.NVarChar).Value = My.User.Name
                        Com.Parameters.Add("aByte", SqlDbType.VarBinary).Value = aByte
                        Com.Parameters.Add("ID", SqlDbType.Int).Value = DimensioningID
                        Dim NumberOfAffectedRows As Integer = Com.ExecuteNonQuery()
                        If NumberOfAffectedRows = 1 Then
                            result = True
                        End If
                    End Using
                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - SaveKatalogPictureForID" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return result
        End Try
        ' This reload runs only when no exception occurred. It discards any unsaved local edits in
        ' dtDimensioning.
        LoadDefinition()
        Return result
    End Function

    ''' <summary>
    ''' Überprüfen ob die ID verwendet wird
    ''' </summary>
    ''' <param name="fk"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckForDeleteIntblDocument(ByVal fk As Integer) As Integer

        ' -1 means the count could not be read because of a closed connection or an exception.
        ' Zero means no document uses the ID.
        Dim result As Integer = -1
        Try
            Using conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                conn.Open()
                If conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition CheckForDeleteIntblDocument.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Try
                Else
                    Using com As New SqlClient.SqlCommand("Select count(fk_tblDimensioningID) as anzahl From tblDocument Where fk_tblDimensioningID = @fk", conn)
                        com.Parameters.Add("fk", SqlDbType.NVarChar)
                        com.Parameters("fk").Value = fk
                        Using rd As SqlClient.SqlDataReader = com.ExecuteReader()
                            If rd.HasRows Then
                                ' COUNT always returns exactly one row, so this loop sets result
                                ' once.
                                While rd.Read
                                    result = CInt(rd.Item("anzahl"))
                                End While
                            End If
                        End Using
                    End Using
                End If
            End Using
        Catch exp As Exception
            Dim args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With args
                .SystemException = exp
                .FunctionName = "CheckForDeleteIntblDocument"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(args)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Überprüfen ob die ID verwendet wird
    ''' </summary>
    ''' <param name="fk"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckForDeleteIntblDimensionAllocation(ByVal fk As Integer) As Integer

        ' Same contract as CheckForDeleteIntblDocument, but it counts references in
        ' tblDimensionAllocation: -1 for failure, otherwise the number of rows that use the ID.
        Dim result As Integer = -1
        Try
            Using conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                conn.Open()
                If conn.State <> ConnectionState.Open Then
                    MessageBox.Show("Fehler beim Verbinden mit der Datenbank in clsParamsDefinition CheckForDeleteIntblDimensionAllocation.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Try
                Else
                    Using com As New SqlClient.SqlCommand("Select count(fk_tblDimensioningID) as anzahl From tblDimensionAllocation Where fk_tblDimensioningID = @fk", conn)
                        com.Parameters.Add("fk", SqlDbType.NVarChar)
                        com.Parameters("fk").Value = fk
                        Using rd As SqlDataReader = com.ExecuteReader()
                            If rd.HasRows Then
                                While rd.Read
                                    result = CInt(rd.Item("anzahl"))
                                End While
                            End If
                        End Using
                    End Using
                End If
            End Using
        Catch exp As Exception
            Dim args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With args
                .SystemException = exp
                .FunctionName = "CheckForDeleteIntblDimensionAllocation"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(args)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' An error is shown and reported as True, the same result as "allocated". DeleteRow then
    ''' does not delete.
    ''' </summary>
    Public Function CheckForAllocationConnection(ByVal ID As Integer) As Boolean
        ' Checks for allocation rows with the same tblDimensionAllocation count as
        ' CheckForDeleteIntblDimensionAllocation, but reduces the result to a Boolean for
        ' DeleteRow. A connection that is not open leaves Result False.
        Dim Result As Boolean = False
        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.KatalogSQLSettings.ConnectionString)
                Conn.Open()
                If Conn.State <> ConnectionState.Open Then
                    Exit Try
                Else
                    Using Com As New SqlClient.SqlCommand("SELECT COUNT(*) FROM tblDimensionAllocation WHERE fk_tblDimensioningID=@ID", Conn)
                        Com.Parameters.Add("ID", SqlDbType.Int).Value = ID
                        ' COUNT(*) never returns NULL, so the conversion always receives a number.
                        Dim Count As Integer = CType(Com.ExecuteScalar, Integer)
                        If Count > 0 Then Result = True
                    End Using
                End If
                Conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("clsParamsDefinition - CheckForAllocationConnection" & vbCrLf & ex.Message, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Result = True
            Exit Try
        End Try
        Return Result
    End Function
#End Region

#Region "Unused Drawings"

    ''' <summary>
    ''' Rebuilds dtUnusedDrawings from the files in the top level of the template folder that no row
    ''' in Dimensioning names in its Picture column. For example, files A.tif, B.tif and Thumbs.db
    ''' with one row whose Picture is "A.tif" give a single entry, B.tif.
    ''' </summary>
    Public Function RefreshUnUsedDrawings() As Boolean
        Dim Result As Boolean = False

        Try
            Dim Dir As New System.IO.DirectoryInfo(AppSettings.NativSettingsObject.Vorlagen)
            ' Cleared before the scan. If GetFiles throws, the table stays empty and the method
            ' returns False.
            dtUnusedDrawings.Rows.Clear()

            For Each FileName As System.IO.FileInfo In Dir.GetFiles
                If FileName Is Nothing Then Continue For
                ' Thumbs.db is the Windows thumbnail cache, not a drawing, so it is never listed.
                If FileName.Name = "Thumbs.db" Then Continue For
                ' The match uses the string = operator on the exact file name, so it only sees
                ' rows that are currently loaded in Dimensioning, not rows stored in the database
                ' only.
                Dim Picture = From p As dsParams.tblDimensioningRow In Dimensioning
                              Where p.Picture = FileName.Name
                If Picture.Count = 0 Then
                    Dim Row As dsParams.UnusedDrawingsRow = dtUnusedDrawings.NewUnusedDrawingsRow
                    Row.FileName = FileName.Name
                    dtUnusedDrawings.Rows.Add(Row)
                End If
            Next

        Catch Exp As Exception
            Dim Args As New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs
            With Args
                .SystemException = Exp
                ' The error reports the name SearchUnUsedDrawings, not the method's own name, so
                ' search logs for that name.
                .FunctionName = "SearchUnUsedDrawings"
                .ClassName = "clsParamsDefinition"
            End With
            RaiseEvent ErrorHandling(Args)
            Return Result
        End Try

        Result = True
        Return Result
    End Function


#End Region


    ''' <summary>
    ''' The order matters. The table must exist before LoadDefinition fills it. The NoPicture
    ''' handler is attached only after the load, so loaded rows are not checked during construction.
    ''' No outside code can have subscribed to ErrorHandling yet, so errors raised by this first
    ''' load reach no handler.
    ''' </summary>
    Sub New()
        MyBase.New()
        dtDimensioning = New dsParams.tblDimensioningDataTable
        ' ErrorOccurred is declared by the base class. Subscribing here forwards those errors
        ' through HandleBaseError.
        AddHandler ErrorOccurred, AddressOf HandleBaseError
        LoadDefinition()
        AddHandler dtDimensioning.tblDimensioningRowChanged, AddressOf HandleBaseDimensioningRowUpdate
    End Sub

    ''' <summary>
    ''' Scales the image file to a 1000 by 700 JPEG and returns the bytes for Picture_Katalog. On
    ''' failure it raises ErrorHandling and returns Nothing, because the function ends without a
    ''' Return.
    ''' </summary>
    Public Function CreateKatalogPicForTif(ByVal FullName As String) As Byte()
        ' The abort callback is required by GetThumbnailImage but is not called in GDI+ 1.0. A
        ' lambda that returns True is enough.
        Dim GetThumbnailImageAbort As Image.GetThumbnailImageAbort = Function() True
        Dim MemoryStream As New IO.MemoryStream
        Try
            Using SourceImage As Image = Image.FromFile(FullName)
                ' The size is fixed at 1000 by 700, so the source aspect ratio is not kept. A 2000
                ' by 2000 source, for example, is stretched to 1000 by 700.
                Using Thumbnail As Image = SourceImage.GetThumbnailImage(1000, 700, GetThumbnailImageAbort, Nothing)
                    Thumbnail.Save(MemoryStream, Imaging.ImageFormat.Jpeg)
                End Using
            End Using
            Return MemoryStream.ToArray
        Catch Exp As Exception
            RaiseEvent ErrorHandling(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsDefinition", "CreateKatalogPicForTif", Exp, "Fehler beim erstellen der Grafik aus einem .TIF"))
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Handles the base class's DataChanged event by reloading dtDimensioning. DeleteRow also calls
    ''' it directly after a delete.
    ''' </summary>
    Private Sub HandleDataChanged() Handles Me.DataChanged
        LoadDefinition()
    End Sub

End Class
