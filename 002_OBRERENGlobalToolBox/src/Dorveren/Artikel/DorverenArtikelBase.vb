' Holds one row of the tblArtikel table as a flat set of properties and fills them by looking the
' row up by its MNR key through SqlClient. Load hands the key to LoadFromDataBase, which first
' resets every property via clear. It then opens a connection with the string given to the
' constructor, runs a parameterised SELECT and copies each non-NULL column of the first matching
' row into its property. NULL columns keep the defaults that clear set, and so does every property
' when no row matches. A missing row yields False, and any failure during loading surfaces as an
' ErrorArgsException carrying the class name, the method name and the requested key.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Data.SqlClient

Namespace Dorveren.Artikel

#Region "Artikel"

    ''' <summary>
    ''' Each instance holds at most one loaded row. Calling Load again overwrites everything,
    ''' because clear runs before every query. The properties are plain auto-properties, so callers
    ''' may also set them directly without any check.
    ''' </summary>
    Public Class DorverenArtikelBase

#Region "Deklarationen"
        ''' <summary>
        ''' Kept for the object's lifetime and read on every Load. It is Protected, so derived
        ''' classes can open their own connections with the same settings. Nothing checks it here,
        ''' so an empty or malformed string only fails when Load opens the connection.
        ''' </summary>
        Protected _strConnectionString As String

#End Region

        ''' <summary>
        ''' Only stores the connection string, and no database access happens until Load. Until
        ''' then, strings are Nothing, not the empty strings clear assigns, and integer codes are 0,
        ''' not -1.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

