' Reads drawing to-do entries from the catalog SQL database and relates them to PNG exports on
' disk. CheckFileState is shared and needs no instance: it compares the stored Date of one entry
' with the creation time of matching PNG files in the export folder's PNG subfolder. Instance
' members fill typed tables. LoadFromDatabase refills the cached _dtDrawingToDo on every read of
' DrawingToDoList or on a call to Load. GetStatusTable builds a fresh, status-filtered table that
' GenerateReport previews. Each database call opens its own connection from the settings object
' and tags it with a fixed application name.
Imports System.Windows.Forms

Public Class clsDrawingToDo
    Public Const DrawingStaturReturnTableName As String = "tblDrawingToDo"

    ''' <summary>
    ''' Cached result of the last full load, refilled in place by LoadFromDatabase and emptied by
    ''' Clear, so callers holding this table object see those changes.
    ''' </summary>
    Private _dtDrawingToDo As New dsDrawingToD.tblDrawingToDoDataTable

    ''' <summary>
    ''' Shared initializer runs once per type, so the export folder setting is read at first use and
    ''' later changes to it are not seen by CheckFileState.
    ''' </summary>
    Private Shared PNGFolder As New IO.DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder & "\PNG\")
    ReadOnly Property DrawingToDoList As dsDrawingToD.tblDrawingToDoDataTable
        Get
            ' Every read runs the full query again, so accessing this property inside a loop costs
            ' one database round trip per access; the same table object is returned each time.
            Me.LoadFromDatabase()
            Return _dtDrawingToDo
        End Get
    End Property

    ''' <summary>
    ''' Returns None when no entry has this MNR or no PNG matches. With exactly one matching file it
    ''' returns Done or Overwrite, depending on the file's creation time versus the entry Date. With
    ''' more than one matching file it returns MultipleResult.
    ''' </summary>
    Public Shared Function CheckFileState(ByVal MNR As String) As DrawingFileState
        Dim dtDate As Date
        Dim objFiles() As IO.FileInfo

        CheckFileState = DrawingFileState.None

        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDo'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select Date from tblDrawingToDo Where MNR=@MNR", objSQLConnection)
                objSQLCommand.Parameters.Add("MNR", SqlDbType.NVarChar)

                objSQLCommand.Parameters("MNR").Value = MNR

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        ' Only the first row is read, so if several entries share the MNR their
                        ' other dates are ignored.
                        objSQLDataReader.Read()
                        dtDate = CDate(objSQLDataReader("Date"))

                        ' The wildcards match MNR anywhere in the file name: MNR 123 matches both
                        ' A123.PNG and 1234_x.PNG, which gives MultipleResult.
                        objFiles = PNGFolder.GetFiles("*" & MNR & "*.PNG")

                        Select Case objFiles.Length
                            Case 0
                                CheckFileState = DrawingFileState.None
                            Case 1
                                ' Example: an entry dated 10:00 with a PNG created 10:05 gives
                                ' Done, while a PNG created 09:55 predates the request and gives
                                ' Overwrite.
                                If objFiles(0).CreationTime > dtDate Then
                                    CheckFileState = DrawingFileState.Done
                                Else
                                    CheckFileState = DrawingFileState.Overwrite
                                End If
                            Case Else
                                CheckFileState = DrawingFileState.MultipleResult
                        End Select
                        ' Leaving from inside the Using blocks still disposes the reader, command
                        ' and connection.
                        Exit Function
                    Else
                        CheckFileState = DrawingFileState.None
                    End If

                End Using
            End Using

            objSQLConnection.Close()
        End Using

    End Function

    'Forced Load
    Protected Friend Function Load() As Boolean
        Return Me.LoadFromDatabase()
    End Function

    Private Function LoadFromDatabase() As Boolean
        LoadFromDatabase = False

        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDo'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select STD.tblDrawingToDoID,STD.MNR,STD.KTXT,STD.DocNumber,STD.Date,STD.Status,STD.Comment,SD.tblSuggestionDefinitionID,SD.Name as SuggestionName from tblDrawingToDo as STD left outer join tblDrawingToDoSuggestion as STDS on STD.tblDrawingToDoID=STDS.FK_tblDrawingToDoID left outer join tblSuggestionDefinition as SD on STDS.FK_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID", objSQLConnection)
                Using objSQLDataAdapter As New SqlClient.SqlDataAdapter(objSQLCommand)
                    ' Rows are cleared before Fill so a reload replaces the contents instead of
                    ' appending. The left joins can give one row per suggestion for the same
                    ' entry, and an entry without suggestions gets null suggestion columns.
                    _dtDrawingToDo.Rows.Clear()
                    objSQLDataAdapter.Fill(_dtDrawingToDo)
                End Using
            End Using

            objSQLConnection.Close()
        End Using

        LoadFromDatabase = True
    End Function

#Region "Create..."
    ''' <summary>
    ''' Typ serves as both the report caption and the status filter. The preview dialog is modal, so
    ''' disposal runs only after the user closes it. True is returned whether or not any rows were
    ''' found.
    ''' </summary>
    Public Function GenerateReport(ByVal Typ As DrawingToDoStatusCode) As Boolean
        Dim dt As New dsDrawingToD.tblDrawingToDoDataTable
        Dim objReport As New xrDrawingToDoList

        objReport.xrlblStatusCode.Text = Typ.ToString


        objReport.DataSource = Me.GetStatusTable(Typ)

        Dim report As New DevExpress.XtraPrinting.PrintTool(objReport.PrintingSystem)
        report.ShowPreviewDialog()
        report.Dispose()
        objReport.Dispose()
        Return True
    End Function
#End Region

#Region "Changes..."
    Private Function GetStatusTable(ByVal StatusCode As DrawingToDoStatusCode) As dsDrawingToD.tblDrawingToDoDataTable
        Dim dtDrawingToDo As New dsDrawingToD.tblDrawingToDoDataTable
        ' Assigning the result first means the early Exit Function still hands back an empty table
        ' instead of Nothing.
        GetStatusTable = dtDrawingToDo
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsDrawingToDo'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select STD.tblDrawingToDoID,STD.MNR,STD.KTXT,STD.DocNumber,STD.Date,STD.Status,STD.Comment,SD.tblSuggestionDefinitionID,SD.Name as SuggestionName from tblDrawingToDo as STD left outer join tblDrawingToDoSuggestion as STDS on STD.tblDrawingToDoID=STDS.FK_tblDrawingToDoID left outer join tblSuggestionDefinition as SD on STDS.FK_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID where STD.Status=@Status", objSQLConnection)
                objSQLCommand.Parameters.Add("Status", SqlDbType.Int)
                ' The enum goes in as its integer value to match the Int parameter and the numeric
                ' Status column.
                objSQLCommand.Parameters("Status").Value = StatusCode
                Using objSQLDataAdapter As New SqlClient.SqlDataAdapter(objSQLCommand)
                    objSQLDataAdapter.Fill(dtDrawingToDo)
                End Using
            End Using

            objSQLConnection.Close()
        End Using

        Return dtDrawingToDo
    End Function
#End Region

#Region "Clear Object..."
    ''' <summary>
    ''' Empties the cached table without touching the database; the next read of DrawingToDoList
    ''' refills it.
    ''' </summary>
    Public Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _dtDrawingToDo.Rows.Clear()
    End Sub
#End Region

End Class
