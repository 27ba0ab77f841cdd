' Loads the positions of one delivery note from an ODBC database into one table that callers read
' through Positionen. Load empties that table, fills it with the matching rows and reports whether
' any were found. Clear empties it without a query. Positionen hands out the same table instance,
' so readers see each reload and clear.
Namespace Dorveren.Lieferschein
Public Class LieferscheinBase
    Friend _strConnectionString As String
    Private _LieferscheinPositionen As New dsLieferschein.LieferscheinDataTable
    Public Sub New(ConnectionString As String)
        _strConnectionString = ConnectionString
    End Sub
    Public Event ErrorOccurred(ErrorArgs As ErrorHandling.ErrorArgs)

    Public ReadOnly Property Positionen As dsLieferschein.LieferscheinDataTable
        Get
            Return _LieferscheinPositionen
        End Get
    End Property

    Public Function Load(LieferscheinNr As String) As Boolean
        Dim bReturnValue As Boolean = False
        '-------------------------------------

        _LieferscheinPositionen.Rows.Clear()

        Try
            Using sqlCon As New Odbc.OdbcConnection(Me._strConnectionString)
                With sqlCon
                    .Open()
                    If .State <> ConnectionState.Open Then
                        Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                    End If
                    ' Keeps rows whose SAINT is 90, 213 or 210, drops SAINT 90 rows with a nonzero
                    ' setBezugRNr, and sorts by IPOS.
                    Using sqlComm As New Odbc.OdbcCommand("SELECT LFDNR, ANR, MNR, KTXT, SEGM5_MENG As Menge, BELEGNRLIEF, BELEGNRBEST, EXTARTNR, EXTKTXT,ADRNR0,ADRNR1,ADRNR2,ADRNR3,ADRNR4,ADRNR12,ME,BELEGNRANFR,BELEGNRANG,BELEGNRAUFT,BELEGDATANFR,BELEGDATANG,BELEGDATAUFT,BELEGDATLIEF,BELEGDATBEST  FROM DORVEREN.RELFBL WHERE SAINT IN (90, 213,210) AND (BELEGNRLIEF = ?) and not (saint = 90 and setBezugRNr <> 0) ORDER BY IPOS ASC", sqlCon)
                        ' ODBC binds the ? placeholder by position, so the name LSNR is only a
                        ' label.
                        sqlComm.Parameters.Add("LSNR", Odbc.OdbcType.NVarChar).Value = LieferscheinNr
                        Using sqlDataAdapter As New Odbc.OdbcDataAdapter(sqlComm)

                            sqlDataAdapter.Fill(Me._LieferscheinPositionen)

                        End Using
                    End Using
                    .Close()
                End With
            End Using
            ' An unknown number yields an empty table and False rather than an exception.
            If _LieferscheinPositionen.Rows.Count < 1 Then
                Return False
            End If

        Catch ex As Exception
            ' Any failure, including the connection check above, is rethrown with the note number
            ' attached.
            Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Fehler beim Laden des Lieferscheins mit der Lieferscheinnummer: " & LieferscheinNr)
        End Try
        bReturnValue = True
        Return bReturnValue
        '-------------------------------------
    End Function
    Public Sub Clear()
        _LieferscheinPositionen.Rows.Clear()
    End Sub

End Class
End Namespace
