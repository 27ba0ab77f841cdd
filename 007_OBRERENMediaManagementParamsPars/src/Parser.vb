' Resolves an article's MNR to a dimensioning record. It reads the article row from the Dorveren
' database and matches that row's STS1 value against dimension allocations in the Katalog
' database. Parse drives the flow: it stores the MNR in shared state, calls LoadToolSTS to fill
' dtToolSTS with exactly one article row, then queries the Katalog tables and picks one result
' row. GetMNRforKTXT is a separate lookup that finds the MNR for a text, whose result can then be
' passed to Parse. Problems are shown to the user in message boxes, and the methods report them
' through their return values.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class Parser
    Private strConnectionStringDorveren As String
    Private strConnectionStringKatalog As String
    ''' <summary>
    ''' Parse sets this just before calling LoadToolSTS, which reads it as the query parameter, so
    ''' LoadToolSTS depends on that order.
    ''' </summary>
    Private strMNR As String = ""
    ''' <summary>
    ''' The same table is reused across Parse calls and exposed through STS. It is cleared before
    ''' each fill so that rows from an earlier MNR do not remain.
    ''' </summary>
    Private dtToolSTS As New DataTable("tblArtikel")
    Public ReadOnly Property STS As DataTable
        Get
            Return dtToolSTS
        End Get
    End Property

    ''' <summary>
    ''' Both connection strings stay unset, so the query methods have no server to connect to when
    ''' this constructor is used.
    ''' </summary>
    Public Sub New()
        'empty
    End Sub

    ''' <summary>
    ''' Both connection strings use Windows authentication with connection pooling.
    ''' </summary>
    Public Sub New(ServerDorveren As String, DBDorveren As String, ServerKatalog As String, DBKatalog As String)
        strConnectionStringDorveren = "Data Source =" & ServerDorveren & ";Integrated Security = SSPI;Initial Catalog =" & DBDorveren & ";Pooling=True"
        strConnectionStringKatalog = "Data Source =" & ServerKatalog & ";Integrated Security = SSPI;Initial Catalog =" & DBKatalog & ";Pooling=True"
    End Sub

    ''' <summary>
    ''' Both connection strings use SQL login credentials in place of Windows authentication.
    ''' </summary>
    Public Sub New(ServerDorveren As String, DBDorveren As String, UserDorveren As String, PasswordDorveren As String, ServerKatalog As String, DBKatalog As String, UserKatalog As String, PasswordKatalog As String)
        strConnectionStringDorveren = "Data Source =" & ServerDorveren & ";Integrated Security = false;UId=" & UserDorveren & ";Pwd=" & PasswordDorveren & ";Initial Catalog =" & DBDorveren & ";Pooling=True"
        strConnectionStringKatalog = "Data Source =" & ServerKatalog & ";Integrated Security = false;UId=" & UserKatalog & ";Pwd=" & PasswordKatalog & ";Initial Catalog =" & DBKatalog & ";Pooling=True"
    End Sub

    ''' <summary>
    ''' Finds the article whose KTXT matches through LIKE, so wildcard characters in KTXT take
    ''' effect. Returns "" when no row matches, and the string form of False when the connection is
    ''' not open.
    ''' </summary>
    Public Function GetMNRforKTXT(KTXT As String) As String
        Dim checkOK As Boolean = False
        Dim MNR As String = ""
        Using scon As New SqlConnection(strConnectionStringDorveren)
            scon.Open()
            If scon.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur OBREREN-Params Dorveren Austauschtabelle möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return CStr(checkOK)
            End If
            Using scmd As New SqlCommand("Select * from tblArtikel where KTXT like @KTXT", scon)
                With scmd
                    .Parameters.Add("KTXT", SqlDbType.NVarChar)
                    .Parameters("KTXT").Value = KTXT
                End With
                Using sdr As SqlDataReader = scmd.ExecuteReader
                    If sdr.HasRows = False Then
                        MessageBox.Show("Kein Quelldatensatz für KTXT " & KTXT & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return ""
                    End If
                    ' When several rows match, a notice appears for every row after the first, and
                    ' MNR keeps the value of the last row read.
                    Do While sdr.Read()
                        If checkOK Then
                            MessageBox.Show("Doppelte Quelldatensätze für KTXT " & KTXT & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            checkOK = True
                        End If
                        MNR = CStr(sdr("MNR"))
                    Loop
                End Using ' End SqlDataReader
            End Using ' End SqlCommand
            scon.Close()
        End Using ' End SqlConnection
        Return MNR
    End Function

    ''' <summary>
    ''' Succeeds only when the MNR query returns exactly one row. Zero rows and two or more rows
    ''' both give False, and the message shows the row count.
    ''' </summary>
    Private Function LoadToolSTS() As Boolean

        Dim checkOK As Boolean = False
        Using sconIN As New SqlConnection(strConnectionStringDorveren)
            sconIN.Open()
            If sconIN.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur OBREREN-Params Dorveren Austauschtabelle möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using scmd As New SqlCommand("Select * from tblArtikel where MNR=@MNR", sconIN)
                With scmd
                    .Parameters.Add("MNR", SqlDbType.NVarChar)
                    .Parameters("MNR").Value = strMNR
                End With
                Using sda As New SqlDataAdapter(scmd)
                    dtToolSTS.Rows.Clear()
                    sda.Fill(dtToolSTS)
                    If dtToolSTS.Rows.Count <> 1 Then
                        MessageBox.Show("Fehler beim Laden der Werkzeug STS aus der OBREREN-Params Dorveren Austauschtabelle." & vbNewLine & "Zeilenanzahl: " & dtToolSTS.Rows.Count, "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    checkOK = True
                End Using ' End SqlDataAdapter
            End Using ' End SqlCommand

            sconIN.Close()
        End Using ' End SqlConnection
        Return checkOK

    End Function

    ''' <summary>
    ''' HasErrors starts as True and stays True on every failure path. It is cleared only once a
    ''' result row has been chosen.
    ''' </summary>
    Public Function Parse(MNR As String) As ParseReturnObject

        Dim rslt As New DataTable
        Dim resultrow As Integer = -1
        Dim ret As New ParseReturnObject
        ret.HasErrors = True
        strMNR = MNR
        ' Any failure here means dtToolSTS does not hold exactly one row, so Parse stops before
        ' the Katalog query reads row 0.
        If LoadToolSTS() = False Then
            MessageBox.Show("Die angegebene MNR konnte nicht in der OBREREN-Params Dorveren Austauschtabelle gefunden werden." & vbNewLine & "Bitte prüfen Sie die zugeordnete MNR und warten ggf. die nächste Replikation ab.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ret
        End If

        Using sconKatalog As New SqlConnection(strConnectionStringKatalog)
            sconKatalog.Open()
            If sconKatalog.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ret
            End If
            Using scmd As New SqlCommand("Select * from tblDimensionAllocation as DA inner join tblDimensioning as D on D.tblDimensioningID=DA.fk_tblDimensioningID where DA.STS1=@STS1 ", sconKatalog)
                With scmd
                    .Parameters.Add("STS1", SqlDbType.NVarChar)
                    ' Row 0 exists here because LoadToolSTS returned True only for a single row.
                    ' Leading and trailing spaces are removed from STS1 before it is compared.
                    .Parameters("STS1").Value = dtToolSTS.Rows(0)("STS1").ToString.Trim
                End With
                Using sda As New SqlDataAdapter(scmd)
                    sda.Fill(rslt)
                End Using ' End SqlDataAdapter
            End Using ' End SqlCommand

            sconKatalog.Close()
        End Using ' End SqlConnection


        ' A single candidate is taken directly without further checks. Zero or several candidates
        ' go to ParseTables together with the article row, and a return of -1 is treated as no
        ' match.
        If rslt.Rows.Count = 1 Then
            resultrow = 0
        Else
            resultrow = ParseTables(dtToolSTS, rslt)
        End If
        If resultrow <> -1 Then
            ' The chosen row combines columns from both joined tables, so Comment, Dimensioning
            ' and tblDimensioningID are read from the same record.
            ret.Description = CStr(rslt.Rows(resultrow)("Comment"))
            ret.Params = CStr(rslt.Rows(resultrow)("Dimensioning"))
            ret.DimensioningID = CInt(rslt.Rows(resultrow)("tblDimensioningID"))
            ret.HasErrors = False
        Else
            MessageBox.Show("Es konnte kein passender Datensatz in der Zuordnungstabelle gefunden werden.", "Fehler...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return ret
    End Function

End Class
