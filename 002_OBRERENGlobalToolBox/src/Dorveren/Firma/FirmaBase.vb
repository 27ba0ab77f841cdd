' Loads company rows from DORVEREN.RELFIRMA over ODBC into a typed FirmaDataTable exposed as
' Firmen. Load clears the table, opens a connection from the stored connection string, runs a
' parameterized query for one number and reports whether any row came back.
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Firma
    Public Class FirmaBase
        ''' <summary>
        ''' Friend visibility lets other code in the assembly read it; the constructor sets it.
        ''' </summary>
        Friend _strConnectionString As String
        Private _Firma As New DSFirma.FirmaDataTable
        Public ReadOnly Property Firmen As DSFirma.FirmaDataTable
            Get
                Return _Firma
            End Get
        End Property

        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Returns False for an empty number without querying and leaves the table untouched. Any
        ''' failure, including the failed-open check, is rethrown wrapped in ErrorArgsException
        ''' together with the number.
        ''' </summary>
        Public Function Load(Kundennummer As String) As Boolean
            If Kundennummer = "" Then
                Return False
            Else
                ' Cleared first so that Fill adds only this query's rows.
                _Firma.Rows.Clear()
                Try
                    Using ODBC As New Odbc.OdbcConnection(_strConnectionString)
                        With ODBC
                            .Open()
                            If .State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                            Using ODBCCMD As New Odbc.OdbcCommand("SELECT SACHBEARBEITER, FIRMANR, SUCHBEGRIFF, NAME, KTXT, TEXTNR, BANK, BLZ, BIC, KTO, USTIDNR, MITARBEITER, BEMERKUNG, SPRACHKNZ FROM DORVEREN.RELFIRMA WHERE FIRMANR = ?", ODBC)
                                ' ODBC binds ? placeholders by position, so the name "LSNR" plays
                                ' no part in matching.
                                ODBCCMD.Parameters.Add("LSNR", System.Data.Odbc.OdbcType.NVarChar).Value = Kundennummer
                                Using ODBCAdap As New Odbc.OdbcDataAdapter(ODBCCMD)
                                    ODBCAdap.Fill(_Firma)
                                End Using
                            End Using
                            .Close()
                        End With
                    End Using
                    If _Firma.Rows.Count < 1 Then
                        Return False
                    Else
                        Return True
                    End If
                Catch ex As Exception
                    Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Laden des Kunden mit der Nummer: " & Kundennummer)
                End Try
            End If
        End Function
        Public Sub Clear()
            _Firma.Rows.Clear()
        End Sub
    End Class
End Namespace
