Imports OBREREN.[Global].ToolBox.Dorveren.Statistik.StatistikDefinitionen
Imports System.Data.Odbc
Namespace Dorveren.Statistik
''' <summary>
''' Reads statistics records from the table dorveren.relEs over ODBC. Each call opens and closes its
''' own connection, so no database state is held between calls.
''' </summary>
Public Class Statistik

    ''' <summary>
    ''' Set once by the constructor and used unchanged for every query.
    ''' </summary>
    Private _strConnectionstring As String = ""

    ''' <summary>
    ''' The connection string is stored without any check. An empty or unusable value only shows up
    ''' later, as an exception from Open inside GetStatistikBySatzart.
    ''' </summary>
    Public Sub New(ConnectionString As String)
        _strConnectionstring = ConnectionString
    End Sub

    ''' <summary>
    ''' Liefert alle Statistik-Sätze der übergebenen Satzart.
    ''' </summary>
    ''' <param name="Satzart">Statistik-Satzart</param>
    ''' <returns>Liste mit allen Statistik-Sätze der übergebenen Satzart</returns>
    Public Function GetStatistikBySatzart(ByVal Satzart As StatistikDefinitionen.StatistikSatzarten) As List(Of tblStatistik)
        ' The method returns either Nothing or a list with at least one record. Nothing means no
        ' matching rows. Any failure is passed on to the caller as an exception.
        If IsNothing(Satzart) Then Return Nothing
        ' The list is local to each call. The instance holds nothing but the connection string, so
        ' two calls on the same Statistik object never share a list or a connection.
        Dim lstTmpStatistik As List(Of tblStatistik)
        ' The list is only handed back at the end of the Try block. Records gathered before a
        ' failure are never returned.
        lstTmpStatistik = New List(Of tblStatistik)
        ' Opening, executing and reading all happen inside this Try. The inner Using blocks run
        ' their disposal before the Catch below is entered, so the rethrown exception leaves no
        ' open connection or reader behind.
        Try
            ' The Using blocks dispose the connection, command and reader on every exit path. That
            ' includes the early Return on no rows and any exception thrown while reading.
            Using tmpConnection As New OdbcConnection(_strConnectionstring)
                ' Inside this With block, the dotted members .Open, .State and .Close all refer to
                ' tmpConnection. The reader's own With block further down changes what a bare dot
                ' means only within that block.
                With tmpConnection
                    ' Open reports its own failures, such as a bad connection string or an
                    ' unreachable server, by throwing an OdbcException. That exception never
                    ' reaches the State test below and goes to the caller through the Catch.
                    .Open()
                    ' The state is tested right after Open succeeded. Only a connection that Open
                    ' left in a state other than Open reaches the ErrorArgsException; Closed,
                    ' Connecting and Broken all lead there.
                    If Not .State = ConnectionState.Open Then
                        ' This exception is caught by the method's own Catch and passed on to the
                        ' caller.
                        Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name,
                                                                   New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                    End If

                    ' ODBC binds "?" placeholders by position, not by name. Parameters must be
                    ' added in the order the placeholders appear in the SQL text.
                    Using tmpCommandSelect As New OdbcCommand("SELECT * FROM dorveren.relEs WHERE (Satzart = ?)", tmpConnection)
                        ' ToString sends the enum member's name, not its number, so the Satzart
                        ' column is matched as text. A value that names no member becomes its
                        ' digits, so a cast of 99 to the enum is sent as "99". The name "Satzart"
                        ' given here plays no part in binding, because ODBC matches only by
                        ' position.
                        tmpCommandSelect.Parameters.AddWithValue("Satzart", Satzart.ToString)

                        ' ExecuteReader is called without CommandBehavior.SequentialAccess, so
                        ' columns can be read in any order and the same column can be read more
                        ' than once per row. The code below relies on that for every field.
                        Using tmpReaderSelect As OdbcDataReader = tmpCommandSelect.ExecuteReader()
                            ' Inside this With block, .HasRows and .Read refer to the reader. The
                            ' field assignments in the loop still name tmpReaderSelect explicitly.
                            With tmpReaderSelect
                                ' Returning here gives Nothing rather than an empty list. Passing
                                ' this check also means the list built below always holds at least
                                ' one record.
                                If Not .HasRows Then Return Nothing
                                ' Read moves to the next row and returns False once the rows are
                                ' used up, so the first call lands on the first row. The query has
                                ' no ORDER BY, so the list keeps whatever row order the driver
                                ' returns.
                                While .Read = True
                                    ' Every row gets a fresh object. Any column that is DBNull is
                                    ' skipped, so that property keeps the value a new tblStatistik
                                    ' starts with.
                                    Dim tmpStatistik As New tblStatistik
                                    ' CInt rounds a fractional value to the nearest even integer,
                                    ' so 2.5 becomes 2 and 3.5 becomes 4. A value outside the
                                    ' Integer range throws and empties the whole result.
                                    If Not IsDBNull(tmpReaderSelect.Item("IK")) Then tmpStatistik.IK = CInt(tmpReaderSelect.Item("IK"))
                                    Dim t As Type = tmpReaderSelect.Item("SYSF").GetType
                                    ' CType to Byte() works only if the driver delivers this
                                    ' column as a byte array. Any other type throws an
                                    ' InvalidCastException that is passed on to the caller.
                                    If Not IsDBNull(tmpReaderSelect.Item("SYSF")) Then tmpStatistik.SYSF = CType(tmpReaderSelect.Item("SYSF"), Byte())
                                    ' From here on, values are assigned without explicit
                                    ' conversion and rely on implicit late-bound conversion to
                                    ' each property's type. A value that cannot be converted
                                    ' throws and discards every row read so far.
                                    If Not IsDBNull(tmpReaderSelect.Item("CreateDate")) Then tmpStatistik.CreateDate = tmpReaderSelect.Item("CreateDate")
                                    ' Each field calls Item twice with the same column name, once
                                    ' for the DBNull test and once for the value. With the reader
                                    ' opened in default mode, both calls return the same value for
                                    ' the current row.
                                    If Not IsDBNull(tmpReaderSelect.Item("ModifyDate")) Then tmpStatistik.ModifyDate = tmpReaderSelect.Item("ModifyDate")
                                    ' CreateUser and ModifyUser are only read here. Nothing in
                                    ' this class sets or stamps them.
                                    If Not IsDBNull(tmpReaderSelect.Item("CreateUser")) Then tmpStatistik.CreateUser = tmpReaderSelect.Item("CreateUser")
                                    If Not IsDBNull(tmpReaderSelect.Item("ModifyUser")) Then tmpStatistik.ModifyUser = tmpReaderSelect.Item("ModifyUser")
                                    ' CID is taken as delivered by the driver, with the same
                                    ' DBNull rule as the other columns.
                                    If Not IsDBNull(tmpReaderSelect.Item("CID")) Then tmpStatistik.CID = tmpReaderSelect.Item("CID")
                                    ' The stored name is parsed back to the enum member, and CInt
                                    ' stores its numeric value on the record. Matching is
                                    ' case-sensitive, and text naming no member throws, so the
                                    ' whole call fails. Numeric text is also accepted by
                                    ' Enum.Parse.
                                    If Not IsDBNull(tmpReaderSelect.Item("Satzart")) Then tmpStatistik.Satzart = CInt(System.Enum.Parse(GetType(StatistikDefinitionen.StatistikSatzarten), tmpReaderSelect.Item("Satzart")))
                                    ' Every column is looked up by name. A column that is renamed
                                    ' or missing in the table raises an exception, so each call
                                    ' then fails, not just a partial record.
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_1")) Then tmpStatistik.Datenfelder_1 = tmpReaderSelect.Item("Datenfelder_1")
                                    ' Column names and property names match one to one. A new
                                    ' column needs a property on tblStatistik and a line like
                                    ' these; SELECT * already returns it, but it stays unused
                                    ' until then.
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_2")) Then tmpStatistik.Datenfelder_2 = tmpReaderSelect.Item("Datenfelder_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_3")) Then tmpStatistik.Datenfelder_3 = tmpReaderSelect.Item("Datenfelder_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_4")) Then tmpStatistik.Datenfelder_4 = tmpReaderSelect.Item("Datenfelder_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_5")) Then tmpStatistik.Datenfelder_5 = tmpReaderSelect.Item("Datenfelder_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_6")) Then tmpStatistik.Datenfelder_6 = tmpReaderSelect.Item("Datenfelder_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_7")) Then tmpStatistik.Datenfelder_7 = tmpReaderSelect.Item("Datenfelder_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_8")) Then tmpStatistik.Datenfelder_8 = tmpReaderSelect.Item("Datenfelder_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_9")) Then tmpStatistik.Datenfelder_9 = tmpReaderSelect.Item("Datenfelder_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("Datenfelder_10")) Then tmpStatistik.Datenfelder_10 = tmpReaderSelect.Item("Datenfelder_10")
                                    ' Datum is assigned as the driver delivers it. If the property
                                    ' is a Date and the driver hands over text, the late-bound
                                    ' conversion parses that text using the current culture.
                                    If Not IsDBNull(tmpReaderSelect.Item("Datum")) Then tmpStatistik.Datum = tmpReaderSelect.Item("Datum")
                                    ' Thirty-one day slots are read for every row, regardless of
                                    ' the month the record belongs to.
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_1")) Then tmpStatistik.Tage_1 = tmpReaderSelect.Item("Tage_1")
                                    ' Day slots run from Tage_1 to Tage_31 with no zero slot. The
                                    ' number in the column name is the same as the one in the
                                    ' property name.
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_2")) Then tmpStatistik.Tage_2 = tmpReaderSelect.Item("Tage_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_3")) Then tmpStatistik.Tage_3 = tmpReaderSelect.Item("Tage_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_4")) Then tmpStatistik.Tage_4 = tmpReaderSelect.Item("Tage_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_5")) Then tmpStatistik.Tage_5 = tmpReaderSelect.Item("Tage_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_6")) Then tmpStatistik.Tage_6 = tmpReaderSelect.Item("Tage_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_7")) Then tmpStatistik.Tage_7 = tmpReaderSelect.Item("Tage_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_8")) Then tmpStatistik.Tage_8 = tmpReaderSelect.Item("Tage_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_9")) Then tmpStatistik.Tage_9 = tmpReaderSelect.Item("Tage_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_10")) Then tmpStatistik.Tage_10 = tmpReaderSelect.Item("Tage_10")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_11")) Then tmpStatistik.Tage_11 = tmpReaderSelect.Item("Tage_11")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_12")) Then tmpStatistik.Tage_12 = tmpReaderSelect.Item("Tage_12")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_13")) Then tmpStatistik.Tage_13 = tmpReaderSelect.Item("Tage_13")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_14")) Then tmpStatistik.Tage_14 = tmpReaderSelect.Item("Tage_14")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_15")) Then tmpStatistik.Tage_15 = tmpReaderSelect.Item("Tage_15")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_16")) Then tmpStatistik.Tage_16 = tmpReaderSelect.Item("Tage_16")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_17")) Then tmpStatistik.Tage_17 = tmpReaderSelect.Item("Tage_17")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_18")) Then tmpStatistik.Tage_18 = tmpReaderSelect.Item("Tage_18")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_19")) Then tmpStatistik.Tage_19 = tmpReaderSelect.Item("Tage_19")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_20")) Then tmpStatistik.Tage_20 = tmpReaderSelect.Item("Tage_20")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_21")) Then tmpStatistik.Tage_21 = tmpReaderSelect.Item("Tage_21")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_22")) Then tmpStatistik.Tage_22 = tmpReaderSelect.Item("Tage_22")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_23")) Then tmpStatistik.Tage_23 = tmpReaderSelect.Item("Tage_23")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_24")) Then tmpStatistik.Tage_24 = tmpReaderSelect.Item("Tage_24")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_25")) Then tmpStatistik.Tage_25 = tmpReaderSelect.Item("Tage_25")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_26")) Then tmpStatistik.Tage_26 = tmpReaderSelect.Item("Tage_26")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_27")) Then tmpStatistik.Tage_27 = tmpReaderSelect.Item("Tage_27")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_28")) Then tmpStatistik.Tage_28 = tmpReaderSelect.Item("Tage_28")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_29")) Then tmpStatistik.Tage_29 = tmpReaderSelect.Item("Tage_29")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_30")) Then tmpStatistik.Tage_30 = tmpReaderSelect.Item("Tage_30")
                                    If Not IsDBNull(tmpReaderSelect.Item("Tage_31")) Then tmpStatistik.Tage_31 = tmpReaderSelect.Item("Tage_31")
                                    ' Twenty-four month slots follow. The target columns further
                                    ' down have only twelve month slots.
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_1")) Then tmpStatistik.Monate_1 = tmpReaderSelect.Item("Monate_1")
                                    ' The month slots are numbered from 1 to 24 and copied in that
                                    ' order. A DBNull in one slot does not affect its neighbours.
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_2")) Then tmpStatistik.Monate_2 = tmpReaderSelect.Item("Monate_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_3")) Then tmpStatistik.Monate_3 = tmpReaderSelect.Item("Monate_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_4")) Then tmpStatistik.Monate_4 = tmpReaderSelect.Item("Monate_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_5")) Then tmpStatistik.Monate_5 = tmpReaderSelect.Item("Monate_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_6")) Then tmpStatistik.Monate_6 = tmpReaderSelect.Item("Monate_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_7")) Then tmpStatistik.Monate_7 = tmpReaderSelect.Item("Monate_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_8")) Then tmpStatistik.Monate_8 = tmpReaderSelect.Item("Monate_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_9")) Then tmpStatistik.Monate_9 = tmpReaderSelect.Item("Monate_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_10")) Then tmpStatistik.Monate_10 = tmpReaderSelect.Item("Monate_10")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_11")) Then tmpStatistik.Monate_11 = tmpReaderSelect.Item("Monate_11")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_12")) Then tmpStatistik.Monate_12 = tmpReaderSelect.Item("Monate_12")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_13")) Then tmpStatistik.Monate_13 = tmpReaderSelect.Item("Monate_13")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_14")) Then tmpStatistik.Monate_14 = tmpReaderSelect.Item("Monate_14")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_15")) Then tmpStatistik.Monate_15 = tmpReaderSelect.Item("Monate_15")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_16")) Then tmpStatistik.Monate_16 = tmpReaderSelect.Item("Monate_16")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_17")) Then tmpStatistik.Monate_17 = tmpReaderSelect.Item("Monate_17")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_18")) Then tmpStatistik.Monate_18 = tmpReaderSelect.Item("Monate_18")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_19")) Then tmpStatistik.Monate_19 = tmpReaderSelect.Item("Monate_19")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_20")) Then tmpStatistik.Monate_20 = tmpReaderSelect.Item("Monate_20")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_21")) Then tmpStatistik.Monate_21 = tmpReaderSelect.Item("Monate_21")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_22")) Then tmpStatistik.Monate_22 = tmpReaderSelect.Item("Monate_22")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_23")) Then tmpStatistik.Monate_23 = tmpReaderSelect.Item("Monate_23")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monate_24")) Then tmpStatistik.Monate_24 = tmpReaderSelect.Item("Monate_24")
                                    ' Eight quarter slots and four half-year slots follow. The
                                    ' target columns have four and two of these respectively.
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_1")) Then tmpStatistik.Quartale_1 = tmpReaderSelect.Item("Quartale_1")
                                    ' Quarter slots run from Quartale_1 to Quartale_8, and
                                    ' half-year slots follow from Halbjahre_1 to Halbjahre_4.
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_2")) Then tmpStatistik.Quartale_2 = tmpReaderSelect.Item("Quartale_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_3")) Then tmpStatistik.Quartale_3 = tmpReaderSelect.Item("Quartale_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_4")) Then tmpStatistik.Quartale_4 = tmpReaderSelect.Item("Quartale_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_5")) Then tmpStatistik.Quartale_5 = tmpReaderSelect.Item("Quartale_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_6")) Then tmpStatistik.Quartale_6 = tmpReaderSelect.Item("Quartale_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_7")) Then tmpStatistik.Quartale_7 = tmpReaderSelect.Item("Quartale_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quartale_8")) Then tmpStatistik.Quartale_8 = tmpReaderSelect.Item("Quartale_8")
                                    ' Each half-year value is copied as stored. Nothing here
                                    ' derives it from the quarter or month slots read above.
                                    If Not IsDBNull(tmpReaderSelect.Item("Halbjahre_1")) Then tmpStatistik.Halbjahre_1 = tmpReaderSelect.Item("Halbjahre_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Halbjahre_2")) Then tmpStatistik.Halbjahre_2 = tmpReaderSelect.Item("Halbjahre_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Halbjahre_3")) Then tmpStatistik.Halbjahre_3 = tmpReaderSelect.Item("Halbjahre_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Halbjahre_4")) Then tmpStatistik.Halbjahre_4 = tmpReaderSelect.Item("Halbjahre_4")
                                    ' These three yearly figures are read separately from the
                                    ' seven numbered Jahre columns that follow.
                                    If Not IsDBNull(tmpReaderSelect.Item("VorVorJahr")) Then tmpStatistik.VorVorJahr = tmpReaderSelect.Item("VorVorJahr")
                                    ' VorVorJahr, VorJahr and AktJahr are filled independently of
                                    ' one another, so a DBNull in one leaves only that property at
                                    ' its starting value.
                                    If Not IsDBNull(tmpReaderSelect.Item("VorJahr")) Then tmpStatistik.VorJahr = tmpReaderSelect.Item("VorJahr")
                                    If Not IsDBNull(tmpReaderSelect.Item("AktJahr")) Then tmpStatistik.AktJahr = tmpReaderSelect.Item("AktJahr")
                                    ' Jahre_1 to Jahre_7 are read in ascending order. Their
                                    ' numbering is kept exactly as in the table.
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_1")) Then tmpStatistik.Jahre_1 = tmpReaderSelect.Item("Jahre_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_2")) Then tmpStatistik.Jahre_2 = tmpReaderSelect.Item("Jahre_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_3")) Then tmpStatistik.Jahre_3 = tmpReaderSelect.Item("Jahre_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_4")) Then tmpStatistik.Jahre_4 = tmpReaderSelect.Item("Jahre_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_5")) Then tmpStatistik.Jahre_5 = tmpReaderSelect.Item("Jahre_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_6")) Then tmpStatistik.Jahre_6 = tmpReaderSelect.Item("Jahre_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahre_7")) Then tmpStatistik.Jahre_7 = tmpReaderSelect.Item("Jahre_7")
                                    ' All thirty IndFelder columns must exist in the table,
                                    ' whether or not a given record type uses them.
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_1")) Then tmpStatistik.IndFelder_1 = tmpReaderSelect.Item("IndFelder_1")
                                    ' IndFelder_1 to IndFelder_30 are copied one by one. Their
                                    ' number in the column name matches the number in the property
                                    ' name.
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_2")) Then tmpStatistik.IndFelder_2 = tmpReaderSelect.Item("IndFelder_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_3")) Then tmpStatistik.IndFelder_3 = tmpReaderSelect.Item("IndFelder_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_4")) Then tmpStatistik.IndFelder_4 = tmpReaderSelect.Item("IndFelder_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_5")) Then tmpStatistik.IndFelder_5 = tmpReaderSelect.Item("IndFelder_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_6")) Then tmpStatistik.IndFelder_6 = tmpReaderSelect.Item("IndFelder_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_7")) Then tmpStatistik.IndFelder_7 = tmpReaderSelect.Item("IndFelder_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_8")) Then tmpStatistik.IndFelder_8 = tmpReaderSelect.Item("IndFelder_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_9")) Then tmpStatistik.IndFelder_9 = tmpReaderSelect.Item("IndFelder_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_10")) Then tmpStatistik.IndFelder_10 = tmpReaderSelect.Item("IndFelder_10")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_11")) Then tmpStatistik.IndFelder_11 = tmpReaderSelect.Item("IndFelder_11")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_12")) Then tmpStatistik.IndFelder_12 = tmpReaderSelect.Item("IndFelder_12")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_13")) Then tmpStatistik.IndFelder_13 = tmpReaderSelect.Item("IndFelder_13")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_14")) Then tmpStatistik.IndFelder_14 = tmpReaderSelect.Item("IndFelder_14")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_15")) Then tmpStatistik.IndFelder_15 = tmpReaderSelect.Item("IndFelder_15")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_16")) Then tmpStatistik.IndFelder_16 = tmpReaderSelect.Item("IndFelder_16")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_17")) Then tmpStatistik.IndFelder_17 = tmpReaderSelect.Item("IndFelder_17")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_18")) Then tmpStatistik.IndFelder_18 = tmpReaderSelect.Item("IndFelder_18")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_19")) Then tmpStatistik.IndFelder_19 = tmpReaderSelect.Item("IndFelder_19")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_20")) Then tmpStatistik.IndFelder_20 = tmpReaderSelect.Item("IndFelder_20")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_21")) Then tmpStatistik.IndFelder_21 = tmpReaderSelect.Item("IndFelder_21")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_22")) Then tmpStatistik.IndFelder_22 = tmpReaderSelect.Item("IndFelder_22")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_23")) Then tmpStatistik.IndFelder_23 = tmpReaderSelect.Item("IndFelder_23")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_24")) Then tmpStatistik.IndFelder_24 = tmpReaderSelect.Item("IndFelder_24")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_25")) Then tmpStatistik.IndFelder_25 = tmpReaderSelect.Item("IndFelder_25")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_26")) Then tmpStatistik.IndFelder_26 = tmpReaderSelect.Item("IndFelder_26")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_27")) Then tmpStatistik.IndFelder_27 = tmpReaderSelect.Item("IndFelder_27")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_28")) Then tmpStatistik.IndFelder_28 = tmpReaderSelect.Item("IndFelder_28")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_29")) Then tmpStatistik.IndFelder_29 = tmpReaderSelect.Item("IndFelder_29")
                                    If Not IsDBNull(tmpReaderSelect.Item("IndFelder_30")) Then tmpStatistik.IndFelder_30 = tmpReaderSelect.Item("IndFelder_30")
                                    ' All twenty-two TmpFelder columns are read like every other
                                    ' column. Any that are DBNull leave the property at its
                                    ' initial value.
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_1")) Then tmpStatistik.TmpFelder_1 = tmpReaderSelect.Item("TmpFelder_1")
                                    ' TmpFelder values come from the table on every read, like any
                                    ' other column. Nothing in this method writes them back.
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_2")) Then tmpStatistik.TmpFelder_2 = tmpReaderSelect.Item("TmpFelder_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_3")) Then tmpStatistik.TmpFelder_3 = tmpReaderSelect.Item("TmpFelder_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_4")) Then tmpStatistik.TmpFelder_4 = tmpReaderSelect.Item("TmpFelder_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_5")) Then tmpStatistik.TmpFelder_5 = tmpReaderSelect.Item("TmpFelder_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_6")) Then tmpStatistik.TmpFelder_6 = tmpReaderSelect.Item("TmpFelder_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_7")) Then tmpStatistik.TmpFelder_7 = tmpReaderSelect.Item("TmpFelder_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_8")) Then tmpStatistik.TmpFelder_8 = tmpReaderSelect.Item("TmpFelder_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_9")) Then tmpStatistik.TmpFelder_9 = tmpReaderSelect.Item("TmpFelder_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_10")) Then tmpStatistik.TmpFelder_10 = tmpReaderSelect.Item("TmpFelder_10")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_11")) Then tmpStatistik.TmpFelder_11 = tmpReaderSelect.Item("TmpFelder_11")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_12")) Then tmpStatistik.TmpFelder_12 = tmpReaderSelect.Item("TmpFelder_12")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_13")) Then tmpStatistik.TmpFelder_13 = tmpReaderSelect.Item("TmpFelder_13")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_14")) Then tmpStatistik.TmpFelder_14 = tmpReaderSelect.Item("TmpFelder_14")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_15")) Then tmpStatistik.TmpFelder_15 = tmpReaderSelect.Item("TmpFelder_15")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_16")) Then tmpStatistik.TmpFelder_16 = tmpReaderSelect.Item("TmpFelder_16")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_17")) Then tmpStatistik.TmpFelder_17 = tmpReaderSelect.Item("TmpFelder_17")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_18")) Then tmpStatistik.TmpFelder_18 = tmpReaderSelect.Item("TmpFelder_18")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_19")) Then tmpStatistik.TmpFelder_19 = tmpReaderSelect.Item("TmpFelder_19")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_20")) Then tmpStatistik.TmpFelder_20 = tmpReaderSelect.Item("TmpFelder_20")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_21")) Then tmpStatistik.TmpFelder_21 = tmpReaderSelect.Item("TmpFelder_21")
                                    If Not IsDBNull(tmpReaderSelect.Item("TmpFelder_22")) Then tmpStatistik.TmpFelder_22 = tmpReaderSelect.Item("TmpFelder_22")
                                    ' AktTag, Jahreszahl, Monatszahl, VorVorMonat, VorMonat,
                                    ' ToAktVorjahr, AktMonat and AktMonatVJ are single values,
                                    ' each read on its own. No relation between them is checked
                                    ' here.
                                    If Not IsDBNull(tmpReaderSelect.Item("AktTag")) Then tmpStatistik.AktTag = tmpReaderSelect.Item("AktTag")
                                    If Not IsDBNull(tmpReaderSelect.Item("Jahreszahl")) Then tmpStatistik.Jahreszahl = tmpReaderSelect.Item("Jahreszahl")
                                    If Not IsDBNull(tmpReaderSelect.Item("Monatszahl")) Then tmpStatistik.Monatszahl = tmpReaderSelect.Item("Monatszahl")
                                    If Not IsDBNull(tmpReaderSelect.Item("VorVorMonat")) Then tmpStatistik.VorVorMonat = tmpReaderSelect.Item("VorVorMonat")
                                    If Not IsDBNull(tmpReaderSelect.Item("VorMonat")) Then tmpStatistik.VorMonat = tmpReaderSelect.Item("VorMonat")
                                    If Not IsDBNull(tmpReaderSelect.Item("ToAktVorjahr")) Then tmpStatistik.ToAktVorjahr = tmpReaderSelect.Item("ToAktVorjahr")
                                    If Not IsDBNull(tmpReaderSelect.Item("AktMonat")) Then tmpStatistik.AktMonat = tmpReaderSelect.Item("AktMonat")
                                    If Not IsDBNull(tmpReaderSelect.Item("AktMonatVJ")) Then tmpStatistik.AktMonatVJ = tmpReaderSelect.Item("AktMonatVJ")
                                    ' The target columns come in twelve months, four quarters, two
                                    ' half-years and one year.
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_1")) Then tmpStatistik.SollMonate_1 = tmpReaderSelect.Item("SollMonate_1")
                                    ' SollMonate_1 to SollMonate_12 are read in ascending order,
                                    ' and each one is independent of the actual month slots read
                                    ' earlier.
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_2")) Then tmpStatistik.SollMonate_2 = tmpReaderSelect.Item("SollMonate_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_3")) Then tmpStatistik.SollMonate_3 = tmpReaderSelect.Item("SollMonate_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_4")) Then tmpStatistik.SollMonate_4 = tmpReaderSelect.Item("SollMonate_4")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_5")) Then tmpStatistik.SollMonate_5 = tmpReaderSelect.Item("SollMonate_5")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_6")) Then tmpStatistik.SollMonate_6 = tmpReaderSelect.Item("SollMonate_6")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_7")) Then tmpStatistik.SollMonate_7 = tmpReaderSelect.Item("SollMonate_7")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_8")) Then tmpStatistik.SollMonate_8 = tmpReaderSelect.Item("SollMonate_8")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_9")) Then tmpStatistik.SollMonate_9 = tmpReaderSelect.Item("SollMonate_9")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_10")) Then tmpStatistik.SollMonate_10 = tmpReaderSelect.Item("SollMonate_10")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_11")) Then tmpStatistik.SollMonate_11 = tmpReaderSelect.Item("SollMonate_11")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollMonate_12")) Then tmpStatistik.SollMonate_12 = tmpReaderSelect.Item("SollMonate_12")
                                    ' The four quarter targets are copied as stored. Nothing here
                                    ' adds them up from the monthly targets.
                                    If Not IsDBNull(tmpReaderSelect.Item("SollQuartale_1")) Then tmpStatistik.SollQuartale_1 = tmpReaderSelect.Item("SollQuartale_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollQuartale_2")) Then tmpStatistik.SollQuartale_2 = tmpReaderSelect.Item("SollQuartale_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollQuartale_3")) Then tmpStatistik.SollQuartale_3 = tmpReaderSelect.Item("SollQuartale_3")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollQuartale_4")) Then tmpStatistik.SollQuartale_4 = tmpReaderSelect.Item("SollQuartale_4")
                                    ' The two half-year targets are copied as stored. Nothing here
                                    ' derives them from the quarter targets.
                                    If Not IsDBNull(tmpReaderSelect.Item("SollHalbjahre_1")) Then tmpStatistik.SollHalbjahre_1 = tmpReaderSelect.Item("SollHalbjahre_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("SollHalbjahre_2")) Then tmpStatistik.SollHalbjahre_2 = tmpReaderSelect.Item("SollHalbjahre_2")
                                    ' SollJahr is the only single-valued target column. It is
                                    ' copied as stored and not checked against the smaller target
                                    ' periods.
                                    If Not IsDBNull(tmpReaderSelect.Item("SollJahr")) Then tmpStatistik.SollJahr = tmpReaderSelect.Item("SollJahr")
                                    ' RecCount and the statistical measures that follow come in
                                    ' groups of three. Each group has average, minimum, maximum,
                                    ' counter, deviation, variance and sum of squares.
                                    If Not IsDBNull(tmpReaderSelect.Item("RecCount")) Then tmpStatistik.RecCount = tmpReaderSelect.Item("RecCount")
                                    ' RecCount and the averages are taken as stored. No average is
                                    ' recomputed here from the sums or counters in the same row.
                                    If Not IsDBNull(tmpReaderSelect.Item("Durchschnitt_1")) Then tmpStatistik.Durchschnitt_1 = tmpReaderSelect.Item("Durchschnitt_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Durchschnitt_2")) Then tmpStatistik.Durchschnitt_2 = tmpReaderSelect.Item("Durchschnitt_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Durchschnitt_3")) Then tmpStatistik.Durchschnitt_3 = tmpReaderSelect.Item("Durchschnitt_3")
                                    ' The Minimum values are copied as stored. No check compares
                                    ' them with the Maximum values read next.
                                    If Not IsDBNull(tmpReaderSelect.Item("Minimum_1")) Then tmpStatistik.Minimum_1 = tmpReaderSelect.Item("Minimum_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Minimum_2")) Then tmpStatistik.Minimum_2 = tmpReaderSelect.Item("Minimum_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Minimum_3")) Then tmpStatistik.Minimum_3 = tmpReaderSelect.Item("Minimum_3")
                                    ' The Maximum values are copied as stored. No check compares
                                    ' them with the Minimum values read just before.
                                    If Not IsDBNull(tmpReaderSelect.Item("Maximum_1")) Then tmpStatistik.Maximum_1 = tmpReaderSelect.Item("Maximum_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Maximum_2")) Then tmpStatistik.Maximum_2 = tmpReaderSelect.Item("Maximum_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Maximum_3")) Then tmpStatistik.Maximum_3 = tmpReaderSelect.Item("Maximum_3")
                                    ' Zaehler_1 to Zaehler_3 are read as stored. RecCount is a
                                    ' separate column and is not derived from them.
                                    If Not IsDBNull(tmpReaderSelect.Item("Zaehler_1")) Then tmpStatistik.Zaehler_1 = tmpReaderSelect.Item("Zaehler_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Zaehler_2")) Then tmpStatistik.Zaehler_2 = tmpReaderSelect.Item("Zaehler_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Zaehler_3")) Then tmpStatistik.Zaehler_3 = tmpReaderSelect.Item("Zaehler_3")
                                    ' The Abweichung values are read directly from the table. They
                                    ' are not derived from the Varianz values.
                                    If Not IsDBNull(tmpReaderSelect.Item("Abweichung_1")) Then tmpStatistik.Abweichung_1 = tmpReaderSelect.Item("Abweichung_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Abweichung_2")) Then tmpStatistik.Abweichung_2 = tmpReaderSelect.Item("Abweichung_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Abweichung_3")) Then tmpStatistik.Abweichung_3 = tmpReaderSelect.Item("Abweichung_3")
                                    ' The Varianz values are read as stored. No variance is
                                    ' recomputed from Quadratsumme and Zaehler.
                                    If Not IsDBNull(tmpReaderSelect.Item("Varianz_1")) Then tmpStatistik.Varianz_1 = tmpReaderSelect.Item("Varianz_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Varianz_2")) Then tmpStatistik.Varianz_2 = tmpReaderSelect.Item("Varianz_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Varianz_3")) Then tmpStatistik.Varianz_3 = tmpReaderSelect.Item("Varianz_3")
                                    ' The Quadratsumme values are the last of the measure groups.
                                    ' Like the rest, they are copied without any calculation.
                                    If Not IsDBNull(tmpReaderSelect.Item("Quadratsumme_1")) Then tmpStatistik.Quadratsumme_1 = tmpReaderSelect.Item("Quadratsumme_1")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quadratsumme_2")) Then tmpStatistik.Quadratsumme_2 = tmpReaderSelect.Item("Quadratsumme_2")
                                    If Not IsDBNull(tmpReaderSelect.Item("Quadratsumme_3")) Then tmpStatistik.Quadratsumme_3 = tmpReaderSelect.Item("Quadratsumme_3")
                                    ' StandJahr and StandMonat are copied as stored. No check ties
                                    ' them to the yearly or monthly slots read above.
                                    If Not IsDBNull(tmpReaderSelect.Item("StandJahr")) Then tmpStatistik.StandJahr = tmpReaderSelect.Item("StandJahr")
                                    ' StandMonat is the last field read for each row. Only after
                                    ' it does the record reach the list.
                                    If Not IsDBNull(tmpReaderSelect.Item("StandMonat")) Then tmpStatistik.StandMonat = tmpReaderSelect.Item("StandMonat")

                                    ' The record is added only after every column has been read. A
                                    ' failure partway through a row drops all rows, not only that
                                    ' one.
                                    lstTmpStatistik.Add(tmpStatistik)
                                End While
                            End With
                        End Using
                    End Using
                    ' Closing here comes after the reader and command have been disposed. The
                    ' Using on the connection still disposes it if anything above throws.
                    .Close()
                End With
            End Using
            ' This is the only place a result is assigned. If any exception occurs earlier, the
            ' Catch passes it on to the caller.
            GetStatistikBySatzart = lstTmpStatistik

        Catch ex As Exception
            ' A bare Throw rethrows the caught exception unchanged and keeps its original stack
            ' trace. Throw ex would restart the trace at this line.
            Throw
        End Try
    End Function

End Class


End Namespace