#Region "Eigenschaften"

        ''' <summary>
        ''' Overwritten with the MNR column of the matched row, so after a successful load it holds
        ''' the value as stored in the table rather than the string passed to Load.
        ''' </summary>
        Public Property MNR As String
        Public Property KTXT As String
        Public Property STSGroup As String
        ''' <summary>
        ''' STS1 to STS20, and their _TEXT and _TEXT_en counterparts, each read the column of
        ''' exactly the same name. A NULL column leaves the empty string set by clear.
        ''' </summary>
        Public Property STS1 As String
        Public Property STS2 As String
        Public Property STS3 As String
        Public Property STS4 As String
        Public Property STS5 As String
        Public Property STS6 As String
        Public Property STS7 As String
        Public Property STS8 As String
        Public Property STS9 As String
        Public Property STS10 As String
        Public Property STS11 As String
        Public Property STS12 As String
        Public Property STS13 As String
        Public Property STS14 As String
        Public Property STS15 As String
        Public Property STS16 As String
        Public Property STS17 As String
        Public Property STS18 As String
        Public Property STS19 As String
        Public Property STS20 As String
        Public Property STS1_TEXT As String
        Public Property STS2_TEXT As String
        Public Property STS3_TEXT As String
        Public Property STS4_TEXT As String
        Public Property STS5_TEXT As String
        Public Property STS6_TEXT As String
        Public Property STS7_TEXT As String
        Public Property STS8_TEXT As String
        Public Property STS9_TEXT As String
        Public Property STS10_TEXT As String
        Public Property STS11_TEXT As String
        Public Property STS12_TEXT As String
        Public Property STS13_TEXT As String
        Public Property STS14_TEXT As String
        Public Property STS15_TEXT As String
        Public Property STS16_TEXT As String
        Public Property STS17_TEXT As String
        Public Property STS18_TEXT As String
        Public Property STS19_TEXT As String
        Public Property STS20_TEXT As String
        Public Property STS1_TEXT_en As String
        Public Property STS2_TEXT_en As String
        Public Property STS3_TEXT_en As String
        Public Property STS4_TEXT_en As String
        Public Property STS5_TEXT_en As String
        Public Property STS6_TEXT_en As String
        Public Property STS7_TEXT_en As String
        Public Property STS8_TEXT_en As String
        Public Property STS9_TEXT_en As String
        Public Property STS10_TEXT_en As String
        Public Property STS11_TEXT_en As String
        Public Property STS12_TEXT_en As String
        Public Property STS13_TEXT_en As String
        Public Property STS14_TEXT_en As String
        Public Property STS15_TEXT_en As String
        Public Property STS16_TEXT_en As String
        Public Property STS17_TEXT_en As String
        Public Property STS18_TEXT_en As String
        Public Property STS19_TEXT_en As String
        Public Property STS20_TEXT_en As String
        ''' <summary>
        ''' Filled from the GEWICHT column and kept apart from WEIGHT, which reads its own column.
        ''' Both reset to 0, so 0 after a load can mean either a stored zero or NULL.
        ''' </summary>
        Public Property Gewicht As Double
        Public Property Satzart As String
        Public Property StandardPreis As Double
        Public Property SETFLAG As Integer
        ''' <summary>
        ''' Decimal, unlike the Double price and weights. The column value is converted on
        ''' assignment, so a value that cannot be converted throws, and the Catch in
        ''' LoadFromDataBase wraps it.
        ''' </summary>
        Public Property StandardRabatt As Decimal

        Public Property CreateDate As Date
        Public Property ModifyDate As Date
        Public Property CreateUser As String
        Public Property ModifyUser As String
        Public Property SAINT As String
        Public Property SAEXT As String
        Public Property Lager As String
        Public Property MengenEinheit As String
        Public Property SACHBEARBEITER As String
        Public Property AUSLAUFTEIL As Integer
        Public Property AUSLAUFTERMIN As Date
        ''' <summary>
        ''' WEIGHT, WEIGHTUNIT and WEIGHTBASE come from three separate columns. Nothing here
        ''' converts between WEIGHT and Gewicht or applies the unit.
        ''' </summary>
        Public Property WEIGHT As Double
        Public Property WEIGHTUNIT As String
        Public Property WEIGHTBASE As String
        Public Property PLMCHANGE As Integer
        Public Property MAKEORBUYKNZ As Integer
        Public Property USDESIGNSTATUS As String
        Public Property USREVISION As String
        Public Property USVERSION As String
        Public Property SPRACHKNZ As String
        Public Property QISRNR As Integer
        Public Property EXTMNR As String
        Public Property ITEMTEXT As String
        Public Property INTERNALTEXT As String
        Public Property Einkaufsteil As String
        ''' <summary>
        ''' Eigenfertigung, Verkaufsartikel and SetArtikel are Boolean, whereas Einkaufsteil just
        ''' above is a String. Their columns must therefore convert to different types on load.
        ''' </summary>
        Public Property Eigenfertigung As Boolean
        Public Property Verkaufsartikel As Boolean
        Public Property SetArtikel As Boolean
        Public Property PLMID As Integer
#End Region

#Region "Funktionen"

        ''' <summary>
        ''' Returns True when a row with this MNR was read, False when none exists, and throws
        ''' ErrorArgsException on any failure. In every case the previous contents of the object are
        ''' gone, because the reset happens before the query.
        ''' </summary>
        Public Function Load(ByVal MNR As String) As Boolean
            Return LoadFromDataBase(MNR)
        End Function

        ''' <summary>
        ''' Steps in order: reset, open, query, read one row, copy the non-NULL columns. The Using
        ''' blocks dispose the reader, command and connection on every exit, including the early
        ''' Return False and any exception.
        ''' </summary>
        Private Function LoadFromDataBase(ByVal MNR As String) As Boolean

            Try
                ' Runs before the connection opens, so a failed connection or a missing row never
                ' leaves values from a previous Load. If a conversion fails midway, the earlier
                ' properties already hold the new row's values while the later ones still hold the
                ' defaults.
                Call clear()
                ' A new connection is opened for each Load and closed when the Using ends. An
                ' instance therefore holds no open connection between calls and can be loaded
                ' repeatedly.
                Using dbverbindung As New SqlConnection(_strConnectionString)
                    With dbverbindung
                        .Open()
                        ' Handles Open returning without the Open state. The exception thrown here
                        ' is inside the Try, so the Catch below wraps it a second time with the
                        ' load-error message and the key.
                        If Not .State = ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod().Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If
                        ' SELECT * returns whatever columns the table currently has. Every column
                        ' name read below must exist in tblArtikel, or the reader's indexer throws
                        ' IndexOutOfRangeException, which the Catch wraps. Extra columns in the
                        ' table are ignored.
                        Using command As New SqlClient.SqlCommand("SELECT *
                                                      FROM tblArtikel
                                                      WHERE MNR=@MNR", dbverbindung)
                            ' The key travels as an NVarChar parameter rather than being
                            ' concatenated into the SQL text, so quotes or other special
                            ' characters in MNR are compared as plain data.
                            command.Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                            Using dbreader As SqlClient.SqlDataReader = command.ExecuteReader()
                                ' Not binds more loosely than =, so this reads as Not (HasRows =
                                ' True), meaning no matching row. Returning here still runs the
                                ' Using disposals and skips the final Return True, so every
                                ' property stays at its clear default.
                                If Not dbreader.HasRows = True Then
                                    Return False
                                Else
                                    ' Only the first row is read. If several rows share the MNR,
                                    ' the query has no ORDER BY, so which row comes first is not
                                    ' fixed, and the rest are ignored.
                                    dbreader.Read()
                                    ' Me. is required here because the parameter MNR shadows the
                                    ' property. An unqualified MNR = ... would assign to the
                                    ' parameter and leave the property empty. The Catch message
                                    ' below likewise uses the parameter, so it reports the
                                    ' requested key.
                                    If Not IsDBNull(dbreader("MNR")) Then Me.MNR = dbreader.Item("MNR")
                                    If Not IsDBNull(dbreader("KTXT")) Then KTXT = dbreader.Item("KTXT")
                                    If Not IsDBNull(dbreader("STSGroup")) Then STSGroup = dbreader.Item("STSGroup")
                                    ' Every line follows the same rule: copy only when the column
                                    ' is not DBNull. Assigning DBNull.Value to a String or numeric
                                    ' property would throw InvalidCastException and abort the
                                    ' load.
                                    If Not IsDBNull(dbreader("STS1")) Then STS1 = dbreader.Item("STS1")
                                    If Not IsDBNull(dbreader("STS2")) Then STS2 = dbreader.Item("STS2")
                                    If Not IsDBNull(dbreader("STS3")) Then STS3 = dbreader.Item("STS3")
                                    If Not IsDBNull(dbreader("STS4")) Then STS4 = dbreader.Item("STS4")
                                    If Not IsDBNull(dbreader("STS5")) Then STS5 = dbreader.Item("STS5")
                                    If Not IsDBNull(dbreader("STS6")) Then STS6 = dbreader.Item("STS6")
                                    If Not IsDBNull(dbreader("STS7")) Then STS7 = dbreader.Item("STS7")
                                    If Not IsDBNull(dbreader("STS8")) Then STS8 = dbreader.Item("STS8")
                                    If Not IsDBNull(dbreader("STS9")) Then STS9 = dbreader.Item("STS9")
                                    If Not IsDBNull(dbreader("STS10")) Then STS10 = dbreader.Item("STS10")
                                    If Not IsDBNull(dbreader("STS11")) Then STS11 = dbreader.Item("STS11")
                                    If Not IsDBNull(dbreader("STS12")) Then STS12 = dbreader.Item("STS12")
                                    If Not IsDBNull(dbreader("STS13")) Then STS13 = dbreader.Item("STS13")
                                    If Not IsDBNull(dbreader("STS14")) Then STS14 = dbreader.Item("STS14")
                                    If Not IsDBNull(dbreader("STS15")) Then STS15 = dbreader.Item("STS15")
                                    If Not IsDBNull(dbreader("STS16")) Then STS16 = dbreader.Item("STS16")
                                    If Not IsDBNull(dbreader("STS17")) Then STS17 = dbreader.Item("STS17")
                                    If Not IsDBNull(dbreader("STS18")) Then STS18 = dbreader.Item("STS18")
                                    If Not IsDBNull(dbreader("STS19")) Then STS19 = dbreader.Item("STS19")
                                    If Not IsDBNull(dbreader("STS20")) Then STS20 = dbreader.Item("STS20")
                                    If Not IsDBNull(dbreader("STS1_TEXT")) Then STS1_TEXT = dbreader.Item("STS1_TEXT")
                                    If Not IsDBNull(dbreader("STS2_TEXT")) Then STS2_TEXT = dbreader.Item("STS2_TEXT")
                                    If Not IsDBNull(dbreader("STS3_TEXT")) Then STS3_TEXT = dbreader.Item("STS3_TEXT")
                                    If Not IsDBNull(dbreader("STS4_TEXT")) Then STS4_TEXT = dbreader.Item("STS4_TEXT")
                                    If Not IsDBNull(dbreader("STS5_TEXT")) Then STS5_TEXT = dbreader.Item("STS5_TEXT")
                                    If Not IsDBNull(dbreader("STS6_TEXT")) Then STS6_TEXT = dbreader.Item("STS6_TEXT")
                                    If Not IsDBNull(dbreader("STS7_TEXT")) Then STS7_TEXT = dbreader.Item("STS7_TEXT")
                                    If Not IsDBNull(dbreader("STS8_TEXT")) Then STS8_TEXT = dbreader.Item("STS8_TEXT")
                                    If Not IsDBNull(dbreader("STS9_TEXT")) Then STS9_TEXT = dbreader.Item("STS9_TEXT")
                                    If Not IsDBNull(dbreader("STS10_TEXT")) Then STS10_TEXT = dbreader.Item("STS10_TEXT")
                                    If Not IsDBNull(dbreader("STS11_TEXT")) Then STS11_TEXT = dbreader.Item("STS11_TEXT")
                                    If Not IsDBNull(dbreader("STS12_TEXT")) Then STS12_TEXT = dbreader.Item("STS12_TEXT")
                                    If Not IsDBNull(dbreader("STS13_TEXT")) Then STS13_TEXT = dbreader.Item("STS13_TEXT")
                                    If Not IsDBNull(dbreader("STS14_TEXT")) Then STS14_TEXT = dbreader.Item("STS14_TEXT")
                                    If Not IsDBNull(dbreader("STS15_TEXT")) Then STS15_TEXT = dbreader.Item("STS15_TEXT")
                                    If Not IsDBNull(dbreader("STS16_TEXT")) Then STS16_TEXT = dbreader.Item("STS16_TEXT")
                                    If Not IsDBNull(dbreader("STS17_TEXT")) Then STS17_TEXT = dbreader.Item("STS17_TEXT")
                                    If Not IsDBNull(dbreader("STS18_TEXT")) Then STS18_TEXT = dbreader.Item("STS18_TEXT")
                                    If Not IsDBNull(dbreader("STS19_TEXT")) Then STS19_TEXT = dbreader.Item("STS19_TEXT")
                                    If Not IsDBNull(dbreader("STS20_TEXT")) Then STS20_TEXT = dbreader.Item("STS20_TEXT")
                                    If Not IsDBNull(dbreader("STS1_TEXT_en")) Then STS1_TEXT_en = dbreader.Item("STS1_TEXT_en")
                                    If Not IsDBNull(dbreader("STS2_TEXT_en")) Then STS2_TEXT_en = dbreader.Item("STS2_TEXT_en")
                                    If Not IsDBNull(dbreader("STS3_TEXT_en")) Then STS3_TEXT_en = dbreader.Item("STS3_TEXT_en")
                                    If Not IsDBNull(dbreader("STS4_TEXT_en")) Then STS4_TEXT_en = dbreader.Item("STS4_TEXT_en")
                                    If Not IsDBNull(dbreader("STS5_TEXT_en")) Then STS5_TEXT_en = dbreader.Item("STS5_TEXT_en")
                                    If Not IsDBNull(dbreader("STS6_TEXT_en")) Then STS6_TEXT_en = dbreader.Item("STS6_TEXT_en")
                                    If Not IsDBNull(dbreader("STS7_TEXT_en")) Then STS7_TEXT_en = dbreader.Item("STS7_TEXT_en")
                                    If Not IsDBNull(dbreader("STS8_TEXT_en")) Then STS8_TEXT_en = dbreader.Item("STS8_TEXT_en")
                                    If Not IsDBNull(dbreader("STS9_TEXT_en")) Then STS9_TEXT_en = dbreader.Item("STS9_TEXT_en")
                                    If Not IsDBNull(dbreader("STS10_TEXT_en")) Then STS10_TEXT_en = dbreader.Item("STS10_TEXT_en")
                                    If Not IsDBNull(dbreader("STS11_TEXT_en")) Then STS11_TEXT_en = dbreader.Item("STS11_TEXT_en")
                                    If Not IsDBNull(dbreader("STS12_TEXT_en")) Then STS12_TEXT_en = dbreader.Item("STS12_TEXT_en")
                                    If Not IsDBNull(dbreader("STS13_TEXT_en")) Then STS13_TEXT_en = dbreader.Item("STS13_TEXT_en")
                                    If Not IsDBNull(dbreader("STS14_TEXT_en")) Then STS14_TEXT_en = dbreader.Item("STS14_TEXT_en")
                                    If Not IsDBNull(dbreader("STS15_TEXT_en")) Then STS15_TEXT_en = dbreader.Item("STS15_TEXT_en")
                                    If Not IsDBNull(dbreader("STS16_TEXT_en")) Then STS16_TEXT_en = dbreader.Item("STS16_TEXT_en")
                                    If Not IsDBNull(dbreader("STS17_TEXT_en")) Then STS17_TEXT_en = dbreader.Item("STS17_TEXT_en")
                                    If Not IsDBNull(dbreader("STS18_TEXT_en")) Then STS18_TEXT_en = dbreader.Item("STS18_TEXT_en")
                                    If Not IsDBNull(dbreader("STS19_TEXT_en")) Then STS19_TEXT_en = dbreader.Item("STS19_TEXT_en")
                                    If Not IsDBNull(dbreader("STS20_TEXT_en")) Then STS20_TEXT_en = dbreader.Item("STS20_TEXT_en")
                                    ' Several column names here (GEWICHT, SATZART, CREATEDATE,
                                    ' LAGER) differ from their property names only in letter case.
                                    ' The reader's name lookup falls back to a case-insensitive
                                    ' match, so these resolve as long as the spelling matches.
                                    If Not IsDBNull(dbreader("GEWICHT")) Then Gewicht = dbreader.Item("GEWICHT")
                                    If Not IsDBNull(dbreader("SATZART")) Then Satzart = dbreader.Item("SATZART")
                                    If Not IsDBNull(dbreader("StandardPreis")) Then StandardPreis = dbreader.Item("StandardPreis")
                                    If Not IsDBNull(dbreader("SETFLAG")) Then SETFLAG = dbreader.Item("SETFLAG")
                                    If Not IsDBNull(dbreader("StandardRabatt")) Then StandardRabatt = dbreader.Item("StandardRabatt")
                                    If Not IsDBNull(dbreader("CREATEDATE")) Then CreateDate = dbreader.Item("CREATEDATE")
                                    If Not IsDBNull(dbreader("MODIFYDATE")) Then ModifyDate = dbreader.Item("MODIFYDATE")
                                    If Not IsDBNull(dbreader("CREATEUSER")) Then CreateUser = dbreader.Item("CREATEUSER")
                                    If Not IsDBNull(dbreader("MODIFYUSER")) Then ModifyUser = dbreader.Item("MODIFYUSER")
                                    If Not IsDBNull(dbreader("SAINT")) Then SAINT = dbreader.Item("SAINT")
                                    If Not IsDBNull(dbreader("SAEXT")) Then SAEXT = dbreader.Item("SAEXT")
                                    If Not IsDBNull(dbreader("LAGER")) Then Me.Lager = dbreader.Item("LAGER")
                                    ' The ME column feeds MengenEinheit. This is the only mapping
                                    ' in the method where column and property names differ beyond
                                    ' letter case, so renaming either side means updating this
                                    ' line.
                                    If Not IsDBNull(dbreader("ME")) Then MengenEinheit = dbreader.Item("ME")
                                    If Not IsDBNull(dbreader("SACHBEARBEITER")) Then SACHBEARBEITER = dbreader.Item("SACHBEARBEITER")
                                    If Not IsDBNull(dbreader("AUSLAUFTEIL")) Then AUSLAUFTEIL = dbreader.Item("AUSLAUFTEIL")
                                    If Not IsDBNull(dbreader("AUSLAUFTERMIN")) Then AUSLAUFTERMIN = dbreader.Item("AUSLAUFTERMIN")
                                    If Not IsDBNull(dbreader("WEIGHT")) Then WEIGHT = dbreader.Item("WEIGHT")
                                    If Not IsDBNull(dbreader("WEIGHTUNIT")) Then WEIGHTUNIT = dbreader.Item("WEIGHTUNIT")
                                    If Not IsDBNull(dbreader("WEIGHTBASE")) Then WEIGHTBASE = dbreader.Item("WEIGHTBASE")
                                    If Not IsDBNull(dbreader("PLMCHANGE")) Then PLMCHANGE = dbreader.Item("PLMCHANGE")
                                    If Not IsDBNull(dbreader("MAKEORBUYKNZ")) Then MAKEORBUYKNZ = dbreader.Item("MAKEORBUYKNZ")
                                    If Not IsDBNull(dbreader("USDESIGNSTATUS")) Then USDESIGNSTATUS = dbreader.Item("USDESIGNSTATUS")
                                    If Not IsDBNull(dbreader("USREVISION")) Then USREVISION = dbreader.Item("USREVISION")
                                    If Not IsDBNull(dbreader("USVERSION")) Then USVERSION = dbreader.Item("USVERSION")
                                    If Not IsDBNull(dbreader("SPRACHKNZ")) Then SPRACHKNZ = dbreader.Item("SPRACHKNZ")
                                    If Not IsDBNull(dbreader("QISRNR")) Then QISRNR = dbreader.Item("QISRNR")
                                    If Not IsDBNull(dbreader("EXTMNR")) Then EXTMNR = dbreader.Item("EXTMNR")
                                    If Not IsDBNull(dbreader("ITEMTEXT")) Then ITEMTEXT = dbreader.Item("ITEMTEXT")
                                    If Not IsDBNull(dbreader("INTERNALTEXT")) Then INTERNALTEXT = dbreader.Item("INTERNALTEXT")
                                    If Not IsDBNull(dbreader("Einkaufsteil")) Then Einkaufsteil = dbreader.Item("Einkaufsteil")
                                    ' A bit column arrives as Boolean. Other column types are
                                    ' converted by Visual Basic's rules, and a value that cannot
                                    ' be converted throws, leaving the remaining properties at
                                    ' their defaults.
                                    If Not IsDBNull(dbreader("Eigenfertigung")) Then Eigenfertigung = dbreader.Item("Eigenfertigung")
                                    If Not IsDBNull(dbreader("Verkaufsartikel")) Then Verkaufsartikel = dbreader.Item("Verkaufsartikel")
                                    If Not IsDBNull(dbreader("SetArtikel")) Then SetArtikel = dbreader.Item("SetArtikel")
                                    If Not IsDBNull(dbreader("PLMID")) Then PLMID = dbreader.Item("PLMID")
                                    ' Closes the reader explicitly. The enclosing Using disposes
                                    ' it again, which has no further effect, and the same holds
                                    ' for the connection Close below.
                                    dbreader.Close()
                                End If
                            End Using
                        End Using
                        .Close()
                    End With
                End Using
            Catch ex As Exception
                ' Every exception from opening, querying or converting ends up here and is
                ' rethrown as ErrorArgsException. It carries the runtime type name (a subclass
                ' name for derived instances), this method's name, the original exception as inner
                ' cause, and a message containing the requested MNR.
                Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod().Name, ex, "Fehler beim Laden des Artikels mit der MNR " & MNR)
            End Try
            ' Reached only after a row was read and copied. The no-row path has already returned
            ' False, and the error path has thrown.
            Return True
        End Function

        ''' <summary>
        ''' Sets every property to a fixed default so that each Load starts from a known state. It
        ''' is Private, so callers cannot reset an instance without loading it.
        ''' </summary>
        Private Sub clear()
            ' Strings reset to the empty string rather than Nothing, so after any Load a caller
            ' can use string properties without a Nothing check.
            Me.MNR = ""
            Me.KTXT = ""
            ' New Date() equals Date.MinValue, so a date column that was NULL, or a row that was
            ' not found, leaves exactly this value for callers to test against.
            Me.CreateDate = New Date()
            Me.ModifyDate = New Date()
            Me.CreateUser = ""
            Me.ModifyUser = ""
            Me.SAINT = ""
            Me.SAEXT = ""
            Me.Lager = ""
            Me.MengenEinheit = ""
            Me.Gewicht = 0
            Me.STSGroup = ""
            Me.STS1 = ""
            Me.STS2 = ""
            Me.STS3 = ""
            Me.STS4 = ""
            Me.STS5 = ""
            Me.STS6 = ""
            Me.STS7 = ""
            Me.STS8 = ""
            Me.STS9 = ""
            Me.STS10 = ""
            Me.STS11 = ""
            Me.STS12 = ""
            Me.STS13 = ""
            Me.STS14 = ""
            Me.STS15 = ""
            Me.STS16 = ""
            Me.STS17 = ""
            Me.STS18 = ""
            Me.STS19 = ""
            Me.STS20 = ""
            Me.STS1_TEXT = ""
            Me.STS2_TEXT = ""
            Me.STS3_TEXT = ""
            Me.STS4_TEXT = ""
            Me.STS5_TEXT = ""
            Me.STS6_TEXT = ""
            Me.STS7_TEXT = ""
            Me.STS8_TEXT = ""
            Me.STS9_TEXT = ""
            Me.STS10_TEXT = ""
            Me.STS11_TEXT = ""
            Me.STS12_TEXT = ""
            Me.STS13_TEXT = ""
            Me.STS14_TEXT = ""
            Me.STS15_TEXT = ""
            Me.STS16_TEXT = ""
            Me.STS17_TEXT = ""
            Me.STS18_TEXT = ""
            Me.STS19_TEXT = ""
            Me.STS20_TEXT = ""
            Me.STS1_TEXT_en = ""
            Me.STS2_TEXT_en = ""
            Me.STS3_TEXT_en = ""
            Me.STS4_TEXT_en = ""
            Me.STS5_TEXT_en = ""
            Me.STS6_TEXT_en = ""
            Me.STS7_TEXT_en = ""
            Me.STS8_TEXT_en = ""
            Me.STS9_TEXT_en = ""
            Me.STS10_TEXT_en = ""
            Me.STS11_TEXT_en = ""
            Me.STS12_TEXT_en = ""
            Me.STS13_TEXT_en = ""
            Me.STS14_TEXT_en = ""
            Me.STS15_TEXT_en = ""
            Me.STS16_TEXT_en = ""
            Me.STS17_TEXT_en = ""
            Me.STS18_TEXT_en = ""
            Me.STS19_TEXT_en = ""
            Me.STS20_TEXT_en = ""
            Me.Gewicht = 0
            Me.Satzart = ""
            Me.StandardPreis = 0
            ' Integer codes reset to -1 rather than 0 (this one and AUSLAUFTEIL, PLMCHANGE,
            ' MAKEORBUYKNZ, QISRNR, PLMID). A NULL column thus stays distinguishable from a stored
            ' 0, unless the table itself stores -1. Gewicht, WEIGHT, StandardPreis and
            ' StandardRabatt reset to 0 and lack that distinction.
            Me.SETFLAG = -1
            Me.StandardRabatt = 0
            Me.CreateDate = New Date()
            Me.ModifyDate = New Date()
            Me.CreateUser = ""
            Me.ModifyUser = ""
            Me.SAINT = ""
            Me.SAEXT = ""
            Me.Lager = ""
            Me.MengenEinheit = ""
            Me.SACHBEARBEITER = ""
            Me.AUSLAUFTEIL = -1
            Me.AUSLAUFTERMIN = New Date()
            Me.WEIGHT = 0
            Me.WEIGHTUNIT = ""
            Me.WEIGHTBASE = ""
            Me.PLMCHANGE = -1
            Me.MAKEORBUYKNZ = -1
            Me.USDESIGNSTATUS = ""
            Me.USREVISION = ""
            Me.USVERSION = ""
            Me.SPRACHKNZ = ""
            Me.QISRNR = -1
            Me.EXTMNR = ""
            Me.ITEMTEXT = ""
            Me.INTERNALTEXT = ""
            Me.Einkaufsteil = ""
            ' Boolean flags reset to False, so after a load False covers both a stored false and a
            ' NULL column.
            Me.Eigenfertigung = False
            Me.Verkaufsartikel = False
            Me.SetArtikel = False
            Me.PLMID = -1
        End Sub

#End Region

    End Class

#End Region

End Namespace
