' Where the tests find the SQL Server stand-in (stubs/SqlServer, started by .ci/run) and a small
' parameterised writer for the rows a test needs. Host, port and login come from SQLSTUB_HOST,
' SQLSTUB_PORT, SQLSTUB_USER and SQLSTUB_PASSWORD (defaults: 127.0.0.1, 14330, mmtest, mmtest).
Friend Module SqlStandIn

    Private Function Setting(name As String, fallback As String) As String
        Dim value = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(value), fallback, value)
    End Function

    Friend ReadOnly Property Server As String = Setting("SQLSTUB_HOST", "127.0.0.1") & "," & Setting("SQLSTUB_PORT", "14330")
    Friend ReadOnly Property User As String = Setting("SQLSTUB_USER", "mmtest")
    Friend ReadOnly Property Password As String = Setting("SQLSTUB_PASSWORD", "mmtest")

    ''' <summary>Runs sql on database with @p0, @p1, ... bound to values; returns ExecuteScalar's result.</summary>
    Friend Function Execute(database As String, sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlClient.SqlConnection("Data Source=" & Server & ";Initial Catalog=" & database & ";User ID=" & User & ";Password=" & Password)
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Runs an INSERT on database as Execute does; returns the new row's identity.</summary>
    Friend Function Insert(database As String, sql As String, ParamArray values As Object()) As Integer
        Return CInt(Execute(database, sql & "; SELECT SCOPE_IDENTITY()", values))
    End Function

End Module
