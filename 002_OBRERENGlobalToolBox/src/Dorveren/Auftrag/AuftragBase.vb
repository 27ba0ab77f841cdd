' Loads the positions of an order from DORVEREN.RELFB into one typed DataTable that lives for the
' whole instance and is exposed through Positionen. Each load clears the table, opens an ODBC
' connection, fills the table from a parameterized query and closes the connection. A load returns
' False when no row matched and wraps any error in an ErrorArgsException. Load can use a fresh
' connection or one passed in by the caller, and it joins service columns from RELSALESISVC when
' the runtime type is named ServiceAuftrag. LoadBelegNr selects by document number instead and
' always opens its own connection.
Imports System.Data.Odbc
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Auftrag
    Public Class AuftragBase
        Implements IAuftragBase

        Friend _strConnectionString As String

        ''' <summary>
        ''' Created once per instance and never replaced, so a reference taken from Positionen shows
        ''' the rows of whichever load ran last.
        ''' </summary>
        Protected _AuftragPositionen As dsAuftrag.AuftragDataTable = New dsAuftrag.AuftragDataTable

        Public ReadOnly Property Positionen As dsAuftrag.AuftragDataTable Implements IAuftragBase.Positionen
            Get
                Return _AuftragPositionen
            End Get
        End Property

        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Creates a connection just for this call; the Using disposes it after the two-argument
        ''' overload returns or throws.
        ''' </summary>
        Public Overloads Function Load(AuftragNr As String) As Boolean
            Using DB = New OdbcConnection(_strConnectionString)

                Return Load(AuftragNr, DB)

            End Using
        End Function

        ''' <summary>
        ''' The connection is opened here, so it must be passed in closed; ADO.NET refuses Open on
        ''' an open connection. It is closed again when the load returns.
        ''' </summary>
        Public Overloads Function Load(AuftragNr As String, ByRef oracleDB As OdbcConnection) As Boolean

            ' Returns False early only when the number is empty and no connection is given
            ' together; with just one of them missing the method carries on.
            If AuftragNr = "" AndAlso IsNothing(oracleDB) Then Return False
            ' Cleared first because Fill adds to the rows already in the table; without this the
            ' positions of a previously loaded order would stay mixed in.
            _AuftragPositionen.Rows.Clear()
            ' Set only after Open succeeds, so the Catch closes the connection only when this
            ' method actually opened it.
            Dim blnOpened As Boolean = False

            Try

                With oracleDB
                    .Open()
                    blnOpened = True
                    ' Wenn Verbindung offen
                    If .State <> ConnectionState.Open Then
                        Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, New Exception("Fehler beim Abrufen des Auftrags " & AuftragNr & " es konnte keine Verbindung zur Datenbank hergestellt werden."))

                    Else
                        Dim strSQL As String

                        ' Compares only the simple name of the runtime type with ServiceAuftrag,
                        ' so a class derived from ServiceAuftrag gets the plain query below.
                        If Me.GetType().UnderlyingSystemType.Name = GetType(ServiceAuftrag).Name Then
                            ' AND binds tighter than OR, so the filter reads (ANR = ? and SAINT <>
                            ' 90 and matching service row) or (ANR = ? and SETBEZUGRNR = 0 and
                            ' matching service row). A position with SAINT 90 and SETBEZUGRNR 0
                            ' comes through the second branch; one with SAINT 90 and SETBEZUGRNR 5
                            ' does not. Positions with no RELSALESISVC row whose MAKERID equals
                            ' their RNR are not returned.
                            strSQL = "SELECT RELFB.KOMM
	                                        ,RELFB.LFDNR
	                                        ,RELFB.ANR
	                                        ,RELFB.MNR
	                                        ,RELFB.KTXT
	                                        ,RELFB.SEGM2_MENG AS Menge
	                                        ,RELFB.BELEGNRLIEF
	                                        ,RELFB.BELEGNRBEST
	                                        ,RELFB.EXTARTNR
	                                        ,RELFB.EXTKTXT
	                                        ,RELFB.ADRNR0
	                                        ,RELFB.ADRNR1
	                                        ,RELFB.ADRNR2
	                                        ,RELFB.ADRNR3
	                                        ,RELFB.ADRNR4
	                                        ,RELFB.ADRNR12
	                                        ,RELFB.ME
	                                        ,RELFB.SACHBEARBEITER
	                                        ,RELFB.ZDESC AS ZUSTAND
	                                        ,RELFB.BELEGDATBEST
	                                        ,RELFB.BELEGDATAUFT
	                                        ,RELFB.BELEGNRANFR
	                                        ,RELFB.BELEGNRANG
	                                        ,RELFB.BELEGNRAUFT
	                                        ,RELFB.BELEGDATANFR
	                                        ,RELFB.BELEGDATANG
	                                        ,RELFB.BELEGDATLIEF
	                                        ,RELFB.SEGM2_ZART AS ZustandAB
	                                        ,RELFB.SEGM4_ZART AS ZustandLS
	                                        ,RELFB.SEGM5_ZART AS ZustandE
	                                        ,RELFB.SEGM6_ZART AS ZustandRG
	                                        ,RELFB.SAEXT
	                                        ,RELFB.SAINT
	                                        ,RELFB.RNR
	                                        ,RELSALESISVC.Status_A AS StatusRLM
	                                        ,RELSALESISVC.PARTDESTINATIONCAMID AS Geräteaktenummer
	                                        ,RELSALESISVC.RMATYPE AS Rücklieferungstyp
	                                        ,RELSALESISVC.REASONFORRETURN AS Rücklieferungsgrund
	                                        ,RELSALESISVC.ERRORCODE_A AS Fehlercode
	                                        ,RELSALESISVC.REPAIRRESULT AS Reparaturergebnis
	                                        ,RELSALESISVC.RMAStarter AS InitiatorDerRücklieferung
	                                        ,RELSALESISVC.SOTYPE
	                                        ,RELSALESISVC.MAINSTATUS AS ServiceAuftragStatus
	                                        ,RELFB.SEGM1_TERM AS Wunschliefertermin
	                                        ,RELFB.SEGM2_TERM AS BestätigterLiefertermin
                                        FROM DORVEREN.RELFB
	                                        ,DORVEREN.RELSALESISVC
                                        WHERE (DORVEREN.RELFB.ANR = ?)
	                                        AND (NOT (DORVEREN.RELFB.SAINT = 90))
	                                        AND (RELFB.RNR = RELSALESISVC.MAKERID)
	                                        OR (DORVEREN.RELFB.ANR = ?)
	                                        AND (NOT (DORVEREN.RELFB.SETBEZUGRNR <> 0))
	                                        AND (RELFB.RNR = RELSALESISVC.makerid)
                                        ORDER BY DORVEREN.RELFB.IPOS
