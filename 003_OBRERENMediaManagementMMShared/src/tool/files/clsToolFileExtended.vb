' Loads every tool file row for one document, joined with its theme name, into a typed data table
' kept alongside the inherited tool file state. Load clears both the base state and the table
' before filling, so repeated loads do not pile up rows, and then runs a file-existence check over
' the loaded rows. Errors from the base class and the theme object are relayed through this
' class's own ErrorOccurred.
Option Explicit On
Option Strict Off
Option Infer On

Imports OBREREN.Global.ToolBox.File
Imports OBREREN.Global.ToolBox.ErrorHandling
Namespace tool.files
    Public Class clsToolFileExtended
        Inherits clsToolFile
        Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

        Public Sub New()
        End Sub
        Public Sub New(Theme As String)

            _Theme = Theme
        End Sub

        ''' <summary>
        ''' Load and Clear work on the backing field _tblToolFileExtended, which this property
        ''' exposes.
        ''' </summary>
        ReadOnly Property tblToolFileExtended As New dsFiles.ToolFileDataTable
        ''' <summary>
        ''' Relays errors from the base class and from _clsTheme so subscribers of this type receive
        ''' them too.
        ''' </summary>
        Private Sub HandleErrorOccurred(ByVal ErrorArgs As ErrorArgs) Handles MyBase.ErrorOccurred, _clsTheme.ErrorOccurred
            ' Ein Ereignis erneut auslösen, um es an den ursprünglichen Ereignis-Konsumenten weiterzugeben
            RaiseEvent ErrorOccurred(ErrorArgs)
        End Sub

#Region "Load"
        Public Function Load(tblDocumentID As Integer) As Boolean
            Return LoadListFromDatabase(tblDocumentID)
        End Function

        ''' <summary>
        ''' Returns False when the connection does not open or any exception occurs, and True
        ''' otherwise, including when the document has no tool files. The document ID is stored
        ''' before the query, so it stays set even when loading fails.
        ''' </summary>
        Private Function LoadListFromDatabase(tblDocumentID As Integer) As Boolean
            Dim bResult As Boolean = False

            Call Clear()

            _ifk_tblDocumentID = tblDocumentID


            Try
                Using SQLTMPCon As New SqlClient.SqlConnection(OBREREN.MediaManagement.MMShared.modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    SQLTMPCon.Open()

                    If SQLTMPCon.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileExtended", "LoadListFromDatabase()", ErrorArgsDefinitions.FriendlyErrorText.DatabaseConnection))
                        Exit Function
                    End If

                    Using SQLCommand As New SqlClient.SqlCommand
                        SQLCommand.Connection = SQLTMPCon

                        ' The inner join drops tool files whose theme ID has no tblTheme row;
                        ' FileName joins name and extension, so "plan" and ".pdf" give "plan.pdf".
                        SQLCommand.CommandText = "SELECT tf.tblToolFileID, tf.fk_tblDocumentID, tf.[File], (tf.Name + tf.Extension) as FileName, 
                                  tf.DocTyp, tf.FileClass, tf.FileSubClass,tf.fk_tblThemeID, th.Name as ThemeName,tf.CreatedBy,tf.Created, tf.Modified,tf.ModifiedBy
                                  FROM tblToolFile as tf INNER JOIN tblTheme as th ON th.tblThemeID=tf.fk_tblThemeID
                                  WHERE tf.fk_tblDocumentID=@DocID"

                        With SQLCommand.Parameters
                            .Add("DocID", SqlDbType.Int).Value = tblDocumentID
                        End With

                        Using SQLTMPAdapter As New SqlClient.SqlDataAdapter(SQLCommand)
                            ' Fill appends to the table, which the Clear call at the start
                            ' emptied.
                            SQLTMPAdapter.Fill(_tblToolFileExtended)
                        End Using
                    End Using

                    SQLTMPCon.Close()
                End Using

                Call CheckFilesExist(_tblToolFileExtended)
            Catch Ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileExtended", "LoadListFromDatabase", Ex, "Fehler beim Laden"))
                Exit Function
            End Try

            bResult = True
            Return bResult
        End Function


#End Region

        ''' <summary>
        ''' Also empties the extended table, so a following Load starts with no rows.
        ''' </summary>
        Public Overrides Sub Clear()
            MyBase.Clear()

            _tblToolFileExtended.Rows.Clear()
        End Sub

    End Class

End Namespace
