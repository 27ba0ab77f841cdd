Imports System.Data.SqlClient

Namespace tool.params

    ''' <summary>
    ''' The parameter record of one tool in the catalogue (tblDocument.Dimension, the "name=value;..."
    ''' string, and FK_tblDimensioningID, its parameter set), loaded by MNR. clsParamsBuffer.Datenuebernahme
    ''' uses it to move a buffered string onto its tool. Database failures are thrown as SqlException.
    ''' </summary>
    Public Class clsParams

        Public Class clsParamsData
            Public Property tblDocumentID As Integer = -1
            Public Property MNR As String = ""
            Public Property ParamsValueString As String = ""
            Public Property tblDimensioningID As Integer = -1
        End Class

        Public Property ParamsData As New clsParamsData

        ''' <summary>
        ''' Loads the tool with this MNR; an empty Revision or Version matches any. Returns False
        ''' when no such tool exists, and ParamsData is then empty.
        ''' </summary>
        Public Function Load(ByVal MNR As String, ByVal Revision As String, ByVal Version As String) As Boolean
            ParamsData = New clsParamsData
            Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsParams'")
                cn.Open()
                Using cmd As New SqlCommand("SELECT tblDocumentID, MNR, Dimension, FK_tblDimensioningID FROM tblDocument WHERE MNR=@MNR AND (@Rev='' OR CAD_Revision=@Rev) AND (@Ver='' OR CAD_Version=@Ver)", cn)
                    cmd.Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                    cmd.Parameters.Add("Rev", SqlDbType.NVarChar).Value = If(Revision, "")
                    cmd.Parameters.Add("Ver", SqlDbType.NVarChar).Value = If(Version, "")
                    Using reader As SqlDataReader = cmd.ExecuteReader
                        If Not reader.Read Then Return False
                        ParamsData.tblDocumentID = CInt(reader("tblDocumentID"))
                        ParamsData.MNR = CStr(reader("MNR"))
                        If Not IsDBNull(reader("Dimension")) Then ParamsData.ParamsValueString = CStr(reader("Dimension"))
                        If Not IsDBNull(reader("FK_tblDimensioningID")) Then ParamsData.tblDimensioningID = CInt(reader("FK_tblDimensioningID"))
                    End Using
                End Using
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Stores the buffered parameter string and ParamsData.tblDimensioningID on the loaded tool.
        ''' Returns False when no tool is loaded or its row is gone.
        ''' </summary>
        Public Function SetParams(ByVal ParamsValueString As String) As Boolean
            If ParamsData.tblDocumentID < 0 Then Return False
            Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsParams'")
                cn.Open()
                Using cmd As New SqlCommand("UPDATE tblDocument SET Dimension=@Value, FK_tblDimensioningID=@DimID WHERE tblDocumentID=@ID", cn)
                    cmd.Parameters.Add("Value", SqlDbType.NVarChar).Value = ParamsValueString
                    cmd.Parameters.Add("DimID", SqlDbType.Int).Value = ParamsData.tblDimensioningID
                    cmd.Parameters.Add("ID", SqlDbType.Int).Value = ParamsData.tblDocumentID
                    If cmd.ExecuteNonQuery < 1 Then Return False
                End Using
            End Using
            ParamsData.ParamsValueString = ParamsValueString
            Return True
        End Function

    End Class
End Namespace
