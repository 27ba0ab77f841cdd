' Reads help-picture rows from the catalogue SQL database into a typed data table and exposes that
' table to callers. It can load either every row or only the rows for one solid step. Both loads
' empty the table first, report failure through the ErrorOccurred event and a False result instead
' of throwing, and return True only after a complete fill. When the base class signals changed
' data, the class reloads the full, unfiltered list. Errors raised by the base class are passed on
' through this class's own ErrorOccurred event.
Imports System.Data.SqlClient
Imports OBREREN.Cad.Profile.Logic.Document.shared
Imports OBREREN.Global.ToolBox.Controls
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.MediaManagement.MMShared.tool.solid
Imports OBREREN.Global.ToolBox.Directory

Namespace tool.solid
Public Class clsSolidHelpPicture
    Inherits clsSolidHelpPictureBase
    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)

    Private WithEvents _tblSolidHelpPicture As New dsSolid.SolidHelpPictureDataTable

    Public Sub New()
        MyBase.New()
    End Sub
    Public ReadOnly Property tblSolidHelpPicture As dsSolid.SolidHelpPictureDataTable
        Get
            Return _tblSolidHelpPicture
        End Get
    End Property
    ''' <summary>
    ''' Shadows hides the base LoadList, so a call made through a clsSolidHelpPictureBase reference
    ''' runs the base version, not this one.
    ''' </summary>
    Public Shadows Function LoadList() As Boolean
        ' The table is emptied before connecting, so on any failure the caller is left with no
        ' rows rather than stale ones.
        ClearMe()

        LoadList = False

        Try
            ' The appended Application Name tags this connection so it can be identified on the
            ' server side.
            Using ConnSQL As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - tool.solid.clsSolidHelpPicture'")
                ConnSQL.Open()

                'Load Definitionen
                If ConnSQL.State = Data.ConnectionState.Open Then
                    Using CmdSQL As New SqlCommand("SELECT tblSolidHelpPictureID,Step,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,
                                          STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,STS17,STS18,STS19,STS20,CreatedBy,
                                          CreatedHost,Created,ModifiedBy,ModifiedHost,Modified FROM tblSolidHelpPicture", ConnSQL)

                        Using Sdp As New SqlDataAdapter(CmdSQL)
                            Sdp.Fill(_tblSolidHelpPicture)
                        End Using
                    End Using
                Else
                    ' Reached only when Open returned without throwing but the state is not Open;
                    ' the result stays False.
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPicture", "Load", "Laden der DB fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." &
                                vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                'DB schließen
                ConnSQL.Close()
            End Using
        Catch ex As Exception
            ' Catches every exception, including a failed Open or Fill, and turns it into an event
            ' so the caller sees only the False result.
            RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPicture", "Load", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try

        LoadList = True

    End Function

    Public Shadows Function LoadList(StepSolid As clsDefinition.SolidSTEP) As Boolean
        ClearMe()

        LoadList = False

        Try
            Using ConnSQL As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - tool.solid.clsSolidHelpPicture'")
                ConnSQL.Open()

                'Load Definitionen
                If ConnSQL.State = Data.ConnectionState.Open Then
                    Using CmdSQL As New SqlCommand("SELECT tblSolidHelpPictureID,Step,Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,
                                          STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,STS17,STS18,STS19,STS20,CreatedBy,
                                          CreatedHost,Created,ModifiedBy,ModifiedHost,Modified FROM tblSolidHelpPicture WHERE Step=@Step", ConnSQL)

                        ' The enum value is sent as an Int parameter, so it must match the integer
                        ' stored in the Step column.
                        CmdSQL.Parameters.Add("Step", SqlDbType.Int).Value = StepSolid

                        Using Sdp As New SqlDataAdapter(CmdSQL)
                            Sdp.Fill(_tblSolidHelpPicture)
                        End Using
                    End Using
                Else
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPicture", "Load", "Laden der DB fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." &
                                vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                'DB schließen
                ConnSQL.Close()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsSolidHelpPicture", "Load", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try

        LoadList = True

    End Function

    ''' <summary>
    ''' Always reloads all rows, even if the last load was filtered to one step.
    ''' </summary>
    Private Sub Reload() Handles MyBase.DataChanged
        LoadList()
    End Sub

    Private Sub HandleBaseError(ByVal ErrorArgs As ErrorArgs) Handles MyBase.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub

    ''' <summary>
    ''' Local rows are cleared before the base class clears its own state.
    ''' </summary>
    Public Overrides Sub Clear()
        ClearMe()
        MyBase.Clear()
    End Sub
    Private Sub ClearMe()
        _tblSolidHelpPicture.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Hands the given table and this class's table to the shared parser and returns the parser's
    ''' integer result unchanged.
    ''' </summary>
    Public Function Parse(ByVal TabletoParse As DataTable) As Integer
        Debug.Print("clsSolidHelpPicture Parse")
        Return Global.OBREREN.MediaManagement.Params.Parser.Parser.ParseTablesWithSTS1(TabletoParse, _tblSolidHelpPicture)
    End Function

End Class
End Namespace
