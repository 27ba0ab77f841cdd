' Reads to-do records from the catalogue database, joined with any suggestion definitions linked
' to them. The records are either exposed as a cached table or shown in a printable report
' filtered by status. SolidToDoList refills the shared table on every read, so each access runs a
' query and replaces the earlier rows. GenerateReport fills a separate new table for one status
' and shows it in a preview dialog, leaving the cached table unchanged. Both queries use the
' catalogue connection string from application settings, with an application name added.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsSolidToDo
    Public Const SolidStaturReturnTableName As String = "tblSolidToDo"
    Private _dtSolidToDo As New dsSolidToD.tblSolidToDoDataTable
    Public Sub New()
        MyBase.New()
    End Sub
    Public ReadOnly Property SolidToDoList() As dsSolidToD.tblSolidToDoDataTable
        Get
            ' Each read of the property reloads the data. The same table instance is returned
            ' every time, so anything bound to it sees its rows replaced.
            LoadFromDatabase()
            Return _dtSolidToDo
        End Get
    End Property
    Protected Friend Function Load() As Boolean
        Return LoadFromDatabase()
    End Function
    Private Function LoadFromDatabase() As Boolean
        Dim blnRetVal As Boolean = False
        Using sqlcon As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsSolidToDo'")
            sqlcon.Open()
            ' If the connection is not open, a message box is shown and False is returned without
            ' touching the cached table.
            If sqlcon.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return blnRetVal
            End If
            ' The left outer joins keep to-dos that have no suggestion, and their suggestion
            ' columns are null. A to-do linked to several suggestions appears once for each
            ' suggestion.
            Using sqlcom As New SqlCommand("Select STD.tblSolidToDoID,STD.MNR,STD.KTXT,STD.DocNumber,STD.Date,STD.Status,STD.Comment,SD.tblSuggestionDefinitionID,SD.Name as SuggestionName from tblSolidToDo as STD left outer join tblSolidToDoSuggestion as STDS on STD.tblSolidToDoID=STDS.FK_tblSolidToDoID left outer join tblSuggestionDefinition as SD on STDS.FK_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID", sqlcon)
                Using sqlda As New SqlDataAdapter(sqlcom)
                    ' The table is emptied first so that rows from an earlier load do not remain
                    ' alongside the new result.
                    _dtSolidToDo.Rows.Clear()
                    sqlda.Fill(_dtSolidToDo)
                End Using
            End Using
            sqlcon.Close()
        End Using
        ' True is reached only after Fill returns. A query exception goes to the caller instead.
        blnRetVal = True
        Return blnRetVal
    End Function

    ''' <summary>
    ''' The report label shows the enum name of the status. Once the preview closes, the function
    ''' returns True.
    ''' </summary>
    Public Function GenerateReport(Typ As SolidToDoStatusCode) As Boolean
        Dim rv As Boolean
        Dim dt As New dsSolidToD.tblSolidToDoDataTable
        Dim xr As xrSolidToDoList = New xrSolidToDoList
        xr.xrlblStatusCode.Text = Typ.ToString

        ' The report is bound to a freshly queried table and never to the cached SolidToDoList
        ' table.
        xr.DataSource = GetStatusTable(Typ)
        Dim tool As New DevExpress.XtraPrinting.PrintTool(xr.PrintingSystem)
        ' The preview is shown as a dialog, so the tool and report are disposed only after the
        ' user closes it.
        tool.ShowPreviewDialog()
        rv = True
        tool.Dispose()
        xr.Dispose()
        Return rv
    End Function
    Private Function GetStatusTable(StatusCode As SolidToDoStatusCode) As dsSolidToD.tblSolidToDoDataTable

        Dim dt As New dsSolidToD.tblSolidToDoDataTable
        Using sqlcon As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsSolidToDo'")
            sqlcon.Open()
            If sqlcon.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On a failed connection an empty table is returned, so the report shows no rows.
                Return dt
            End If

            Using sqlcom As New SqlCommand("Select STD.tblSolidToDoID,STD.MNR,STD.KTXT,STD.DocNumber,STD.Date,STD.Status,STD.Comment,SD.tblSuggestionDefinitionID,SD.Name as SuggestionName from tblSolidToDo as STD left outer join tblSolidToDoSuggestion as STDS on STD.tblSolidToDoID=STDS.FK_tblSolidToDoID left outer join tblSuggestionDefinition as SD on STDS.FK_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID where STD.Status=@Status", sqlcon)
                ' The enum is sent as an integer, so a status whose underlying value is 2 selects
                ' rows where Status = 2.
                sqlcom.Parameters.Add("Status", SqlDbType.Int)
                sqlcom.Parameters("Status").Value = StatusCode
                Using sqlda As New SqlDataAdapter(sqlcom)
                    sqlda.Fill(dt)
                End Using
            End Using
            sqlcon.Close()
        End Using
        Return dt
    End Function
    Public Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' This only empties the cache. The next read of SolidToDoList fills it again from the
    ''' database.
    ''' </summary>
    Private Sub ClearMe()
        _dtSolidToDo.Rows.Clear()
    End Sub
End Class
