' Queries offer rows from DORVEREN.RELFBA over ODBC, either by offer number (ANR) or by offer
' document number (BELEGNRANG), into a typed table exposed as Positionen. Both loaders filter by
' SAINT and order by IPOS, and they add computed discount and unit price columns. On an empty
' result they return False. Any error, including a failed connection, is rethrown wrapped in
' ErrorArgsException with the offer number in the message.
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Angebot
    ''' <summary>
    ''' Loads offer rows from DORVEREN.RELFBA into Positionen. The same table is reused and emptied at
    ''' the start of every load.
    ''' </summary>
    Public Class AngebotBase
#Region "Eigenschaften"
        Private _strConnectionString As String
        ''' <summary>
        ''' One table instance lives for the object's lifetime, and callers holding Positionen see
        ''' each new load.
        ''' </summary>
        Private _AngebotPositionen As New dsAngebot.AngebotDataTable
        Public ReadOnly Property Positionen As dsAngebot.AngebotDataTable
            Get
                Return _AngebotPositionen
            End Get
        End Property
#End Region
        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        Public Function Load(AngebotNr As String) As Boolean
            Dim blnResults As Boolean = False
            Dim strCMD As String = ""
            ' DataAdapter.Fill adds to the rows already present, so clearing first keeps rows from
            ' an earlier load out of the result.
            _AngebotPositionen.Rows.Clear()

            Try
                'Angebotsdaten vom IO holen
                strCMD = "SELECT   LFDNR, ANR, MNR, KTXT, SEGM5_MENG, BELEGNRLIEF, BELEGNRBEST, EXTARTNR, EXTKTXT, ADRNR0, ADRNR1, ADRNR2, ADRNR3, ADRNR4, ADRNR12, ME, BELEGNRANFR, 
                         BELEGNRANG, BELEGNRAUFT, BELEGDATANFR, BELEGDATANG, BELEGDATAUFT, BELEGDATLIEF, BELEGDATBEST, ACPPART_PREIS, RABSUM, NETTO1, NETTO2, SEGM1_MENG, 
                         SOKNZ27, RABBASFR, RABBASFZ, CASE WHEN RABBASFR <> 0 THEN ((RabBasFR - RabBasFZ) / RabBasFR) ELSE 0 END AS FixRabb, 
                         CASE WHEN RABSUM <> 0 AND NETTO2 <> 0 THEN CASE WHEN SEGM1_MENG <> 0 AND RABBASFR <> 0 AND RABBASFZ <> 0 AND ACPPART_PREIS <> 0 THEN (1 - (((NETTO2 / SEGM1_MENG) / (1 - ((RabBasFR - RabBasFZ) 
                         / RabBasFR))) / ACPPART_PREIS)) ELSE 0 END WHEN RABSUM <> 0 AND RABBASFR <> 0 AND ACPPART_PREIS <> 0 THEN ((ACPPART_PREIS - RABBASFR) / ACPPART_PREIS) ELSE 0 END AS RABSUMPERCENT, 
                         CASE WHEN SEGM1_MENG <> 0 THEN (NETTO2 / SEGM1_MENG) ELSE 0 END AS NETTOEINZELPREIS FROM DORVEREN.RELFBA WHERE SAINT IN (90, 213,210,10) AND (ANR = ?) and not (saint = 90 and setBezugRNr <> 0) ORDER BY IPOS ASC"

                Using conn As New Odbc.OdbcConnection(_strConnectionString)
                    With conn
                        .Open()

                        ' An exception thrown here is inside the Try, so the Catch below wraps it
                        ' a second time.
                        If Not .State = ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If

                        Using cmd As New Odbc.OdbcCommand(strCMD, conn)
                            ' ODBC binds ? placeholders by position, so the parameter name has no
                            ' effect on matching.
                            cmd.Parameters.Add("LSNR", Odbc.OdbcType.NVarChar).Value = AngebotNr

                            Using da As New Odbc.OdbcDataAdapter(cmd)
                                da.Fill(_AngebotPositionen)
                            End Using
                        End Using

                        .Close()

                    End With
                End Using
                If _AngebotPositionen.Rows.Count < 1 Then
                    ' Exit Function returns the function's default value, False, not blnResults.
                    Exit Function
                End If
            Catch ex As Exception
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Laden des Angebots mit der Nummer " & AngebotNr)
            End Try

            blnResults = True
            Return blnResults
        End Function

        Public Function LoadBelegNr(Belegnummer As String) As Boolean
            Dim blnResults As Boolean = False
            Dim strCMD As String = ""
            _AngebotPositionen.Rows.Clear()

            Try
                'Angebotsdaten vom IO holen
                strCMD = "SELECT LFDNR, ANR, MNR, KTXT, SEGM5_MENG, BELEGNRLIEF, BELEGNRBEST, EXTARTNR, EXTKTXT, ADRNR0, ADRNR1, ADRNR2, ADRNR3, ADRNR4, ADRNR12, ME, BELEGNRANFR, BELEGNRANG, BELEGNRAUFT, BELEGDATANFR, BELEGDATANG, BELEGDATAUFT, BELEGDATLIEF, BELEGDATBEST, ACPPART_PREIS, RABSUM, NETTO1, NETTO2, SEGM1_MENG, SOKNZ27, RABBASFR, RABBASFZ, CASE WHEN RABBASFR <> 0 THEN ((RabBasFR - RabBasFZ) / RabBasFR) ELSE 0 END AS FixRabb, CASE WHEN SEGM1_MENG <> 0 THEN (NETTO2 / SEGM1_MENG) ELSE 0 END AS NETTOEINZELPREIS FROM DORVEREN.RELFBA WHERE SAINT IN (90, 213,210,10) AND (BELEGNRANG = ?) and not (saint = 90 and setBezugRNr <> 0) ORDER BY IPOS ASC"

                Using conn As New Odbc.OdbcConnection(_strConnectionString)
                    With conn
                        .Open()

                        If Not .State = ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If

                        Using cmd As New Odbc.OdbcCommand(strCMD, conn)
                            cmd.Parameters.Add("LSNR", Odbc.OdbcType.NVarChar).Value = Belegnummer

                            Using da As New Odbc.OdbcDataAdapter(cmd)
                                da.Fill(_AngebotPositionen)
                            End Using
                        End Using

                        .Close()

                    End With
                End Using
                ' Returns False on an empty result, in the same way as Load.
                If _AngebotPositionen.Rows.Count < 1 Then
                    Exit Function
                End If
            Catch ex As Exception
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Laden der Belegnummer :" & Belegnummer)
            End Try

            blnResults = True
            Return blnResults
        End Function

        ''' <summary>
        ''' Angebot hides this method with its own Clear, which also resets the header and contacts.
        ''' </summary>
        Public Sub Clear()
            _AngebotPositionen.Rows.Clear()
        End Sub
    End Class
End Namespace
