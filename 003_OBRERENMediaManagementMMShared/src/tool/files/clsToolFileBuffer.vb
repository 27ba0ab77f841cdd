Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace tool.files
    ''' <summary>
    ''' The buffered files of one tool revision (rows of tblToolFileBuffer for an MNR, CAD revision
    ''' and CAD version), waiting to be handed over to tblToolFile. The solid workflow buffers its
    ''' files with an empty revision and version, which an empty revision and version find.
    ''' </summary>
    Public Class clsToolFileBuffer
        Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

        Public ReadOnly Property tblToolFileBuffer As New dsFiles.tblToolFileBufferDataTable

        Public Function Load(MNR As String, Revision As String, Version As String) As Boolean
            _tblToolFileBuffer.Rows.Clear()
            Try
                Using con As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    Using cmd As New SqlClient.SqlCommand("SELECT * FROM tblToolFileBuffer WHERE MNR=@MNR AND COALESCE(CAD_Revision,'')=@Revision AND COALESCE(CAD_Version,'')=@Version", con)
                        With cmd.Parameters
                            .Add("MNR", SqlDbType.NVarChar).Value = MNR
                            .Add("Revision", SqlDbType.NVarChar).Value = Revision
                            .Add("Version", SqlDbType.NVarChar).Value = Version
                        End With
                        Using da As New SqlClient.SqlDataAdapter(cmd)
                            da.Fill(_tblToolFileBuffer)
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New ErrorArgs("clsToolFileBuffer", "Load", ex, "Laden der tblToolFileBuffer fehlgeschlagen"))
                Return False
            End Try
            Return True
        End Function
    End Class
End Namespace
