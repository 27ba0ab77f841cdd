' Reads rows of the DORVEREN.RELMB table over ODBC into a typed MailboxDataTable, and defines a
' numbered list of mailbox categories with German display texts. Each public Load overload first
' empties the shared table, then calls the matching private LoadList. That LoadList opens its own
' connection from the stored connection string, runs one SELECT over the same twelve columns with
' an optional filter, and fills the table through an OdbcDataAdapter. Load returns True when rows
' arrived and False when the query returned none. Failures inside the query step reach the caller
' as ErrorArgsException. The enum stands apart from the loader class in the shown code.
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace Dorveren.Mailbox
    ''' <summary>
    ''' One instance keeps one result table for its whole lifetime. Each Load replaces that table's
    ''' contents instead of creating a new table, so a reference taken earlier from tblMailbox stays
    ''' valid and shows the latest load.
    ''' </summary>
    Public Class Mailbox

        ''' <summary>
        ''' Created once with the instance. Every LoadList fills it through DataAdapter.Fill, and
        ''' its rows stay until the next Load clears them.
        ''' </summary>
        Private _tblMailbox As New dsMailbox.MailboxDataTable
        ''' <summary>
        ''' Each LoadList reads this value to build a fresh OdbcConnection. It is not checked here,
        ''' so an empty or wrong string fails only when Open runs, and the caller then receives an
        ''' ErrorArgsException.
        ''' </summary>
        Private _strConnectionString As String = ""

        Public Sub New(ByVal ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

#Region "Properties"
        ''' <summary>Eine gefüllte Liste mit allen Mailbox-Einträgen.</summary>
        Public ReadOnly Property tblMailbox() As dsMailbox.MailboxDataTable
            Get
                ' Returns the field itself, a reference to the live DataTable. Rows the caller
                ' sees therefore change when any later Load on this instance runs.
                Return _tblMailbox
            End Get
        End Property

        ''' <summary>Gibt den ODBC-Connectionstring an zum einlesen bzw. speichern der Variablen</summary>
        Public Property Connectionstring() As String
            Set(ByVal value As String)
                ' Takes effect only for later Load calls, because no connection is kept between
                ' calls; each LoadList opens and closes its own.
                _strConnectionString = value
            End Set
            Get
                Return _strConnectionString
            End Get
        End Property
#End Region

#Region "Public Methodes"
        ''' <summary>Entfernt alle Datensätze aus der Liste.</summary>
        Private Sub Clear()
            ' Rows.Clear removes the data but keeps the table's columns. Load calls it first
            ' because DataAdapter.Fill adds rows to whatever the table already holds, so without
            ' it successive loads would pile their results on top of each other.
            _tblMailbox.Rows.Clear()
        End Sub

        ''' <summary>Liest die Mailbox-Einträge aus der Datenbank ein.</summary>
        ''' <returns>True bei Erfolg.</returns>
        Public Function Load() As Boolean
            Dim mRet As Boolean = True
            Me.Clear()
            ' Passes LoadList's result through unchanged. False means the query found no rows, not
            ' that an error occurred, since errors are thrown instead.
            mRet = Me.LoadList()
            Return mRet
        End Function

        ''' <summary>Liest die Mailbox-Einträge ab dem angegebenen Erstelldatum aus der Datenbank ein.</summary>
        ''' <returns>True bei Erfolg.</returns>
        Public Function Load(ByVal CreateDT As Date) As Boolean
            Dim mRet As Boolean = True
            Me.Clear()
            ' This is the only date filter that binds CreateDT as a DateTime parameter, so its
            ' time of day takes part in the comparison. The other date overloads pass only the
            ' day.
            mRet = Me.LoadList(CreateDT)
            Return mRet
        End Function

        ''' <summary>Liest die Mailbox-Einträge mit dem angegebenen Text aus der Datenbank ein.</summary>
        ''' <returns>True bei Erfolg.</returns>
        Public Function Load(ByVal MailText As String) As Boolean
            Dim mRet As Boolean = True
            Me.Clear()
            ' Selects rows whose MAILTEXT contains MailText anywhere, with no date limit.
            mRet = Me.LoadList(MailText)
            Return mRet
        End Function

        ''' <summary>Liest die Mailbox-Einträge mit dem angegebenen Text ab dem angegebenen Erstelldatum aus der Datenbank ein.</summary>
        ''' <returns>True bei Erfolg.</returns>
        Public Function Load(ByVal MailText As String, ByVal CreateDT As Date) As Boolean
            Dim mRet As Boolean = True
            Me.Clear()
            ' Combines the substring search on MAILTEXT with a lower bound on CREATEDATE. Both
            ' conditions must hold for a row to be returned.
            mRet = Me.LoadList(MailText, CreateDT)
            Return mRet
        End Function

        ''' <summary>Liest die Mailbox-Einträge einer Mailbox ab dem angegebenen Erstelldatum aus der Datenbank ein.</summary>
        ''' <returns>True bei Erfolg.</returns>
        Public Function Load(ByVal MailboxNummer As Integer, ByVal CreateDT As Date) As Boolean
            Dim mRet As Boolean = True
            Me.Clear()
            ' Restricts the rows to one MAILNR and to CREATEDATE on or after the day of CreateDT.
            mRet = Me.LoadList(MailboxNummer, CreateDT)
            Return mRet
        End Function

#End Region

#Region "Private Methodes"

        ''' <summary>Informationen aus SQL laden und hinzufügen.</summary>
        Private Function LoadList() As Boolean
            ''Daten einlesen und Struktur übergeben
            Try
                Using mConnection As New Odbc.OdbcConnection(_strConnectionString)
                    With mConnection
                        .Open()
                        ' This throw sits inside the Try, so the Catch below also catches it and
                        ' wraps it a second time. The caller then gets an ErrorArgsException whose
                        ' inner exception is this one.
                        If Not .State = ConnectionState.Open Then Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        ' No WHERE clause, so the whole table is read. The column list is the same
                        ' in every overload, so MailboxDataTable always receives rows of the same
                        ' shape.
                        Using mCommand As New Odbc.OdbcCommand("SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT 
                                                                                            FROM DORVEREN.RELMB", mConnection)
                            Using mAdapter As New Odbc.OdbcDataAdapter(mCommand)
                                ' The connection is already open, so Fill leaves it open. The
                                ' surrounding Using block disposes the connection when it ends.
                                mAdapter.Fill(_tblMailbox)
                            End Using
                        End Using
                        .Close()
                    End With
                End Using

                ' An empty result returns False rather than throwing. The table is then empty,
                ' because Load cleared it before calling.
                If _tblMailbox.Rows.Count < 1 Then Return False

            Catch mEx As Exception
                ' Any exception from opening, querying or filling is wrapped together with the
                ' class name and the method name obtained through reflection.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, mEx, "Fehler beim Laden der Liste.")
            End Try
            Return True
        End Function

        ''' <summary>Informationen aus SQL laden und hinzufügen.</summary>
        Private Function LoadList(ByVal CreateDT As Date) As Boolean
            ''Daten einlesen und Struktur übergeben
            Try
                Using mConnection As New Odbc.OdbcConnection(_strConnectionString)
                    With mConnection
                        .Open()
                        If Not .State = ConnectionState.Open Then Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        Dim mSQL As String = "SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT 
                                                                                            FROM DORVEREN.RELMB
                                                                                            WHERE CREATEDATE={0} OR CREATEDATE > {0}"
                        Dim objDate = "{ d '" & CreateDT.ToString("yyyy-MM-dd") & "'}"
                        mSQL = String.Format(mSQL, objDate)

                        ' The two ? markers express "on or after": CREATEDATE=? OR CREATEDATE > ?
                        ' matches the same rows as CREATEDATE >= ?.
                        Using mCommand As New Odbc.OdbcCommand("SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT 
                                                                                            FROM DORVEREN.RELMB
                                                                                            WHERE CREATEDATE=? OR CREATEDATE > ?", mConnection)
                            ' ODBC binds ? markers by position, not by name. The same value is
                            ' therefore added once for each marker, and the shared name
                            ' "Zeitpunkt" has no effect. Dropping either line would leave a marker
                            ' without a value. Because the type is DateTime, the time is sent too:
                            ' a CreateDT at 14:30 excludes rows created earlier that same day.
                            mCommand.Parameters.Add("Zeitpunkt", Odbc.OdbcType.DateTime).Value = CreateDT
                            mCommand.Parameters.Add("Zeitpunkt", Odbc.OdbcType.DateTime).Value = CreateDT
                            Using mAdapter As New Odbc.OdbcDataAdapter(mCommand)
                                mAdapter.Fill(_tblMailbox)
                            End Using
                        End Using
                        .Close()
                    End With
                End Using

                If _tblMailbox.Rows.Count < 1 Then Return False

            Catch mEx As Exception
                ' CreateDT is joined into the message through VB's default Date-to-String
                ' conversion, so the text follows the current culture.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, mEx, "Fehler beim Laden der Liste. ÜP: " & CreateDT)
            End Try
            Return True
        End Function

        ''' <summary>Informationen aus SQL laden und hinzufügen.</summary>
        Private Function LoadList(ByVal MailText As String) As Boolean
            ''Daten einlesen und Struktur übergeben
            Try
                Using mConnection As New Odbc.OdbcConnection(_strConnectionString)
                    With mConnection
                        .Open()
                        If Not .State = ConnectionState.Open Then Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        ' A single ? marker carries the LIKE pattern, so the search text is bound
                        ' as a value and never spliced into the SQL.
                        Using mCommand As New Odbc.OdbcCommand("SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT 
                                                                                            FROM DORVEREN.RELMB
                                                                                            WHERE MAILTEXT like ?", mConnection)
                            ' Wrapping the text in % turns LIKE into a contains-search: "Fehler"
                            ' becomes "%Fehler%" and matches any MAILTEXT holding that word at any
                            ' position. A % or _ inside MailText still acts as a wildcard. An
                            ' empty or Nothing MailText yields "%%", which matches every row whose
                            ' MAILTEXT is not null.
                            mCommand.Parameters.Add("MText", Odbc.OdbcType.VarChar).Value = "%" & MailText & "%"
                            Using mAdapter As New Odbc.OdbcDataAdapter(mCommand)
                                mAdapter.Fill(_tblMailbox)
                            End Using
                        End Using
                        .Close()
                    End With
                End Using

                If _tblMailbox.Rows.Count < 1 Then Return False

            Catch mEx As Exception
                ' The search text is appended to the message, so the failing pattern can be read
                ' from the exception.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, mEx, "Fehler beim Laden der Liste. ÜP: " & MailText)
            End Try
            Return True
        End Function

        ''' <summary>Informationen aus SQL laden und hinzufügen.</summary>
        Private Function LoadList(ByVal MailText As String, ByVal CreateDT As Date) As Boolean
            ''Daten einlesen und Struktur übergeben
            Try
                Using mConnection As New Odbc.OdbcConnection(_strConnectionString)
                    With mConnection
                        .Open()
                        If Not .State = ConnectionState.Open Then Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        ' The filter mixes two techniques. The text goes in through the ? marker,
                        ' while the date is written into the SQL through the {0} placeholders.
                        ' String.Format fills those placeholders before the command is created and
                        ' leaves the ? untouched, since Format only replaces {n} items.
                        Dim mSQL As String = "SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT FROM DORVEREN.RELMB WHERE (MAILTEXT LIKE ?) " &
                                                                                             " AND (CREATEDATE= {0} OR CREATEDATE > {0})"
                        ' Builds an ODBC date escape literal holding only the day, so the time of
                        ' CreateDT is dropped. Its braces come from the argument, not the format
                        ' string, so String.Format does not read them as placeholders.
                        Dim objDate = "{ d '" & CreateDT.ToString("yyyy-MM-dd") & "'}"
                        ' Both {0} items receive the same literal, which yields CREATEDATE = { d
                        ' '…'} OR CREATEDATE > { d '…'} around one and the same day.
                        mSQL = String.Format(mSQL, objDate)

                        ' Debug.Print writes the final SQL to the debug output. Calls to the Debug
                        ' class are compiled only when DEBUG is defined, so release builds skip
                        ' this line.
                        Debug.Print(mSQL)
                        Using mCommand As New Odbc.OdbcCommand(mSQL, mConnection)
                            ' One parameter for the single ? marker; the date needs none, because
                            ' it is already part of the SQL text.
                            mCommand.Parameters.Add("MText", Odbc.OdbcType.VarChar).Value = "%" & MailText & "%"
                            Using mAdapter As New Odbc.OdbcDataAdapter(mCommand)
                                mAdapter.Fill(_tblMailbox)
                            End Using
                        End Using
                        .Close()
                    End With
                End Using

                If _tblMailbox.Rows.Count < 1 Then Return False

            Catch mEx As Exception
                ' The message carries both inputs, separated by a comma, in the same order as the
                ' parameters.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, mEx, "Fehler beim Laden der Liste. ÜP: " & MailText & " , " & CreateDT)
            End Try
            Return True
        End Function

        ''' <summary>Informationen aus SQL laden und hinzufügen.</summary>
        Private Function LoadList(ByVal MailboxNummer As Integer, ByVal CreateDT As Date) As Boolean
            ''Daten einlesen und Struktur übergeben
            Try
                Using mConnection As New Odbc.OdbcConnection(_strConnectionString)
                    With mConnection
                        .Open()
                        If Not .State = ConnectionState.Open Then Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                        ' Here {0} stands for the date literal and {1} for the mailbox number. The
                        ' SQL has no ? markers, so the command below gets no parameters.
                        Dim mSQL As String = "SELECT IK, CREATEDATE, MODIFYDATE, CREATEUSER, MODIFYUSER, CID, MAILNR, ADRNAME, ABSNAME, STATUS, DATUM, MAILTEXT 
                                                                                            FROM DORVEREN.RELMB
                                                                                            WHERE (MAILNR={1}) AND (CREATEDATE={0} OR CREATEDATE > {0})"
                        Dim objDate = "{ d '" & CreateDT.ToString("yyyy-MM-dd") & "'}"
                        ' The argument order matches the placeholders: objDate is argument 0 and
                        ' the number argument 1. CStr of an Integer gives plain digits, so 16
                        ' produces MAILNR=16, and a negative number produces a leading minus sign.
                        mSQL = String.Format(mSQL, objDate, CStr(MailboxNummer))

                        ' The SQL text is already complete, so the command runs without
                        ' parameters.
                        Using mCommand As New Odbc.OdbcCommand(mSQL, mConnection)
                            Using mAdapter As New Odbc.OdbcDataAdapter(mCommand)
                                mAdapter.Fill(_tblMailbox)
                            End Using
                        End Using
                        .Close()
                    End With
                End Using

                If _tblMailbox.Rows.Count < 1 Then Return False

            Catch mEx As Exception
                ' The message carries CreateDT only; the mailbox number that was also part of the
                ' filter does not appear in it.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, mEx, "Fehler beim Laden der Liste. ÜP: " & CreateDT)
            End Try
            Return True
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Serves only as a container for the mailbox enum. The Mailbox class above does not refer to
    ''' it.
    ''' </summary>
    Public Class MailboxDefinition

        ''' <summary>
        ''' Every member has an explicit number, and the numbers have gaps. EnumDescriptionAttribute
        ''' holds the German display text for each member. Casting an Integer that is not in the
        ''' list, such as 10 or 23, still gives a valid value of this enum, but that value has no
        ''' member name and no description.
        ''' </summary>
        Public Enum mailbox
            ''' <summary>
            ''' Numbering starts at 11; no member is defined below that.
            ''' </summary>
            <EnumDescriptionAttribute("Rücknahmen")> Rücknahmen = 11
            <EnumDescriptionAttribute("BDE-Quittung")> BDEQuittung = 12
            <EnumDescriptionAttribute("BDE-Fehler")> BDEFehler = 13
            <EnumDescriptionAttribute("BDE-Kopplungsprotokoll")> BDEKopplungsprotokoll = 14
            <EnumDescriptionAttribute("Abhängige Sätze")> AbhängigeSätze = 15
            <EnumDescriptionAttribute("Buchungsfehler")> Buchungsfehler = 16
            <EnumDescriptionAttribute("relDh prüfen")> RelDhPrüfen = 17
            <EnumDescriptionAttribute("relDi prüfen")> RelDiPrüfen = 18
            <EnumDescriptionAttribute("relDb prüfen")> RelDbPrüfen = 19
            <EnumDescriptionAttribute("Ein-/Auslaufsteuerung")> EinAuslaufsteuerung = 20
            <EnumDescriptionAttribute("Ressourcenlistenabgleich")> Ressourcenlistenabgleich = 21
            <EnumDescriptionAttribute("Gespeicherte Artikel")> GespeicherteArtikel = 22
            <EnumDescriptionAttribute("Textsystem")> Textsystem = 25
            <EnumDescriptionAttribute("Fehler")> Fehler = 30
            <EnumDescriptionAttribute("Buchung an Host")> BuchungAnHost = 35
            <EnumDescriptionAttribute("Kopplung des Hosts")> KopplungDesHosts = 40
            <EnumDescriptionAttribute("Kopplung des Leitstands")> KopplungDesLeitstands = 41
            <EnumDescriptionAttribute("Kopplung von EXVA")> KopplungVonEXVA = 42
            <EnumDescriptionAttribute("Stammdaten-Konsistenzprüfung")> StammdatenKonsistenzprüfung = 45
            <EnumDescriptionAttribute("Batchdisposition")> Batchdisposition = 48
            <EnumDescriptionAttribute("Erzeugte Auftragsnummern")> ErzeugteAuftragsnummern = 50
            <EnumDescriptionAttribute("Löschungen")> Löschungen = 51
            <EnumDescriptionAttribute("Archivierung")> Archivierung = 52
            <EnumDescriptionAttribute("Auftragsstrukturen")> Auftragsstrukturen = 53
            <EnumDescriptionAttribute("Serien/Chargen")> SerienChargen = 58
            <EnumDescriptionAttribute("Durchschnittspreis-Berechnung")> DurchschnittspreisBerechnung = 60
            <EnumDescriptionAttribute("Kalkulation")> Kalkulation = 61
            <EnumDescriptionAttribute("Bestandsfortschreibung")> Bestandsfortschreibung = 62
            <EnumDescriptionAttribute("Inventurzähllisten erzeugen")> InventurzähllistenErzeugen = 63
            <EnumDescriptionAttribute("Fertigungsauftragskalkulation: fehlende Kostenarten")> FertigungsauftragskalkulationFehlendeKostenarten = 64
            <EnumDescriptionAttribute("Kalkulierte Fertigungsaufträge")> KalkulierteFertigungsaufträge = 65
            <EnumDescriptionAttribute("Statistik")> Statistik = 66
            <EnumDescriptionAttribute("REPORTS")> REPORTS = 67
            <EnumDescriptionAttribute("Stapeldruck (AB, LS, RG)")> StapeldruckABLSRG = 70
            <EnumDescriptionAttribute("Wiedervorlage")> Wiedervorlage = 71
            <EnumDescriptionAttribute("Lieferstorno")> Lieferstorno = 72
            <EnumDescriptionAttribute("Intrastat")> Intrastat = 73
            <EnumDescriptionAttribute("Einkauf: Meldungen")> EinkaufMeldungen = 75
            <EnumDescriptionAttribute("Belege per E-Mail")> BelegePerEMail = 77
            <EnumDescriptionAttribute("Mindestbestandsüberwachung: Fehler")> MindestbestandsüberwachungFehler = 80
            <EnumDescriptionAttribute("Mindestbestandsüberwachung: erzeugte Bestellungen")> MindestbestandsüberwachungErzeugteBestellungen = 81
            <EnumDescriptionAttribute("Disposition: Fehler")> DispositionFehler = 85
            <EnumDescriptionAttribute("Disposition: neu")> DispositionNeu = 86
            <EnumDescriptionAttribute("Disposition: geändert")> DispositionGeändert = 87
            <EnumDescriptionAttribute("Disposition: gelöscht")> DispositionGelöscht = 88
            <EnumDescriptionAttribute("Fehler beim Personal")> FehlerBeimPersonal = 90
            <EnumDescriptionAttribute("Info zum Personal")> InfoZumPersonal = 91
            <EnumDescriptionAttribute("Nummernvergabe")> Nummernvergabe = 92
            <EnumDescriptionAttribute("WMS Migration")> WMSMigration = 94
            <EnumDescriptionAttribute("PLM und DOCUMENT")> PLMUndDOCUMENT = 95
            <EnumDescriptionAttribute("BDE offline")> BDEOffline = 96
            <EnumDescriptionAttribute("Sonstige")> Sonstige = 99
            <EnumDescriptionAttribute("Kopplung der EDI-Lieferabrufe")> KopplungDerEDILieferabrufe = 100
            <EnumDescriptionAttribute("Kopplung der EDI-Feinabrufe")> KopplungDerEDIFeinabrufe = 101
            ''' <summary>
            ''' Its description is the same as that of member 207. The _102 suffix exists only
            ''' because member names must be unique, so a lookup by description text cannot tell the
            ''' two apart.
            ''' </summary>
            <EnumDescriptionAttribute("Kopplung der Lieferscheine")> KopplungDerLieferscheine_102 = 102
            <EnumDescriptionAttribute("Kopplung der EDI-Rechnungen")> KopplungDerEDIRechnungen = 103
            <EnumDescriptionAttribute("Kopplung der EDI-Gutschriften")> KopplungDerEDIGutschriften = 104
            <EnumDescriptionAttribute("Kopplung der EDIFACT-Bestellungen")> KopplungDerEDIFACTBestellungen = 105
            <EnumDescriptionAttribute("Kopplung der EDIFACT-Rechnungen")> KopplungDerEDIFACTRechnungen = 106
            <EnumDescriptionAttribute("Kopplung der externen Dienstleister")> KopplungDerExternenDienstleister = 107
            <EnumDescriptionAttribute("Kopplung der Produktionsabrufe")> KopplungDerProduktionsabrufe = 108
            <EnumDescriptionAttribute("Kopplung der Zahlungsavise")> KopplungDerZahlungsavise = 109
            <EnumDescriptionAttribute("Hinweise zu EDI-Lieferabrufen")> HinweiseZuEDILieferabrufen = 110
            <EnumDescriptionAttribute("Hinweise zu EDI-Feinabrufen")> HinweiseZuEDIFeinabrufen = 111
            ''' <summary>
            ''' Its description repeats at member 208; only the numeric suffix keeps the names
            ''' distinct.
            ''' </summary>
            <EnumDescriptionAttribute("Hinweise zu Lieferscheinen")> HinweiseZuLieferscheinen_112 = 112
            <EnumDescriptionAttribute("Hinweise zu EDI-Rechnungen")> HinweiseZuEDIRechnungen = 113
            <EnumDescriptionAttribute("Hinweise zu EDI-Gutschriften")> HinweiseZuEDIGutschriften = 114
            <EnumDescriptionAttribute("Hinweise zu EDIFACT-Bestellungen")> HinweiseZuEDIFACTBestellungen = 115
            <EnumDescriptionAttribute("Hinweise zu EDIFACT-Rechnungen")> HinweiseZuEDIFACTRechnungen = 116
            <EnumDescriptionAttribute("Hinweise zu externen Dienstleistern")> HinweiseZuExternenDienstleistern = 117
            <EnumDescriptionAttribute("Hinweise zu Produktionsabrufen")> HinweiseZuProduktionsabrufen = 118
            <EnumDescriptionAttribute("Hinweise zu Zahlungsavisen")> HinweiseZuZahlungsavisen = 119
            <EnumDescriptionAttribute("Texte zu EDI-Lieferabrufen")> TexteZuEDILieferabrufen = 120
            <EnumDescriptionAttribute("Texte zu EDI-Feinabrufen")> TexteZuEDIFeinabrufen = 121
            <EnumDescriptionAttribute("Texte zu EDI-Gutschriften")> TexteZuEDIGutschriften = 122
            <EnumDescriptionAttribute("Texte zu EDIFACT-Bestellungen")> TexteZuEDIFACTBestellungen = 125
            <EnumDescriptionAttribute("VMI (Lieferantengesteuerter Bestand)")> VMILieferantengesteuerterBestand = 126
            <EnumDescriptionAttribute("Kopplung der Wareneingangsbestätigungen")> KopplungDerWareneingangsbestätigungen = 127
            <EnumDescriptionAttribute("Hinweise zu Wareneingangsbestätigungen")> HinweiseZuWareneingangsbestätigungen = 128
            <EnumDescriptionAttribute("Kopplung der Speditionsavise")> KopplungDerSpeditionsavise = 130
            <EnumDescriptionAttribute("Hinweise zu Speditionsavisen")> HinweiseZuSpeditionsavisen = 131
            <EnumDescriptionAttribute("Zeitgesteuerte Batchabläufe")> ZeitgesteuerteBatchabläufe = 145
            <EnumDescriptionAttribute("Nachrichten der Absatzplanung")> NachrichtenDerAbsatzplanung = 148
            <EnumDescriptionAttribute("Absatzplanung")> Absatzplanung = 150
            <EnumDescriptionAttribute("Fehler bei Ladungsträgern")> FehlerBeiLadungsträgern = 151
            <EnumDescriptionAttribute("Hinweise zu Ladungsträgern")> HinweiseZuLadungsträgern = 152
            <EnumDescriptionAttribute("Tourenplanung")> Tourenplanung = 160
            <EnumDescriptionAttribute("Finanzbuchführung")> Finanzbuchführung = 161
            <EnumDescriptionAttribute("EMS: Max. Füllstand des Abfalllagers erreicht")> EMSMaxFüllstandDesAbfalllagersErreicht = 170
            <EnumDescriptionAttribute("EMS: Neuanlage von Gefahrstoffen")> EMSNeuanlageVonGefahrstoffen = 171
            <EnumDescriptionAttribute("EMS: Löschen von Gefahrstoffdaten")> EMSLöschenVonGefahrstoffdaten = 172
            <EnumDescriptionAttribute("EMS: Dokumentenprüfung im Wareneingang und -ausgang")> EMSDokumentenprüfungImWareneingangUndAusgang = 173
            <EnumDescriptionAttribute("Werkzeugverwaltung")> Werkzeugverwaltung = 180
            <EnumDescriptionAttribute("e-BUSINESS")> EBUSINESS = 190
            <EnumDescriptionAttribute("Duales System Deutschland (DSD)")> DualesSystemDeutschlandDSD = 200
            <EnumDescriptionAttribute("Kopplung der Kundenaufträge")> KopplungDerKundenaufträge = 201
            <EnumDescriptionAttribute("Hinweise zu Kundenaufträge")> HinweiseZuKundenaufträge = 202
            <EnumDescriptionAttribute("Kopplung der Rechnungen")> KopplungDerRechnungen = 203
            <EnumDescriptionAttribute("Hinweise zu Rechnungen")> HinweiseZuRechnungen = 204
            <EnumDescriptionAttribute("Kopplung der Auftragsbestätigungen")> KopplungDerAuftragsbestätigungen = 205
            <EnumDescriptionAttribute("Hinweise zu Auftragsbestätigungen")> HinweiseZuAuftragsbestätigungen = 206
            ''' <summary>
            ''' Same description as member 102; the _207 suffix separates the names, while the
            ''' displayed text is identical.
            ''' </summary>
            <EnumDescriptionAttribute("Kopplung der Lieferscheine")> KopplungDerLieferscheine_207 = 207
            <EnumDescriptionAttribute("Hinweise zu Lieferscheinen")> HinweiseZuLieferscheinen_208 = 208
            <EnumDescriptionAttribute("EP: Meldungen der Abrufgenerierung")> EPMeldungenDerAbrufgenerierung = 209
            <EnumDescriptionAttribute("Temporäre Sperren (AppTimer)")> TemporäreSperrenAppTimer = 210
            <EnumDescriptionAttribute("Batchlauf BDE-Buchung ins Buchungsjournal")> BatchlaufBDEBuchungInsBuchungsjournal = 220
            <EnumDescriptionAttribute("PROJECT")> PROJECT = 230
            <EnumDescriptionAttribute("Versandpapiere")> Versandpapiere = 240
            <EnumDescriptionAttribute("Leitstand")> Leitstand = 254
            ''' <summary>
            ''' 255 is the highest value in the list.
            ''' </summary>
            <EnumDescriptionAttribute("SERVICE")> SERVICE = 255
        End Enum

    End Class

End Namespace
