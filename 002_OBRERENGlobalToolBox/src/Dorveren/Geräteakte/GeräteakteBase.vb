' Loads one device record by serial number over ODBC and exposes its columns as read-only
' properties. Load first resets every field through Clear, then opens a connection from the stored
' connection string. It runs a parameterized join of RELCAM and RELCAMPOS and copies the non-null
' columns of the first row into private fields. Those fields are the only state, shared by Load,
' Clear and the getters, so the properties reflect the last Load call. Any failure inside Load is
' rethrown wrapped in ErrorArgsException.
Imports System.Data.Odbc
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Geräteakte

    Public Class GeräteakteBase

#Region "Deklarationen"
        ''' <summary>
        ''' Protected so derived classes can reach it; set only by the constructor and used for each
        ''' new connection that Load opens.
        ''' </summary>
        Protected _strConnectionString As String

        ''' <summary>
        ''' Backing fields are written only by Load and Clear. Before the first Load they hold type
        ''' defaults (Nothing strings, Date.MinValue dates, 0 decimals), not the Clear sentinels.
        ''' </summary>
        Private _strSeriennummer As String
        Private _strMNR As String
        Private _strKTXT As String
        Private _dtErstellungsdatum As Date
        Private _dtAenderungsdatum As Date
        Private _strErstelltVon As String
        Private _strGeaendertVon As String
        Private _strUpgradeFromCAMID As String
        Private _strUpgradeToCAMID As String
        Private _dtGueltigVon As Date
        Private _dtGueltigBis As Date
        ''' <summary>
        ''' Decimal fields use -1 as the "no value" marker set by Clear, so a NULL STATUS column
        ''' leaves Status at -1 rather than 0.
        ''' </summary>
        Private _dcStatus As Decimal
        Private _strKommission As String
        Private _strKundennummer As String
        Private _strOEMKundennummer As String
        Private _strSuchbegriff As String
        Private _strKundenTXT As String
        Private _strLieferscheinnummer As String
        Private _strBeschreibung As String
        Private _strHinweis As String
        Private _dtGarantieVon As Date
        Private _dtGarantieBis As Date
        Private _dcGarantieProzedur As Decimal
        Private _dcDienstzeit As Decimal
        Private _dcWartungszustand As Decimal
        Private _dtNaechsterCheckout As Date
        Private _strServiceOrt As String

#End Region