"

                        Else
                            ' Same columns minus the RELSALESISVC ones and the same two-branch
                            ' filter, but without the join, so positions are not dropped for
                            ' lacking a service row.
                            strSQL = "SELECT RELFB.KOMM
	                                        ,RELFB.LFDNR
	                                        ,RELFB.ANR
	                                        ,RELFB.MNR
	                                        ,RELFB.KTXT
	                                        ,RELFB.SEGM2_MENG AS Menge
	                                        ,RELFB.BELEGNRLIEF
	                                        ,RELFB.BELEGNRBEST
	                                        ,RELFB.EXTARTNR
	                                        ,RELFB.EXTKTXT
	                                        ,RELFB.ADRNR0
	                                        ,RELFB.ADRNR1
	                                        ,RELFB.ADRNR2
	                                        ,RELFB.ADRNR3
	                                        ,RELFB.ADRNR4
	                                        ,RELFB.ADRNR12
	                                        ,RELFB.ME
	                                        ,RELFB.SACHBEARBEITER
	                                        ,RELFB.ZDESC AS ZUSTAND
	                                        ,RELFB.BELEGDATBEST
	                                        ,RELFB.BELEGDATAUFT
	                                        ,RELFB.BELEGNRANFR
	                                        ,RELFB.BELEGNRANG
	                                        ,RELFB.BELEGNRAUFT
	                                        ,RELFB.BELEGDATANFR
	                                        ,RELFB.BELEGDATANG
	                                        ,RELFB.BELEGDATLIEF
	                                        ,RELFB.SEGM2_ZART AS ZustandAB
	                                        ,RELFB.SEGM4_ZART AS ZustandLS
	                                        ,RELFB.SEGM5_ZART AS ZustandE
	                                        ,RELFB.SEGM6_ZART AS ZustandRG
	                                        ,RELFB.SAEXT
	                                        ,RELFB.SAINT
	                                        ,RELFB.RNR
                                        FROM DORVEREN.RELFB
                                        WHERE (ANR = ?)
	                                        AND (NOT (SAINT = 90))
	                                        OR (ANR = ?)
	                                        AND (NOT (SETBEZUGRNR <> 0))
                                        ORDER BY IPOS
                                        "
                        End If

                        ' Both ? placeholders receive the order number. Binding is positional, so
                        ' the repeated name LSNR does not matter, but both parameters must be
                        ' added or the second ? has no value.
                        Using LSCommand As New Odbc.OdbcCommand(strSQL, oracleDB)
                            LSCommand.Parameters.Add("LSNR", OdbcType.NVarChar).Value = AuftragNr
                            LSCommand.Parameters.Add("LSNR", OdbcType.NVarChar).Value = AuftragNr

                            Using LSDataAdapter As New OdbcDataAdapter(LSCommand)
                                ' Result columns are matched to the typed table's columns by name,
                                ' so SQL aliases such as Menge and ZUSTAND must match those column
                                ' names.
                                LSDataAdapter.Fill(_AuftragPositionen)

                            End Using
                        End Using

                        ' On success the connection is closed here. A caller-supplied connection
                        ' therefore comes back closed and can be passed to a later Load, which
                        ' opens it again.
                        .Close()

                    End If
                End With

                ' Zero rows means the order was not found, giving False with an empty table; the
                ' connection has already been closed by then.
                If _AuftragPositionen.Rows.Count < 1 Then
                    Return False 'Auftrag nicht vorhanden
                End If
            Catch ex As Exception
                ' Closes first so a caller-supplied connection is not left open after the failure;
                ' the new exception carries the order number in its message.
                If blnOpened Then oracleDB.Close()
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex,
                                         "Fehler beim Laden der Auftragsnummer: " & AuftragNr)


            End Try

            Return True 'Auftrag OK
        End Function

        ''' <summary>
        ''' Follows the same flow as Load, but with its own connection and a query on BELEGNRAUFT
        ''' that returns only a subset of the columns Load selects.
        ''' </summary>
        Public Overloads Function LoadBelegNr(Belegnummer As String) As Boolean
            LoadBelegNr = False

            _AuftragPositionen.Rows.Clear()

            Try
                Using oracleDB = New OdbcConnection(_strConnectionString)
                    With oracleDB
                        .Open()
                        ' Wenn Verbindung offen
                        If .State <> ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name,
                                                      New Exception("Fehler beim Abrufen der Belegnummer  " & Belegnummer & " es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        Else
                            ' Auftrag Laden
                            Using LSCommand As New Odbc.OdbcCommand("SELECT        Komm,LFDNR, ANR, MNR, KTXT, SEGM2_MENG AS Menge, BELEGNRLIEF, BELEGNRBEST, EXTARTNR, EXTKTXT, ADRNR0, ADRNR1, ADRNR2, ADRNR3, ADRNR4, ADRNR12, ME, SACHBEARBEITER, ZDESC AS ZUSTAND, BELEGDATBEST, BELEGDATAUFT,BELEGNRANFR,BELEGNRANG, BELEGNRAUFT,BELEGDATANFR,BELEGDATANG, BELEGDATLIEF FROM DORVEREN.RELFB WHERE        (SAINT IN (90, 213, 210, 10)) AND (BELEGNRAUFT = ?) AND (NOT (SAINT = 90)) OR (SAINT IN (90, 213, 210, 10)) AND (BELEGNRAUFT = ?) AND (NOT (SETBEZUGRNR <> 0)) ORDER BY IPOS", oracleDB)

                                ' The filter reads (SAINT in 90, 213, 210, 10 and BELEGNRAUFT = ?
                                ' and SAINT <> 90) or (SAINT in that list and BELEGNRAUFT = ? and
                                ' SETBEZUGRNR = 0). For example, a SAINT 213 position with
                                ' SETBEZUGRNR 7 matches the first branch, while a SAINT 90
                                ' position matches only with SETBEZUGRNR 0. Both ? marks take the
                                ' document number by position.
                                LSCommand.Parameters.Add("LSNR", OdbcType.NVarChar).Value = Belegnummer
                                LSCommand.Parameters.Add("LSNR", OdbcType.NVarChar).Value = Belegnummer

                                Using LSDataAdapter As New OdbcDataAdapter(LSCommand)
                                    LSDataAdapter.Fill(_AuftragPositionen)

                                End Using
                            End Using

                            .Close()
                        End If
                    End With

                    ' Checked inside the Using, so the connection is disposed when Return False
                    ' leaves the block.
                    If _AuftragPositionen.Rows.Count < 1 Then
                        Return False 'Auftrag nicht vorhanden
                    End If
                End Using
            Catch ex As Exception
                ' No explicit Close is needed here, since leaving the Using block through this
                ' throw disposes the connection.
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex,
                                         "Fehler beim Laden der Belegnummer :" & Belegnummer)


            End Try

            Return True 'Belegnummer OK
        End Function

        ''' <summary>
        ''' Empties the positions without touching the database, the same step both loads take
        ''' before querying.
        ''' </summary>
        Public Sub Clear()
            _AuftragPositionen.Rows.Clear()
        End Sub
    End Class

End Namespace
