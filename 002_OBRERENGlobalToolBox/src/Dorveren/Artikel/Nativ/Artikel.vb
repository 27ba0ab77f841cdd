' Extends the base article load with a second step that fills German and English texts for up to
' 20 attribute slots. Load runs the base class load first and calls LoadSTS only if that succeeds.
' LoadSTS opens its own ODBC connection and runs one parameterized query per non-empty slot,
' writing both text columns back into that slot's STSMerkmale object. Any failure inside it is
' rethrown as an ErrorArgsException.
Imports System.Data.Odbc
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Artikel.Nativ
    Public Class ArtikelSTSBase
        Inherits ArtikelBase

        Private _strConnectionString As String

        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)
            ' Kept here as well because LoadSTS builds its own OdbcConnection from this string.
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Returns False without touching the attribute texts when the base load fails; otherwise
        ''' returns the result of LoadSTS, which is True or an exception.
        ''' </summary>
        Public Overloads Function Load(MNR As String) As Boolean
            If MyBase.Load(MNR) Then
                Return LoadSTS()
            Else
                Return False
            End If
        End Function

        Private Function LoadSTS() As Boolean
            Try
                Clear()

                Using oracleDB = New OdbcConnection(_strConnectionString)
                    With oracleDB
                        .Open()

                        ' Wenn Verbindung offen
                        If .State <> ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        Else
                            ' STS Laden
                            Dim STSSQL As String = "SELECT RELQISDESC.TM01, RELQISDESC.TM02 FROM DORVEREN.RELQISDESC WHERE (RELQISDESC.ATTRIBNR = ?) AND (RELQISDESC.GRP = ?) AND (RELQISDESC.ATTRIB = ?) AND (RELQISDESC.SPRACHKNZ = 'DE')"

                            Using STSCommand As New Odbc.OdbcCommand(STSSQL, oracleDB)
                                ' ODBC binds ? placeholders by position, not by name, so these
                                ' parameters must be added in the order of the ? marks in STSSQL:
                                ' ATTRIBNR, GRP, ATTRIB.
                                STSCommand.Parameters.Add("ATTRIBNR", OdbcType.Decimal)
                                STSCommand.Parameters.Add("GRP", OdbcType.NVarChar)
                                STSCommand.Parameters.Add("ATTRIB", OdbcType.NVarChar)
                                ' The slot number itself is sent as ATTRIBNR, so slot 3 with STS
                                ' "A1" queries ATTRIBNR 3 and ATTRIB A1 in the current STSGroup; a
                                ' slot whose STS is Nothing or empty keeps its texts.
                                For Index = 1 To 20
                                    With Me.STSMerkmale(Index)
                                        If Not IsNothing(.STS) AndAlso .STS <> "" Then
                                            STSCommand.Parameters("GRP").Value = STSGroup
                                            STSCommand.Parameters("ATTRIBNR").Value = CDec(Index)
                                            STSCommand.Parameters("ATTRIB").Value = .STS

                                            Debug.Print(STSCommand.CommandText)

                                            Using objReader As Odbc.OdbcDataReader = STSCommand.ExecuteReader
                                                ' Only the first row is used. If no row comes back,
                                                ' reading column 0 raises InvalidOperationException,
                                                ' which is caught below, so that slot keeps its old
                                                ' texts and the loop goes on.
                                                objReader.Read()

                                                Try
                                                    ' A NULL TM01 or TM02 leaves the matching text
                                                    ' unchanged instead of assigning DBNull.
                                                    If Not objReader.IsDBNull(0) Then
                                                        .STSText = objReader("TM01")
                                                    End If
                                                    If Not objReader.IsDBNull(1) Then
                                                        .STSText_en = objReader("TM02")
                                                    End If
                                                    objReader.Close()
                                                Catch ex As InvalidOperationException
                                                    objReader.Close()

                                                End Try
                                            End Using
                                        End If
                                    End With

                                Next
                            End Using

                            .Close()
                        End If

                    End With
                End Using

            Catch ex As Exception
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex,
                                              "Fehler beim Laden der ArtikelSTS mit der MNR " & MNR)
            End Try

            Return True
        End Function

        Private Sub Clear()
        End Sub

        Public Enum LänderKennzeichen As Short
            DE = 0
            EN = 1
            FR = 2
        End Enum
    End Class

    Public Class STSMerkmale
        Public STS As String
        Public STSText As String
        Public STSText_en As String

    End Class
End Namespace