#Region "Properties"

        ''' <summary>
        ''' Each getter returns its field unchanged. After a Load that found no row or a NULL
        ''' column, strings read "", dates read Date.MinValue and decimals read -1.
        ''' </summary>
        ReadOnly Property Seriennummer As String
            Get
                Return _strSeriennummer
            End Get
        End Property

        ReadOnly Property MNR As String
            Get
                Return _strMNR
            End Get
        End Property

        ReadOnly Property KTXT As String
            Get
                Return _strKTXT
            End Get
        End Property

        ReadOnly Property Erstellungsdatum As Date
            Get
                Return _dtErstellungsdatum
            End Get
        End Property

        ReadOnly Property Aenderungsdatum As Date
            Get
                Return _dtAenderungsdatum
            End Get
        End Property

        ReadOnly Property ErstelltVon As String
            Get
                Return _strErstelltVon
            End Get
        End Property

        ReadOnly Property GeaendertVon As String
            Get
                Return _strGeaendertVon
            End Get
        End Property

        ReadOnly Property UpgradeFromCAMID As String
            Get
                Return _strUpgradeFromCAMID
            End Get
        End Property

        ReadOnly Property UpgradeToCAMID As String
            Get
                Return _strUpgradeToCAMID
            End Get
        End Property

        ReadOnly Property GueltigVon As Date
            Get
                Return _dtGueltigVon
            End Get
        End Property

        ReadOnly Property GueltigBis As Date
            Get
                Return _dtGueltigBis
            End Get
        End Property

        ReadOnly Property Status As Decimal
            Get
                Return _dcStatus
            End Get
        End Property

        ReadOnly Property Kommission As String
            Get
                Return _strKommission
            End Get
        End Property

        ReadOnly Property Kundennummer As String
            Get
                Return _strKundennummer
            End Get
        End Property

        ReadOnly Property OEMKundennummer As String
            Get
                Return _strOEMKundennummer
            End Get
        End Property

        ReadOnly Property Suchbegriff As String
            Get
                Return _strSuchbegriff
            End Get
        End Property

        ReadOnly Property KundenTXT As String
            Get
                Return _strKundenTXT
            End Get
        End Property

        ReadOnly Property Lieferscheinnummer As String
            Get
                Return _strLieferscheinnummer
            End Get
        End Property

        ReadOnly Property Beschreibung As String
            Get
                Return _strBeschreibung
            End Get
        End Property

        ReadOnly Property Hinweis As String
            Get
                Return _strHinweis
            End Get
        End Property

        ReadOnly Property GarantieVon As Date
            Get
                Return _dtGarantieVon
            End Get
        End Property

        ReadOnly Property GarantieBis As Date
            Get
                Return _dtGarantieBis
            End Get
        End Property

        ReadOnly Property GarantieProzedur As Decimal
            Get
                Return _dcGarantieProzedur
            End Get
        End Property

        ReadOnly Property Dienstzeit As Decimal
            Get
                Return _dcDienstzeit
            End Get
        End Property

        ReadOnly Property Wartungszustand As Decimal
            Get
                Return _dcWartungszustand
            End Get
        End Property

        ReadOnly Property NaechsterCheckout As Date
            Get
                Return _dtNaechsterCheckout
            End Get
        End Property

        ReadOnly Property ServiceOrt As String
            Get
                Return _strServiceOrt
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Only stores the string; no connection is attempted until Load is called.
        ''' </summary>
        Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Returns False when the query yields no row and True once a row has been copied. Any
        ''' other outcome is an exception.
        ''' </summary>
        Public Function Load(Seriennummer As String) As Boolean

            Try

                ' Resetting before the query means a missing row or a NULL column never leaves
                ' values from an earlier record.
                Clear()

                Using Connection As New OdbcConnection(_strConnectionString)

                    With Connection

                        ' Open throws on failure, which the Catch below wraps. The
                        ' ErrorArgsException thrown for a non-open state is also caught there and
                        ' wrapped a second time.
                        .Open()
                        If Not .State = ConnectionState.Open Then
                            Throw New ErrorArgsException(Me.GetType.Name, Reflection.MethodBase.GetCurrentMethod.Name, New System.Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If

                        ' The serial number is matched against CAMID. KTXT and RESOURCENO come
                        ' from RELCAMPOS and all other columns from RELCAM, limited to RELCAMPOS
                        ' rows with IBSTRUCTLEVEL 0.
                        Dim sSQL As String = "SELECT DORVEREN.RELCAM.CREATEDATE, DORVEREN.RELCAM.MODIFYDATE, DORVEREN.RELCAM.CREATEUSER, DORVEREN.RELCAM.MODIFYUSER, DORVEREN.RELCAM.CAMID, DORVEREN.RELCAMPOS.KTXT, DORVEREN.RELCAMPOS.RESOURCENO,
                                                              DORVEREN.RELCAM.UPGRADEFROMCAMID, DORVEREN.RELCAM.UPGRADETOCAMID, DORVEREN.RELCAM.VALIDFROM, DORVEREN.RELCAM.VALIDUNTIL, DORVEREN.RELCAM.STATUS, DORVEREN.RELCAM.COMMISSION, 
                                                              DORVEREN.RELCAM.CUSTOMERNR, DORVEREN.RELCAM.OEMCUSTOMERNR, DORVEREN.RELCAM.SEARCHTERM, DORVEREN.RELCAM.CUSTOMERSTXT, DORVEREN.RELCAM.DELIVERYNOTENO, DORVEREN.RELCAM.DESCRIPTION, 
                                                              DORVEREN.RELCAM.NOTE, DORVEREN.RELCAM.WARRANTYFROM, DORVEREN.RELCAM.WARRANTYUNTIL, DORVEREN.RELCAM.WARRANTYPROCEDURE, DORVEREN.RELCAM.TERMOFSERVICE, 
                                                              DORVEREN.RELCAM.MAINTENANCEAGREEMENTSTATUS, DORVEREN.RELCAM.NEXTCHECKOUT, DORVEREN.RELCAM.SERVICELOCATION
                                                              FROM     DORVEREN.RELCAM, DORVEREN.RELCAMPOS
                                                              WHERE  DORVEREN.RELCAM.CAMID = DORVEREN.RELCAMPOS.CAMID AND (DORVEREN.RELCAM.CAMID = ?) AND (DORVEREN.RELCAMPOS.IBSTRUCTLEVEL = 0)"

                        Using Command As New OdbcCommand(sSQL, Connection)

                            ' ODBC binds "?" placeholders by position, so the parameter name is
                            ' not used for matching. A Nothing argument is sent as an empty string
                            ' instead of a null.
                            Command.Parameters.AddWithValue("CAMID", If(Seriennummer, ""))

                            Using Reader As OdbcDataReader = Command.ExecuteReader()
                                ' The early return still disposes the reader, command and
                                ' connection through their Using blocks, and the fields keep the
                                ' values Clear set.
                                If Not Reader.HasRows Then Return False
                                ' Only the first row is read. If several level-0 RELCAMPOS rows
                                ' match, the rest are ignored, and without ORDER BY which one
                                ' comes first is not fixed.
                                Reader.Read()

                                ' Each column is checked for DBNull first because CDate, CStr and
                                ' CDec throw on DBNull. A NULL keeps the Clear value, for example
                                ' Date.MinValue here.
                                If Not IsDBNull(Reader("CREATEDATE")) Then _dtErstellungsdatum = CDate(Reader("CREATEDATE"))
                                If Not IsDBNull(Reader("MODIFYDATE")) Then _dtAenderungsdatum = CDate(Reader("MODIFYDATE"))
                                If Not IsDBNull(Reader("CREATEUSER")) Then _strErstelltVon = CStr(Reader("CREATEUSER"))
                                If Not IsDBNull(Reader("MODIFYUSER")) Then _strGeaendertVon = CStr(Reader("MODIFYUSER"))
                                ' Seriennummer is taken from the stored CAMID, not from the
                                ' argument.
                                If Not IsDBNull(Reader("CAMID")) Then _strSeriennummer = CStr(Reader("CAMID"))
                                If Not IsDBNull(Reader("KTXT")) Then _strKTXT = CStr(Reader("KTXT"))
                                If Not IsDBNull(Reader("RESOURCENO")) Then _strMNR = CStr(Reader("RESOURCENO"))
                                If Not IsDBNull(Reader("UPGRADEFROMCAMID")) Then _strUpgradeFromCAMID = CStr(Reader("UPGRADEFROMCAMID"))
                                If Not IsDBNull(Reader("UPGRADETOCAMID")) Then _strUpgradeToCAMID = CStr(Reader("UPGRADETOCAMID"))
                                If Not IsDBNull(Reader("VALIDFROM")) Then _dtGueltigVon = CDate(Reader("VALIDFROM"))
                                If Not IsDBNull(Reader("VALIDUNTIL")) Then _dtGueltigBis = CDate(Reader("VALIDUNTIL"))
                                If Not IsDBNull(Reader("STATUS")) Then _dcStatus = CDec(Reader("STATUS"))
                                If Not IsDBNull(Reader("COMMISSION")) Then _strKommission = CStr(Reader("COMMISSION"))
                                If Not IsDBNull(Reader("CUSTOMERNR")) Then _strKundennummer = CStr(Reader("CUSTOMERNR"))
                                If Not IsDBNull(Reader("OEMCUSTOMERNR")) Then _strOEMKundennummer = CStr(Reader("OEMCUSTOMERNR"))
                                If Not IsDBNull(Reader("SEARCHTERM")) Then _strSuchbegriff = CStr(Reader("SEARCHTERM"))
                                If Not IsDBNull(Reader("CUSTOMERSTXT")) Then _strKundenTXT = CStr(Reader("CUSTOMERSTXT"))
                                If Not IsDBNull(Reader("DELIVERYNOTENO")) Then _strLieferscheinnummer = CStr(Reader("DELIVERYNOTENO"))
                                If Not IsDBNull(Reader("DESCRIPTION")) Then _strBeschreibung = CStr(Reader("DESCRIPTION"))
                                If Not IsDBNull(Reader("NOTE")) Then _strHinweis = CStr(Reader("NOTE"))
                                If Not IsDBNull(Reader("WARRANTYFROM")) Then _dtGarantieVon = CDate(Reader("WARRANTYFROM"))
                                If Not IsDBNull(Reader("WARRANTYUNTIL")) Then _dtGarantieBis = CDate(Reader("WARRANTYUNTIL"))
                                If Not IsDBNull(Reader("WARRANTYPROCEDURE")) Then _dcGarantieProzedur = CDec(Reader("WARRANTYPROCEDURE"))
                                If Not IsDBNull(Reader("TERMOFSERVICE")) Then _dcDienstzeit = CDec(Reader("TERMOFSERVICE"))
                                If Not IsDBNull(Reader("MAINTENANCEAGREEMENTSTATUS")) Then _dcWartungszustand = CDec(Reader("MAINTENANCEAGREEMENTSTATUS"))
                                If Not IsDBNull(Reader("NEXTCHECKOUT")) Then _dtNaechsterCheckout = CDate(Reader("NEXTCHECKOUT"))
                                If Not IsDBNull(Reader("SERVICELOCATION")) Then _strServiceOrt = CStr(Reader("SERVICELOCATION"))

                                ' Closes the reader before the connection is closed below; on any
                                ' exception path the Using blocks dispose both.
                                Reader.Close()

                            End Using

                        End Using

                        .Close()

                    End With

                End Using

            Catch ex As Exception

                ' The message embeds the requested serial number, and the original exception is
                ' passed along, including conversion failures such as CDate on a non-date value.
                Throw New ErrorArgsException(Me.GetType.Name, Reflection.MethodBase.GetCurrentMethod.Name, ex, "Fehler beim Laden der Geräteakte mit der Seriennummer " & Seriennummer)

            End Try

            ' Reached only after a row was read, since the no-row case returned False earlier.
            Return True

        End Function

        ''' <summary>
        ''' Sets strings to "", dates to Nothing (Date.MinValue) and decimals to -1. This lets
        ''' callers tell an absent numeric value from a stored 0, for example GarantieProzedur reads
        ''' -1 when WARRANTYPROCEDURE is NULL.
        ''' </summary>
        Private Sub Clear()

            _strSeriennummer = ""
            _strMNR = ""
            _strKTXT = ""
            _dtErstellungsdatum = Nothing
            _dtAenderungsdatum = Nothing
            _strErstelltVon = ""
            _strGeaendertVon = ""
            _strUpgradeFromCAMID = ""
            _strUpgradeToCAMID = ""
            _dtGueltigVon = Nothing
            _dtGueltigBis = Nothing
            _dcStatus = -1
            _strKommission = ""
            _strKundennummer = ""
            _strOEMKundennummer = ""
            _strSuchbegriff = ""
            _strKundenTXT = ""
            _strLieferscheinnummer = ""
            _strBeschreibung = ""
            _strHinweis = ""
            _dtGarantieVon = Nothing
            _dtGarantieBis = Nothing
            _dcGarantieProzedur = -1
            _dcDienstzeit = -1
            _dcWartungszustand = -1
            _dtNaechsterCheckout = Nothing
            _strServiceOrt = ""

        End Sub

    End Class

End Namespace
