' Builds Outlook sales mails for ERP offers and orders. A mail subject is parsed into a document
' number and the document is loaded. Its distinct article positions are looked up in the online
' catalog, their PDF drawings are fetched, and an HTML position table is spliced into a signature
' that becomes the mail body. NewOutlookMailHandler runs AnalyseString, GetLaenderkey,
' GetDynamicSignature, PrepareData, CreateHTMLCode and GenerateSubject in that order, because each
' reads fields the earlier ones wrote. Clear resets the per-mail fields but keeps the loaded
' documents. CreateOutlookEmail instead opens a new mail from an already built body.
Imports OBREREN.Global.ToolBox.EMail.MAPIWrapper
Imports OBREREN.Global.ToolBox.Dorveren
Imports System.ComponentModel
Imports NLog
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.InfragisticsTemplates.logic
Imports OBREREN.Global.Enums
Imports OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition
Imports Microsoft.Office.Interop

Namespace Vertrieb
''' <summary>
''' Keeps the state of the mail being processed in instance fields, so work on two mails through one
''' instance would overwrite each other's values.
''' </summary>
Public Class VertriebAutomation
    Implements INotifyPropertyChanged, IDisposable

#Region "MEMBER VARIABLEN"

    ''' <summary>
    ''' These settings are copied once, when the instance is created, so later changes to
    ''' AppSettings are not seen here. The temp directory is joined to file names by plain string
    ''' concatenation, so it needs its trailing separator for the PDF and Excel files to land inside
    ''' it.
    ''' </summary>
    Private _strProgTempDirectory As String = modObjects.AppSettings.ProgTempDirectory
    ''' <summary>
    ''' When True, positions found in the online catalog also get their PDF fetched and attached.
    ''' When False, only positions missing from the catalog get a PDF attempt (see PrepareData).
    ''' </summary>
    Private _bDownloadAllPDFs As Boolean = modObjects.AppSettings.NativSettingsObject.DownloadAllPDFs
    ''' <summary>
    ''' Decides whether NewOutlookMailHandler tries GetDynamicSignature at all. When False, the
    ''' passed signature is used as a fixed one.
    ''' </summary>
    Private _bDynamicSignatures As Boolean = modObjects.AppSettings.NativSettingsObject.DynamicSignatures
    ''' <summary>
    ''' Field initializers run in declaration order, so this value is already set when _Angebot and
    ''' _Auftrag below are constructed with it. Declaring it after them would hand them Nothing.
    ''' </summary>
    Private _strODBCConnectionString As String = modObjects.AppSettings.NativSettingsObject.ODBCSettings.ConnectionString
    ''' <summary>
    ''' Credentials passed to _WebAPI.login at the start of each PrepareData run.
    ''' </summary>
    Public _strProfileUsername As String = modObjects.AppSettings.NativSettingsObject.ProfileUsername
    Public _strProfilePassword As String = modObjects.AppSettings.NativSettingsObject.ProfilePassword
    ''' <summary>
    ''' Base URL handed to the catalog search wrapper for each position lookup.
    ''' </summary>
    Private _strWebInterfaceURL As String = modObjects.AppSettings.NativSettingsObject.WebInterfaceKatalog

    ''' <summary>
    ''' Raised only through NotifyPropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _Components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Created anew by each CreateHTMLCode call. It is read for the table headings and the texts in
    ''' the third column.
    ''' </summary>
    Private _Translation As clsGUITranslationBase

    ''' <summary>
    ''' Created once per instance with the profile language, host and website from settings.
    ''' PrepareData logs in before its position loop and logs out afterwards, and also in its Catch.
    ''' GetPDFs downloads through this object inside that window, so it relies on the active login.
    ''' </summary>
    Public _WebAPI As New OBREREN.Cad.Profile.Logic.Web.ServiceApi.api(modObjects.AppSettings.NativSettingsObject.ProfileLanguageCode, modObjects.AppSettings.NativSettingsObject.ProfileHostname, modObjects.AppSettings.NativSettingsObject.ProfileWebsite)
    ''' <summary>
    ''' The mail currently being filled. NewOutlookMailHandler sets it before PrepareData and
    ''' InsertExcel run, because GetPDFs and InsertExcel add their files straight to its
    ''' Attachments.
    ''' </summary>
    Private _MailItem As Outlook.MailItem
    ''' <summary>
    ''' Points at VISLOG.txt in the user's Documents folder. The constructor creates that file if it
    ''' is missing.
    ''' </summary>
    Private _LoggerFileInfoObject As System.IO.FileInfo

#End Region

#Region "ERP"
    ''' <summary>
    ''' The offer document. AnalyseString loads it, and PrepareData, GetLaenderkey, GenerateSubject,
    ''' CreateHTMLCode and InsertExcel read it afterwards. Clear does not unload it.
    ''' </summary>
    Private WithEvents _Angebot As New Angebot.Angebot(_strODBCConnectionString)
    ''' <summary>
    ''' The order document. AnalyseString loads it by a "KA" number or by any other document number,
    ''' and PrepareData loads it again by Belegnummer.
    ''' </summary>
    Private WithEvents _Auftrag As New Auftrag.Auftrag(_strODBCConnectionString)
    Private WithEvents _Tool As New clsTool("OBREREN", "de")
#End Region

#Region "LOGGING"

    ''' <summary>
    ''' Named NLog logger; where its output goes depends on the NLog configuration.
    ''' </summary>
    Private _logger As Logger = LogManager.GetLogger("FileDebug")

#End Region

    ''' <summary>
    ''' Recipient text built by PrepareData from the document's contact: either the bare e-mail
    ''' address or "Surname, Name (address)". CreateOutlookEmail uses it as the recipient.
    ''' </summary>
    Private _strRecipientEMail As String
    Public ReadOnly Property RecipientEMail As String
        Get
            Return _strRecipientEMail

        End Get
    End Property
    ''' <summary>
    ''' The private write-only setters let only this class change these values while callers just
    ''' read them. None of the setters raises PropertyChanged.
    ''' </summary>
    Private WriteOnly Property i_RecipientEMail As String
        Set(value As String)
            _strRecipientEMail = value
        End Set
    End Property

    ''' <summary>
    ''' Customer and person number as two lines, "Kundennummer: …" and "Personennummer: …", built by
    ''' PrepareData.
    ''' </summary>
    Private _strCustomerData As String
    Public ReadOnly Property CustomerData As String
        Get
            Return _strCustomerData
        End Get
    End Property
    Private WriteOnly Property i_CustomerData As String
        Set(value As String)
            _strCustomerData = value
        End Set
    End Property

    ''' <summary>
    ''' Address block built by PrepareData: the name parts, then street, postal-code field with
    ''' town, and country, each on its own line.
    ''' </summary>
    Private _strCustomerAddress As String
    Public ReadOnly Property CustomerAddress As String
        Get
            Return _strCustomerAddress
        End Get
    End Property
    Private WriteOnly Property i_CustomerAddress As String
        Set(value As String)
            _strCustomerAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Document number of the current mail. It is set from the PrepareData argument and by
    ''' AnalyseString from the loaded document. PrepareData uses it to load the order again.
    ''' </summary>
    Private _strBelegnummer As String
    Public ReadOnly Property Belegnummer As String
        Get
            Return _strBelegnummer
        End Get
    End Property
    Private WriteOnly Property i_Belegnummer As String
        Set(value As String)
            _strBelegnummer = value
        End Set
    End Property


    ''' <summary>
    ''' Language code for the translations and for the German/English switches. "de" selects German
    ''' texts. GetLaenderkey falls back to "en" when no code maps, and Clear empties it.
    ''' </summary>
    Public Property LaenderKey As String

    ''' <summary>
    ''' Makes sure the log file exists before the first entry. Create returns an open stream, and
    ''' closing it at once releases the file instead of holding it open.
    ''' </summary>
    Public Sub New()

        Dim logFilename As String = "VISLOG.txt"
        _LoggerFileInfoObject = New System.IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & logFilename)
        If Not _LoggerFileInfoObject.Exists Then
            _LoggerFileInfoObject.Create().Close()
        End If

        ' First log entry of the instance's life; Dispose writes the matching end entry.
        LogToFile("Anwendung gestartet")
    End Sub


    ''' <summary>
    ''' Kind of document recognised in the current subject. AnalyseString sets it only when a load
    ''' succeeds, and Clear sets it back to Nothingfound. CreateOutlookEmail, GenerateSubject and
    ''' CreateHTMLCode branch on it.
    ''' </summary>
    Private _DataType As clsDefinition.DataFound
    Public ReadOnly Property DataType As clsDefinition.DataFound
        Get
            Return _DataType
        End Get
    End Property
    Private WriteOnly Property i_DataType As clsDefinition.DataFound
        Set(value As clsDefinition.DataFound)
            _DataType = value
        End Set
    End Property


    ''' <summary>
    ''' Raises PropertyChanged with the given property name.
    ''' </summary>
    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Turns the loaded offer or order into one VertriebsRowBuffer per distinct article number,
    ''' skipping text positions, with the catalog URL and PDF state filled in. As a side effect it
    ''' sets the recipient, customer data and address. Returns Nothing for an empty info. Returns an
    ''' empty collection for KTXTFound, for MNRFound, or for an order that fails to load.
    ''' </summary>
    Public Function PrepareData(info As String, type As clsDefinition.DataFound) As System.Collections.Generic.SynchronizedCollection(Of VertriebsRowBuffer)
        ' Early exit before Belegnummer or any other state is changed; a caller passing the result
        ' on must be prepared for Nothing.
        If info = "" Or IsNothing(type) Then
            Return Nothing
        End If

        'Property für die Auftragnummer setzen. Diese insofern geldt damit überall sichtbar.
        i_Belegnummer = info

        ' All work below runs under one handler. On any exception it logs out of the web API and
        ' wraps the error together with info and the numeric type.
        Try

            '' Method is used as a paralllctask, Return value must be SynchronizedCollection(Of ) due to ist beeing thread - save. Normale Liste geht nicht.
            Dim returnValue As New System.Collections.Generic.SynchronizedCollection(Of VertriebsRowBuffer)

            ' The two handled cases differ in loading. AGFound does not load the offer; it relies
            ' on AnalyseString having loaded _Angebot already. KAFound loads the order again from
            ' Belegnummer.
            Select Case type

                ' Offer path: the positions come from the already loaded _Angebot.
                Case clsDefinition.DataFound.AGFound

                    'AG gefunden
                    Dim uniqueMNRrows As New SynchronizedCollection(Of Angebot.dsAngebot.AngebotRow)
                    ' Duplicate filter. Positions are walked sorted by MNR, and a row is kept only
                    ' when its MNR differs from the previous one. Example: rows (LFDNR 1, MNR B),
                    ' (2, A), (3, A) sort to (2, A), (3, A), (1, B), so rows 2 and 1 are kept.
                    ' OrderBy is stable, so the kept row is the earliest position of each MNR.
                    ' Because lastMNR starts empty, rows with an empty MNR are never kept.
                    Dim lastMNR As String = ""

                    LogToFile(_Angebot.Angebotsnummer)

                    'Eindeutige MNR Einträge suchen.
                    For Each rowx As Angebot.dsAngebot.AngebotRow In _Angebot.Positionen.OrderBy(Function(x) x.MNR)
                        If Not lastMNR = rowx.MNR Then
                            uniqueMNRrows.Add(rowx)
                        End If
                        lastMNR = rowx.MNR
                    Next

                    ' MaxDegreeOfParallelism 1 makes Parallel.ForEach run the body for one
                    ' position at a time, so catalog searches and PDF downloads do not overlap.
                    ' The body can still run on a pool thread, which is why the collections are
                    ' synchronized ones.
                    Dim loop_options = New ParallelOptions()
                    loop_options.MaxDegreeOfParallelism = 1

                    ' Login happens once before the loop, not once per position, because GetPDFs
                    ' downloads through the same _WebAPI session. The matching logout follows the
                    ' loop and is repeated in the Catch.
                    LogToFile("Profile WebAPI Login")
                    '' Login beim Profile WebAPI
                    _WebAPI.login(_strProfileUsername, _strProfilePassword)

                    ''Parallelisierter Task
                    Dim resultTask = Parallel.ForEach(uniqueMNRrows, loop_options,
                        Sub(position As Angebot.dsAngebot.AngebotRow)
                            ' A position whose short text contains BEMERKUNGEN, BESCHRIFTEN,
                            ' BESCHRIFTUNG or DIREKTLIEFERSCHEIN counts as a text position and
                            ' produces no row. The match is a case-sensitive substring test, so
                            ' any short text that contains one of these uppercase words is
                            ' skipped.
                            If position.KTXT.Contains("BEMERKUNGEN") Or position.KTXT.Contains("BESCHRIFTEN") Or position.KTXT.Contains("BESCHRIFTUNG") Or position.KTXT.Contains("DIREKTLIEFERSCHEIN") Then
                                'Text- und Hinweispositionen überspringen.
                            Else
                                ' A new catalog wrapper is built for each position, pointed at the
                                ' web interface URL from settings.
                                Dim oApiWrapper As New ewsweb.shared.API.Wrapper.clsObrerenApiWrapper(_strWebInterfaceURL)
                                Debug.Print(_Angebot.AnschriftAngebot.SprachKennzeichnung)
                                ' The search language comes from the offer contact's language
                                ' code, mapped to its German description, not from LaenderKey.
                                Dim strLanguageDescription As String = clsCatalogLanguages.GetGermanDescriptionForDorverenLanguage(_Angebot.AnschriftAngebot.SprachKennzeichnung)
                                Debug.Print("DESCRIPTION:" & strLanguageDescription)
                                LogToFile("Online Katalog MNR " & position.MNR & " abrufen")
                                ' The catalog is searched by MNR plus language, with the other
                                ' criteria left empty. The result carries Found, Url and the HTTP
                                ' response text that is logged.
                                Dim oSearchResult As ewsweb.shared.API.clsToolSearchReturnTypeWS = oApiWrapper.SearchToolMnr(position.MNR, "", "", strLanguageDescription, "")
                                Dim rowBuffer As New VertriebsRowBuffer
                                LogToFile("URL: " & _strWebInterfaceURL & " " & oSearchResult.HttpResponse)
                                ' LFDNR becomes the position number shown in the mail. CInt throws
                                ' on a non-numeric value, and that error ends in the wrapped
                                ' exception below.
                                rowBuffer.Pos = CInt(position.LFDNR)
                                rowBuffer.MNR = position.MNR
                                rowBuffer.KTXT = position.KTXT
                                ' Three outcomes: found with DownloadAllPDFs on gives the URL plus
                                ' a PDF attempt; found with it off gives the URL only; not found
                                ' gives no URL but a PDF attempt, so the mail can still carry a
                                ' drawing when the catalog has none.
                                If oSearchResult.Found AndAlso _bDownloadAllPDFs Then
                                    rowBuffer.InKatalog = True
                                    rowBuffer.KatalogURL = oSearchResult.Url
                                    GetPDFs(rowBuffer)
                                ElseIf oSearchResult.Found Then
                                    rowBuffer.InKatalog = True
                                    rowBuffer.KatalogURL = oSearchResult.Url
                                Else
                                    rowBuffer.InKatalog = False
                                    GetPDFs(rowBuffer)
                                End If
                                ' The row is added only after GetPDFs has filled InPLM and
                                ' PLMFile, so the collection holds the final PDF state.
                                returnValue.Add(rowBuffer)
                            End If
                        End Sub)

                    LogToFile("Profile WebAPI Logout")
                    '' logout beim Profile WebAPI
                    _WebAPI.logout()

                    With _Angebot
                        ' Both surname and name must be empty for the bare address to be used.
                        ' With only one of them present the brackets are still built: surname S,
                        ' an empty name and address A give "S,  (A)".
                        If .AnschriftAngebot.Nachname = "" And .AnschriftAngebot.Name = "" Then
                            '' Einzige Email verfügbar
                            i_RecipientEMail = .AnschriftAngebot.KomDetails.EmailAdresse
                        Else
                            '' Bessere Wahl für eine Email, da Ansprechpartner im Kundenstamm eingetragen ist.
                            i_RecipientEMail = .AnschriftAngebot.Nachname & ", " & .AnschriftAngebot.Name & " (" & .AnschriftAngebot.KomDetails.EmailAdresse & ")"
                        End If

                        ' The customer data lines come from the offer header and the contact's
                        ' address record.
                        i_CustomerData = "Kundennummer: " & .Kundennummer & vbNewLine & "Personennummer: " & .AnschriftAngebot.Anschrift.PersonNr

                        ' Name1 to Name3 are joined with single spaces, so empty parts leave extra
                        ' spaces. Street, postal-code field plus comma plus town, and country then
                        ' follow on separate lines.
                        i_CustomerAddress = .AnschriftAngebot.Anschrift.Name1 & " " & .AnschriftAngebot.Anschrift.Name2 & " " & .AnschriftAngebot.Anschrift.Name3 & vbNewLine &
                                            .AnschriftAngebot.Anschrift.Strasse & vbNewLine &
                                            .AnschriftAngebot.Anschrift.PLZOrt & ", " & .AnschriftAngebot.Anschrift.Ort & vbNewLine &
                                            .AnschriftAngebot.Anschrift.Land

                    End With


                ' The order path mirrors the offer path but loads _Auftrag again from Belegnummer.
                ' If Load returns False, nothing is added and the empty collection is returned.
                Case clsDefinition.DataFound.KAFound

                    'Versuchen die Positionen zu laden. 

                    If _Auftrag.Load(Belegnummer) Then
                        LogToFile(_Auftrag.Auftragsnummer)

                        ''Erstellen einer Tabelle mit DXF Dateien.

                        Dim uniqueMNRrows As New SynchronizedCollection(Of Auftrag.dsAuftrag.AuftragRow)
                        Dim lastMNR As String = ""
                        'Eindeutige MNR Einträge suchen.
                        For Each rowx As Auftrag.dsAuftrag.AuftragRow In _Auftrag.Positionen.OrderBy(Function(x) x.MNR)
                            ' Same run filter as for offers: only the first row of each run of
                            ' equal MNRs, in sorted order, is kept.
                            If Not lastMNR = rowx.MNR Then
                                uniqueMNRrows.Add(rowx)
                            End If
                            lastMNR = rowx.MNR
                        Next

                        ' Same one-at-a-time setting as for offers, for the same reasons.
                        Dim loop_options = New ParallelOptions()
                        loop_options.MaxDegreeOfParallelism = 1

                        ' Opens the session for the catalog and PDF work on this order; it is
                        ' closed after the loop.
                        LogToFile("Profile WebAPI Login")
                        '' Login beim Profile WebAPI
                        _WebAPI.login(_strProfileUsername, _strProfilePassword)

                        ''Parallelisierter Task
                        Dim resultTask = Parallel.ForEach(uniqueMNRrows, loop_options,
                            Sub(position As Auftrag.dsAuftrag.AuftragRow)
                                ' Same text-position filter as for offers.
                                If position.KTXT.Contains("BEMERKUNGEN") Or position.KTXT.Contains("BESCHRIFTEN") Or position.KTXT.Contains("BESCHRIFTUNG") Or position.KTXT.Contains("DIREKTLIEFERSCHEIN") Then
                                    'Text- und Hinweispositionen überspringen.
                                Else
                                    Dim oApiWrapper As New ewsweb.shared.API.Wrapper.clsObrerenApiWrapper(_strWebInterfaceURL)
                                    Debug.Print(_Auftrag.AnschriftAuftrag.SprachKennzeichnung)
                                    ' Catalog language comes from the order contact's language
                                    ' code.
                                    Dim strLanguageDescription As String = clsCatalogLanguages.GetGermanDescriptionForDorverenLanguage(_Auftrag.AnschriftAuftrag.SprachKennzeichnung)
                                    Debug.Print("DESCRIPTION: " & strLanguageDescription)
                                    LogToFile("Online Katalog MNR " & position.MNR & " abrufen")
                                    ' Same search by MNR and language as for offers.
                                    Dim oSearchResult As ewsweb.shared.API.clsToolSearchReturnTypeWS = oApiWrapper.SearchToolMnr(position.MNR, "", "", strLanguageDescription, "")
                                    LogToFile("URL: " & _strWebInterfaceURL & " " & oSearchResult.HttpResponse)
                                    Dim rowBuffer As New VertriebsRowBuffer
                                    ' Timestamped trace of the HTTP response; Debug.Print output
                                    ' only appears in debug builds.
                                    Debug.Print(CStr(Now.Hour) & ":" & CStr(Now.Minute) & ":" & CStr(Now.Second) & ": " & oSearchResult.HttpResponse)
                                    rowBuffer.Pos = CInt(position.LFDNR)
                                    rowBuffer.MNR = position.MNR
                                    rowBuffer.KTXT = position.KTXT
                                    ' Same three-way decision as for offers, driven by the search
                                    ' result and DownloadAllPDFs.
                                    If oSearchResult.Found AndAlso _bDownloadAllPDFs Then
                                        rowBuffer.InKatalog = True
                                        rowBuffer.KatalogURL = oSearchResult.Url
                                        GetPDFs(rowBuffer)
                                    ElseIf oSearchResult.Found Then
                                        rowBuffer.InKatalog = True
                                        rowBuffer.KatalogURL = oSearchResult.Url
                                    Else
                                        rowBuffer.InKatalog = False
                                        GetPDFs(rowBuffer)
                                    End If
                                    ' SynchronizedCollection.Add locks internally, so adding from
                                    ' the loop body cannot corrupt the list.
                                    returnValue.Add(rowBuffer)
                                End If
                            End Sub)

                        LogToFile("Profile WebAPI Logout")
                        '' logout beim Profile WebAPI
                        _WebAPI.logout()


                        ' Recipient, customer data and address are derived from the order's
                        ' contact in the same way as for offers.
                        With _Auftrag
                            If .AnschriftAuftrag.Nachname = "" And .AnschriftAuftrag.Name = "" Then
                                '' Einzige Email verfügbar
                                i_RecipientEMail = .AnschriftAuftrag.KomDetails.EmailAdresse
                            Else
                                '' Bessere Wahl für eine Email, da Ansprechpartner im Kundenstamm eingetragen ist.
                                i_RecipientEMail = .AnschriftAuftrag.Nachname & ", " & .AnschriftAuftrag.Name & " (" & .AnschriftAuftrag.KomDetails.EmailAdresse & ")"
                            End If

                            i_CustomerData = "Kundennummer: " & .Kundennummer & vbNewLine & "Personennummer: " & .AnschriftAuftrag.Anschrift.PersonNr

                            i_CustomerAddress = .AnschriftAuftrag.Anschrift.Name1 & " " & .AnschriftAuftrag.Anschrift.Name2 & " " & .AnschriftAuftrag.Anschrift.Name3 & vbNewLine &
                                                .AnschriftAuftrag.Anschrift.Strasse & vbNewLine &
                                                .AnschriftAuftrag.Anschrift.PLZOrt & ", " & .AnschriftAuftrag.Anschrift.Ort & vbNewLine &
                                                .AnschriftAuftrag.Anschrift.Land

                        End With

                    End If

                ' KTXTFound and MNRFound have no handling here; they fall through to return the
                ' empty collection.
                Case clsDefinition.DataFound.KTXTFound

                Case clsDefinition.DataFound.MNRFound


            End Select

            ' Insertion order is not relied on; CreateHTMLCode sorts the rows by Pos itself.
            Return returnValue


        Catch ex As Exception
            ' Logs out so that a failure inside the loop does not leave the session from the login
            ' above open.
            _WebAPI.logout()
            LogToFile("EXCEPTION")
            ' Wraps the error with the class name, the method name, the document number and the
            ' numeric DataFound value.
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Vorbereiten der Daten des Angebots. ÜP: " & info & " , " & CShort(type))
        End Try

    End Function

    ''' <summary>
    ''' Classifies a string, normally the mail subject, by its prefix and loads the matching
    ''' document. "AG" loads an offer, "KA" loads an order by order number, and anything else is
    ''' tried as an order's document number through LoadBelegNr. DataType and Belegnummer change
    ''' only when a load succeeds. A failed lookup therefore leaves the previous values, which are
    ''' Nothingfound and empty after Clear.
    ''' </summary>
    Public Sub AnalyseString(ByVal DataString As String)

        '' 1. Möglichkeit => WWWAZ Auftrag Nr.
        '' 2. möglichkeit => KA Auftrag Nr.
        '' 2. möglichkeit => AG Angebot Nr.

        Try
            ' StartsWith here is case-sensitive, so "ag…" is not treated as an offer. A Nothing
            ' argument throws, and that error is wrapped below.
            If DataString.StartsWith("AG") Then
                'AG gefunden

                If _Angebot.Load(DataString) Then
                    ' Belegnummer is taken from the loaded offer rather than from DataString, so
                    ' it holds the number as the document reports it.
                    i_DataType = clsDefinition.DataFound.AGFound
                    i_Belegnummer = _Angebot.Angebotsnummer
                End If

            ElseIf DataString.StartsWith("KA") Then
                'KA gefunden KATALOG
                If _Auftrag.Load(DataString) Then
                    ' Order found by its number; DataType and Belegnummer follow from the loaded
                    ' order.
                    i_DataType = clsDefinition.DataFound.KAFound
                    i_Belegnummer = _Auftrag.Auftragsnummer
                End If
            Else
                'kein Auftrag oder Angebot , KA oder AG
                If _Auftrag.LoadBelegNr(DataString) Then
                    ' Even when the order is found through LoadBelegNr, the result counts as
                    ' KAFound, so all later steps take the order path.
                    i_DataType = clsDefinition.DataFound.KAFound
                    i_Belegnummer = _Auftrag.Auftragsnummer
                End If
            End If

        Catch ex As Exception
            ' Wraps the error with the analysed string in the message.
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Laden der Dorveren Klasse ÜP: " & DataString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the HTML position table and splices it into the signature at the &lt;a
    ''' name="body"&gt;&lt;/a&gt; marker, optionally replacing &lt;a name="name"&gt;&lt;/a&gt; with
    ''' the contact's surname. Returns the new signature together with the PDF paths referenced by
    ''' the rows. DynamicSignature False puts three empty paragraphs in front of the table. Excel
    ''' True appends a bilingual note about the attached spreadsheet.
    ''' </summary>
    Public Function CreateHTMLCode(signature As String, rows As System.Collections.Generic.SynchronizedCollection(Of VertriebsRowBuffer), DynamicSignature As Boolean, Optional Excel As Boolean = False) As SignatureAndAttachments
        Try
            ' The translation table is loaded anew on each call. Headings and link texts are
            ' looked up by key with LaenderKey, so GetLaenderkey must have run first.
            _Translation = New clsGUITranslationBase("tblCatalogGUITranslation")
            Dim mySignatureAndAttachments As New SignatureAndAttachments
            ' A fresh attachment collection per call, filled only with non-empty PLMFile paths
            ' from the rows.
            Dim myReturnSignature As New SignatureAndAttachments
            myReturnSignature.Attachments = New System.Collections.ObjectModel.Collection(Of String)

            myReturnSignature.Signature = signature
            ' Outlook's per-user signature folder under roaming AppData. It is used to turn
            ' relative image sources in the signature into absolute paths.
            Dim strTargetSignatureDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Microsoft\Signatures\"

            ' Despite its name, this flag drives alternating row shading. A row is shaded when the
            ' flag is False and then sets it True; a row is plain when it is True and then resets
            ' it. Three rows therefore come out shaded, plain, shaded, whatever their catalog
            ' state.
            Dim wasInKatalog As Boolean = False
            Dim strNewHTML As New Text.StringBuilder
            ' Counts rows as they are written so the last one can be recognised.
            Dim indexCount As Integer = 0

            ' Three empty 11 pt paragraphs give space above the table when the signature is a
            ' fixed one.
            If DynamicSignature = False Then
                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-fareast-font-family:""Times New Roman""")
                strNewHTML.Append("'><o:p>&nbsp;</o:p></span></p>")
                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-fareast-font-family:""Times New Roman""")
                strNewHTML.Append("'><o:p>&nbsp;</o:p></span></p>")
                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-fareast-font-family:""Times New Roman""")
                strNewHTML.Append("'><o:p>&nbsp;</o:p></span></p>")
            End If


            strNewHTML.Append("</br>")
            strNewHTML.Append("<div class=WordSection1>")
            ' The table markup combines Word's MsoTableLightShadingAccent1 class and mso- style
            ' properties with plain CSS borders and padding.
            strNewHTML.Append("<table class=MsoTableLightShadingAccent1 border=1 cellspacing=0 cellpadding=0 style='border-collapse:collapse;border:none;mso-border-top-alt:solid #4F81BD 1.0pt; ")
            strNewHTML.Append("mso-border-top-themecolor:accent1;mso-border-bottom-alt:solid #4F81BD 1.0pt; mso-border-bottom-themecolor:accent1;mso-yfti-tbllook:1184;")
            strNewHTML.Append("mso-padding-alt: 0cm 5.4pt 0cm 5.4pt'>")
            ' Header row: position number, translated article-number heading and translated
            ' drawing heading, in bold, with a border under each cell.
            strNewHTML.Append("<tr style='mso-yfti-irow:-1;mso-yfti-firstrow:yes'>")
            strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border-top:none;border-left: ")
            strNewHTML.Append(" none;border-bottom:solid windowtext 1.0pt;border-right:solid windowtext 1.0pt;")
            strNewHTML.Append("  mso-border-bottom-alt:solid windowtext .5pt;mso-border-right-alt:solid windowtext .5pt; ")
            strNewHTML.Append(" padding:0cm 5.4pt 0cm 5.4pt'>")
            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
            strNewHTML.Append("normal;mso-yfti-cnfc:5'><b>")
            ' This heading is a literal and is not translated.
            strNewHTML.Append("Pos")
            strNewHTML.Append("<o:p></o:p></b></p></td>")
            strNewHTML.Append("<td width=283 valign=top style='width:212.6pt;border-top:none;border-left: ")
            strNewHTML.Append(" none;border-bottom:solid windowtext 1.0pt;border-right:solid windowtext 1.0pt;")
            strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
            strNewHTML.Append(" mso-border-bottom-alt:solid windowtext .5pt;mso-border-right-alt:solid windowtext .5pt; ")
            strNewHTML.Append(" padding:0cm 5.4pt 0cm 5.4pt'>")
            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
            strNewHTML.Append("normal;mso-yfti-cnfc:1'><b>")
            ' Translated by the key GenericArticelnumber for the current LaenderKey.
            strNewHTML.Append(_Translation.GetByName("GenericArticelnumber", LaenderKey))
            strNewHTML.Append("<o:p></o:p></b></p></td>")
            strNewHTML.Append("<td width=283 valign=top style='width:212.6pt;border:none;border-bottom: ")
            strNewHTML.Append(" solid windowtext 1.0pt;mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt: ")
            strNewHTML.Append(" solid windowtext .5pt;mso-border-bottom-alt:solid windowtext .5pt;padding: ")
            strNewHTML.Append(" 0cm 5.4pt 0cm 5.4pt'>")
            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
            strNewHTML.Append("normal;mso-yfti-cnfc:1'><b>")
            ' Translated by the key GenericDrawingTableHeader; the header row closes here.
            strNewHTML.Append(_Translation.GetByName("GenericDrawingTableHeader", LaenderKey))
            strNewHTML.Append("<o:p></o:p></b></p></td></tr>")

            ''Generierung der Body gegen die nicht zu verwendende URL:
            For Each item As VertriebsRowBuffer In rows.OrderBy(Function(x) x.Pos) 'Angebots Positionen sortiert durchlaufen.

                ' Rows are walked sorted by Pos, the document's running number, so the mail lists
                ' positions in document order whatever order PrepareData produced.
                indexCount = indexCount + 1

                ' The last row in Pos order gets Word's last-row markers (mso-yfti-lastrow, cnfc
                ' 68 and 64) instead of the body markers (irow 1, cnfc 4). Otherwise it has the
                ' same six variants as the body rows. With a single row, that row is also the
                ' last.
                If indexCount = rows.Count Then

                    'LastRow gefunden.
                    If item.InKatalog = True Then
                        ''Katalog

                        If wasInKatalog = False Then

                            ''DARK - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                            strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                            ' Shaded last row for a catalog position. The cells get the #D3DFEE
                            ' background, and the third cell links to KatalogURL with the
                            ' translated GenericEmailLinkOnline text.
                            strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                            strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                            strNewHTML.Append(item.Pos)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                            strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                            strNewHTML.Append(item.KTXT)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                            strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor:accent1; ")
                            strNewHTML.Append(" mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                            ' The catalog URL is placed in the href exactly as the search returned
                            ' it.
                            strNewHTML.Append("<a href=""" & item.KatalogURL & """>")
                            strNewHTML.Append(_Translation.GetByName("GenericEmailLinkOnline", LaenderKey) & "</a>")
                            strNewHTML.Append("</o: p></p>  </td> </tr>")

                            ' A fetched PDF is listed as an attachment even for a catalog
                            ' position, which happens when DownloadAllPDFs is on.
                            If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                            ' Flips the flag so the next row is drawn plain.
                            wasInKatalog = True

                        Else

                            ''Normal - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                            strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                            ' Plain last row for a catalog position: the same cells without
                            ' background shading.
                            strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                            strNewHTML.Append(item.Pos)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                            strNewHTML.Append(item.KTXT)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                            strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                            strNewHTML.Append("<a href=""" & item.KatalogURL & """>")
                            strNewHTML.Append(_Translation.GetByName("GenericEmailLinkOnline", LaenderKey) & "</a>")
                            strNewHTML.Append("</o: p></p>  </td> </tr>")

                            If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                            ' Resets the flag to its shading state.
                            wasInKatalog = False
                        End If

                    Else
                        ''Nicht Katalog

                        If item.InPLM = True Then
                            ''PLM

                            If wasInKatalog = False Then

                                ''DARK - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                                strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                                ' Shaded last row for a position whose PDF exists. The third cell
                                ' shows the translated GenericDrawingAttachment text instead of a
                                ' link.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor:accent1; ")
                                strNewHTML.Append(" mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericDrawingAttachment", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                ' Adds the PDF path that GetPDFs stored to the attachment list.
                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = True

                            Else

                                ''Normal - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                                strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                                ' Plain variant of the PDF row.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericDrawingAttachment", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = False
                            End If

                        Else

                            ''Nicht Vorhandene Zeichung
                            If wasInKatalog = False Then

                                ''DARK - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                                strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                                ' Shaded last row for a position with neither a catalog entry nor
                                ' a PDF. The third cell shows the translated
                                ' GenericNoTechnicalData text.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor:accent1; ")
                                strNewHTML.Append(" mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericNoTechnicalData", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = True

                            Else

                                ''Normal - tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'
                                strNewHTML.Append("<tr style='mso-yfti-irow:2;mso-yfti-lastrow:yes'>")
                                ' Plain variant of the no-data row.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:68'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:64'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericNoTechnicalData", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = False
                            End If


                        End If
                    End If


                Else


                    ' Body rows, all but the last: the same three contents (catalog link, PDF note
                    ' or no-data note), each shaded or plain according to the alternating flag.
                    If item.InKatalog = True Then
                        ''Katalog

                        If wasInKatalog = False Then

                            ''DARK - tr style='mso-yfti-irow:1'
                            strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                            ' Shaded catalog body row with the link in the third cell.
                            strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                            strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                            strNewHTML.Append(item.Pos)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                            strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal'><o:p>")
                            strNewHTML.Append(item.KTXT)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                            strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                            strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal'><o:p>")
                            strNewHTML.Append("<a href=""" & item.KatalogURL & """>")
                            strNewHTML.Append(_Translation.GetByName("GenericEmailLinkOnline", LaenderKey) & "</a>")
                            strNewHTML.Append("</o: p></p>  </td> </tr>")

                            If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                            wasInKatalog = True

                        Else

                            ''Normal - tr style='mso-yfti-irow:1'
                            strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                            ' Plain catalog body row.
                            strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                            strNewHTML.Append(item.Pos)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                            strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                            strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal'><o:p>")
                            strNewHTML.Append(item.KTXT)
                            strNewHTML.Append("</o:p></p>  </td>")
                            strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                            strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                            strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                            strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                            strNewHTML.Append("normal'><o:p>")
                            strNewHTML.Append("<a href=""" & item.KatalogURL & """>")
                            strNewHTML.Append(_Translation.GetByName("GenericEmailLinkOnline", LaenderKey) & "</a>")
                            strNewHTML.Append("</o: p></p>  </td> </tr>")

                            If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                            wasInKatalog = False
                        End If

                    Else
                        ''Nicht Katalog

                        If item.InPLM = True Then
                            ''PLM

                            If wasInKatalog = False Then

                                ''DARK - tr style='mso-yfti-irow:1'
                                strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                                ' Shaded body row for a position with a PDF.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericDrawingAttachment", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = True

                            Else

                                ''Normal - tr style='mso-yfti-irow:1'
                                strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                                ' Plain body row for a position with a PDF.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericDrawingAttachment", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                If Not IsNothing(item.PLMFile) AndAlso Not item.PLMFile = "" Then myReturnSignature.Attachments.Add(item.PLMFile)

                                wasInKatalog = False
                            End If

                        Else
                            ''Nicht Vorhandene Zeichung
                            If wasInKatalog = False Then

                                ''DARK - tr style='mso-yfti-irow:1'
                                strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                                ' Shaded body row without a catalog entry or PDF.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;background:#D3DFEE;mso-background-themecolor: ")
                                strNewHTML.Append(" accent1;mso-background-themetint:63;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericNoTechnicalData", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                wasInKatalog = True

                            Else

                                ''Normal - tr style='mso-yfti-irow:1'
                                strNewHTML.Append(" <tr style='mso-yfti-irow:1'>")
                                ' Plain body row without a catalog entry or PDF.
                                strNewHTML.Append("  <td width=73 valign=top style='width:55.05pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal;mso-yfti-cnfc:4'><o:p>")
                                strNewHTML.Append(item.Pos)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;border-right:solid windowtext 1.0pt;")
                                strNewHTML.Append("  mso-border-left-alt:solid windowtext .5pt;mso-border-left-alt:solid windowtext .5pt; ")
                                strNewHTML.Append(" mso-border-right-alt:solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(item.KTXT)
                                strNewHTML.Append("</o:p></p>  </td>")
                                strNewHTML.Append("  <td width=283 valign=top style='width:212.6pt;border:none;mso-border-left-alt: ")
                                strNewHTML.Append(" solid windowtext .5pt;padding:0cm 5.4pt 0cm 5.4pt'>")
                                strNewHTML.Append("  <p class=MsoNormal style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                                strNewHTML.Append("mso-themecolor:dark2;margin-bottom:0cm;margin-bottom:.0001pt;line-height:  ")
                                strNewHTML.Append("normal'><o:p>")
                                strNewHTML.Append(_Translation.GetByName("GenericNoTechnicalData", LaenderKey))
                                strNewHTML.Append("</o:p></p>  </td> </tr>")

                                wasInKatalog = False
                            End If

                        End If
                    End If

                End If


            Next

            ' Closes the table. An empty paragraph follows, then fixed German and English notes
            ' that the hyperlinks also offer DXF, STP, SAT and STL downloads; these notes are not
            ' translated through LaenderKey.
            strNewHTML.Append("</table></div>")
            strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2'><o:p>&nbsp;</o:p></span></p>")
            strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2'><o:p>Hinweis: Unter den Hyperlinks stehen auch .DXF, .STP, .SAT und .STL Dateien zum Download bereit.</o:p></span></p>")
            strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
            strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
            strNewHTML.Append("mso-themecolor:dark2'><o:p>Note: You can download .DXF, .STP, .SAT, and .STL files via the hyperlinks.</o:p></span></p>")

            ' The caller sets Excel from InsertExcel's result, so this fixed German and English
            ' note appears only when the spreadsheet was attached.
            If Excel = True Then

                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                strNewHTML.Append("mso-themecolor:dark2'><o:p><b>Die Positionen Ihres Angebots haben wir zusätzlich in einer angehängten Excel-Datei aufgelistet.</b></o:p></span></p>")
                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                strNewHTML.Append("mso-themecolor:dark2'><o:p><b>Maßgeblich werden aber weiterhin die PDF Dokumente sein.</b></o:p></span></p>")

                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                strNewHTML.Append("mso-themecolor:dark2'><o:p><b>We listed the positions of your quotation additionally in an attached Excel File.</b></o:p></span></p>")
                strNewHTML.Append("<p class=MsoNormal><span style='font-size:11.0pt;font-family:""Calibri"",""sans-serif"";mso-ascii-theme-font:minor-latin;")
                strNewHTML.Append("mso-hansi-theme-font:minor-latin;mso-bidi-font-family:""Times New Roman"";mso-bidi-theme-font:minor-bidi;color:#1F497D;")
                strNewHTML.Append("mso-themecolor:dark2'><o:p><b>Please note that the pdf documents will still be decisively.</b></o:p></span></p>")

            End If

            ''Changed Signature Path
            myReturnSignature.Signature = myReturnSignature.Signature.Replace("src=""", "src=""" & strTargetSignatureDirectory)

            ''Replace Body
            myReturnSignature.Signature = myReturnSignature.Signature.Replace("<a name=""body""></a>", strNewHTML.ToString)

            ' At this point every src=" in the signature has been prefixed with the signature
            ' folder. For example, src="logo_files/image001.png" now points into that folder by
            ' absolute path. The body marker has been replaced by the table, so a signature
            ' without that marker gets no table. For a dynamic signature, the name marker is
            ' filled with the surname and a comma for offers and orders.
            If DynamicSignature = True Then

                If DataType = clsDefinition.DataFound.AGFound Then
                    myReturnSignature.Signature = myReturnSignature.Signature.Replace("<a name=""name""></a>", _Angebot.AnschriftAngebot.Nachname & ",")
                End If

                If DataType = clsDefinition.DataFound.KAFound Then
                    myReturnSignature.Signature = myReturnSignature.Signature.Replace("<a name=""name""></a>", _Auftrag.AnschriftAuftrag.Nachname & ",")
                End If

            End If

            ' The returned object holds the rewritten signature and the attachment paths collected
            ' above.
            mySignatureAndAttachments = myReturnSignature
            Return mySignatureAndAttachments

        Catch ex As Exception
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Erstellen des HTML Codes")

        End Try

    End Function

    ''' <summary>
    ''' Opens a new mail through the MAPI wrapper with the given HTML body, the recipient text from
    ''' PrepareData, a subject for offers and orders, and the given files as attachments, then
    ''' displays it. Returns True after Display; a failure is rethrown wrapped instead of returning
    ''' False.
    ''' </summary>
    Public Function CreateOutlookEmail(html As String, attachments As System.Collections.ObjectModel.Collection(Of String)) As Boolean

        CreateOutlookEmail = False

        Try
            Dim oMwrapper As New OBREREN.Global.ToolBox.EMail.MAPIWrapper
            oMwrapper.HTMLBody = html
            ' RecipientEMail is filled only by PrepareData, so PrepareData must have run for the
            ' current document.
            oMwrapper.Recipient = RecipientEMail

            ' Both branches call the same GenerateSubject, which switches on DataType itself. For
            ' other document kinds the subject stays unset.
            If DataType = clsDefinition.DataFound.AGFound Then
                oMwrapper.Subject = GenerateSubject()
            ElseIf DataType = clsDefinition.DataFound.KAFound Then
                oMwrapper.Subject = GenerateSubject()
            End If

            'Attachments kopieren
            If attachments.Count > 0 Then
                ' Each path goes to the wrapper unchanged, so the files must still exist in the
                ' temp folder at this point.
                For Each attachmentFile As String In attachments
                    oMwrapper.AddAttachment(attachmentFile)
                Next
            End If

            oMwrapper.Display()
            CreateOutlookEmail = True

        Catch ex As Exception
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Erstellen der Outlook E-Mail")
        End Try

    End Function

    ''' <summary>
    ''' Entry point for a newly opened Outlook mail. The subject is analysed, and for an offer or
    ''' order the body is replaced by the signature with the position table and the subject by the
    ''' generated one. The mail item is stored in _MailItem first, because GetPDFs and InsertExcel
    ''' attach files straight to it. Clear runs at the end, also after a failure.
    ''' </summary>
    Public Sub NewOutlookMailHandler(signature As String, ByRef mailitem As Outlook.MailItem)
        'Event handler for the new MailItem object you need to handle this yourself.

        Try
            _MailItem = mailitem
            ' The subject decides everything: AnalyseString loads the document and sets DataType
            ' and Belegnummer.
            AnalyseString(_MailItem.Subject)

            ' A DataType whose numeric value is 0 leaves the mail untouched.
            If CShort(DataType) = 0 Then
                'Nothing found
            Else

                Select Case DataType
                    ' Order path.
                    Case clsDefinition.DataFound.KAFound

                        'Neue Logik um die Signature dynamisch zu machen, am Ende überschreiben.

                        GetLaenderkey(clsDefinition.DataFound.KAFound)

                        ' GetLaenderkey has just set LaenderKey, ahead of GetDynamicSignature and
                        ' CreateHTMLCode, which both read it.
                        Dim mySignatureAndAttachments As SignatureAndAttachments

                        ' With dynamic signatures enabled, GetDynamicSignature can replace the
                        ' signature text through its ByRef parameter. Its result decides whether
                        ' CreateHTMLCode treats the signature as dynamic: name marker filled and
                        ' no leading blank paragraphs.
                        If _bDynamicSignatures = True Then

                            ' PrepareData runs as an argument, before CreateHTMLCode starts. The
                            ' catalog lookups, PDF downloads and recipient data all happen at that
                            ' point.
                            If GetDynamicSignature(signature, _Auftrag.AnschriftAuftrag.Geschlecht, clsDefinition.DataFound.KAFound) = True Then
                                mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Auftrag.Auftragsnummer, DataType), True)
                            Else
                                ' On False the signature passed in is unchanged and is used as a
                                ' fixed one.
                                mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Auftrag.Auftragsnummer, DataType), False)

                            End If
                        Else
                            ' Dynamic signatures off: the passed signature is treated as fixed.
                            mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Auftrag.Auftragsnummer, DataType), False)
                        End If

                        ' The whole body is replaced by the built signature, so any text already
                        ' in the mail is discarded.
                        _MailItem.HTMLBody = mySignatureAndAttachments.Signature
                        ' The subject is overwritten with one built from the loaded document's
                        ' numbers.
                        _MailItem.Subject = GenerateSubject()


                    ' Offer path: like the order path, plus the Excel option.
                    Case clsDefinition.DataFound.AGFound

                        ' Language is resolved from the offer's contact or company before
                        ' signature selection.
                        GetLaenderkey(clsDefinition.DataFound.AGFound)

                        Dim mySignatureAndAttachments As SignatureAndAttachments

                        If _bDynamicSignatures = True Then

                            If GetDynamicSignature(signature, _Angebot.AnschriftAngebot.Geschlecht, clsDefinition.DataFound.AGFound) = True Then
                                ' Arguments are evaluated left to right. PrepareData runs first,
                                ' then InsertExcel, which exports and attaches the spreadsheet and
                                ' whose result switches on the Excel note in the body.
                                mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Angebot.Angebotsnummer, DataType), True, InsertExcel())
                            Else
                                mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Angebot.Angebotsnummer, DataType), False, InsertExcel())

                            End If
                        Else
                            mySignatureAndAttachments = CreateHTMLCode(signature, PrepareData(_Angebot.Angebotsnummer, DataType), False, InsertExcel())
                        End If

                        _MailItem.HTMLBody = mySignatureAndAttachments.Signature
                        _MailItem.Subject = GenerateSubject()


                    ' These kinds exist in the enum but cause no change to the mail.
                    Case clsDefinition.DataFound.KTXTFound

                    Case clsDefinition.DataFound.MNRFound

                End Select

            End If

            ' Resets the per-mail fields so the next mail starts from Nothingfound and empty
            ' texts.
            Clear()

        Catch ex As Exception
            ' Cleared before rethrowing, so a failed mail does not carry its DataType or
            ' LaenderKey into the next one.
            Clear()
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Bearbeiten der Outlook E-Mail aus DORVEREN")
        End Try
    End Sub

    ''' <summary>
    ''' The subject is German when LaenderKey is "de" and English otherwise. It combines the
    ''' customer's request or purchase-order reference with our offer or order number. Returns an
    ''' empty string for other DataType values.
    ''' </summary>
    Private Function GenerateSubject() As String
        GenerateSubject = ""

        Select Case DataType
            Case clsDefinition.DataFound.AGFound

                ' Example: with LaenderKey "de", request reference R1 and offer AG1 the subject is
                ' "Ihre Anfrage: R1 Unser Angebot: AG1". Any other key, including an empty one,
                ' gives "Your request: R1 Our quote: AG1".
                If LaenderKey = "de" Then
                    GenerateSubject = "Ihre Anfrage: " & _Angebot.BelegnummerAnfrage & " Unser Angebot: " & _Angebot.Angebotsnummer
                Else
                    GenerateSubject = "Your request: " & _Angebot.BelegnummerAnfrage & " Our quote: " & _Angebot.Angebotsnummer
                End If

            Case clsDefinition.DataFound.KAFound

                ' Orders use the customer's purchase-order number and our order number, with the
                ' same language rule.
                If LaenderKey = "de" Then
                    GenerateSubject = "Ihre Bestellung: " & _Auftrag.BelegnummerBestellung & " Unser Auftrag: " & _Auftrag.Auftragsnummer
                Else
                    GenerateSubject = "Your PO: " & _Auftrag.BelegnummerBestellung & " Our order: " & _Auftrag.Auftragsnummer
                End If

            Case clsDefinition.DataFound.KTXTFound

            Case clsDefinition.DataFound.MNRFound
        End Select

    End Function

    ''' <summary>
    ''' Shared helper that strips characters not allowed in file names, so short texts and document
    ''' numbers can serve as file names.
    ''' </summary>
    Public Shared Function CheckFilenameIsOK(fileName As String) As String

        Try
            ' Stripping happens only when the name has an invalid file-name character or its
            ' directory part has an invalid path character; otherwise the input comes back
            ' unchanged. Example: "10/20 Plate" contains "/", so it becomes "1020 Plate".
            If fileName.Intersect(IO.Path.GetInvalidFileNameChars).Any OrElse IO.Path.GetDirectoryName(fileName).Intersect(IO.Path.GetInvalidPathChars).Any Then
                ' Each invalid character is removed, not replaced, so the name can become shorter
                ' or even empty.
                For Each InvalidChar As String In IO.Path.GetInvalidFileNameChars
                    fileName = fileName.Replace(InvalidChar, "") ' replace with nothing
                Next
                Return fileName
            Else
                Return fileName ' name is okay as is.
            End If
        Catch ex As Exception
            ' Uses a fixed class name in the wrapper because a Shared method has no Me.
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException("VertriebAutomation", System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Überprüfen des FileNames auf unzulässige Zeichen")
        End Try

    End Function

    ''' <summary>
    ''' Sets LaenderKey for the given document kind. The contact's language code is mapped to a
    ''' language code. If the contact has none, the customer company is loaded by customer number
    ''' and its language is mapped instead, and an empty result becomes "en". The parameter hides
    ''' the DataType property inside this method.
    ''' </summary>
    Private Sub GetLaenderkey(DataType As clsDefinition.DataFound)
        Try

            Select Case DataType

                Case clsDefinition.DataFound.AGFound

                    ' An empty contact language means falling back to the company record.
                    If _Angebot.AnschriftAngebot.SprachKennzeichnung = "" Then
                        'Firmensprache

                        Dim oFirma As New OBREREN.Global.ToolBox.Dorveren.Firma.Firma(_strODBCConnectionString)
                        ' An extra database load through a new company object using the same
                        ' connection string.
                        oFirma.Load(_Angebot.Kundennummer)

                        LaenderKey = clsCatalogLanguages.GetLanguageCodeForDorverenLanguage(oFirma.Sprachkennzeichen)

                        ' A missing or unmapped language ends as English, so the German/English
                        ' switches elsewhere pick English.
                        If LaenderKey = "" Then
                            LaenderKey = "en"
                        End If

                    Else
                        ' Ansrechpartner Sprache
                        LaenderKey = clsCatalogLanguages.GetLanguageCodeForDorverenLanguage(_Angebot.AnschriftAngebot.SprachKennzeichnung)
                        ' Same English fallback for a contact language that maps to nothing.
                        If LaenderKey = "" Then
                            LaenderKey = "en"
                        End If
                    End If

                ' Order path with the same fallback chain, read from _Auftrag.
                Case clsDefinition.DataFound.KAFound
                    If _Auftrag.AnschriftAuftrag.SprachKennzeichnung = "" Then
                        'Firmensprache

                        Dim oFirma As New OBREREN.Global.ToolBox.Dorveren.Firma.Firma(_strODBCConnectionString)
                        oFirma.Load(_Auftrag.Kundennummer)

                        LaenderKey = clsCatalogLanguages.GetLanguageCodeForDorverenLanguage(oFirma.Sprachkennzeichen)

                        If LaenderKey = "" Then
                            LaenderKey = "en"
                        End If

                    Else
                        ' Ansrechpartner Sprache
                        LaenderKey = clsCatalogLanguages.GetLanguageCodeForDorverenLanguage(_Auftrag.AnschriftAuftrag.SprachKennzeichnung)
                        If LaenderKey = "" Then
                            LaenderKey = "en"
                        End If
                    End If
            End Select
        Catch ex As Exception
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Abrufen des Language Keys")
        End Try
    End Sub

    ''' <summary>
    ''' Finds or fetches the PDF drawing for one row. The file is named after the sanitized short
    ''' text in the temp folder. An existing file is reused; otherwise the neutral document for the
    ''' MNR is downloaded to that path. When a file is there, it is stored in PLMFile, InPLM is set
    ''' and the file is attached to _MailItem, so _MailItem must be set and _WebAPI logged in.
    ''' </summary>
    Private Function GetPDFs(ByRef rowBuffer As VertriebsRowBuffer) As Boolean

        Try
            Debug.Print(rowBuffer.MNR)

            ' Naming by KTXT means positions with equal short text share one file. Example: KTXT
            ' "10/20 Plate" with temp folder T gives T & "1020 Plate.pdf".
            Dim PLMFileInfo As New IO.FileInfo(_strProgTempDirectory & CheckFilenameIsOK(rowBuffer.KTXT) & ".pdf")

            ' A file left over from an earlier mail is reused without a download.
            If PLMFileInfo.Exists Then
                'Datei bereits im Temp Ordner vorhanden.
                rowBuffer.InPLM = True
                rowBuffer.PLMFile = PLMFileInfo.FullName
                _MailItem.Attachments.Add(PLMFileInfo.FullName)
            Else

                ' The download writes to the given path; whether a file appeared is checked
                ' afterwards instead of using a return value.
                _WebAPI.GetNeutraldokumentPDF(rowBuffer.MNR, PLMFileInfo.FullName, OBREREN.Cad.Profile.Logic.Document.definition.DocumentType.Neutraldokument_pdf)

                ' FileInfo caches its state, so Refresh is needed before Exists reflects the
                ' download.
                PLMFileInfo.Refresh()

                If PLMFileInfo.Exists Then

                    rowBuffer.InPLM = True
                    rowBuffer.PLMFile = PLMFileInfo.FullName
                    _MailItem.Attachments.Add(PLMFileInfo.FullName)

                Else

                    ' Neither a cached nor a downloaded file: PLMFile is left as it was, and the
                    ' row shows the no-technical-data text.
                    rowBuffer.InPLM = False

                End If
            End If

        Catch ex As Exception
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Abrufen der PDF Dateien")
        End Try
    End Function

    ''' <summary>
    ''' Picks a signature text by LaenderKey, document kind and contact gender, and writes it into
    ''' Signature by reference. Named signatures from SignatureHelper are tried first, the short
    ''' name before the numbered one. For another gender, and for non-German keys when no name
    ''' matches, CNTC-Inquiry.htm or CNTC-Order.htm in the Outlook signature folder is read. Returns
    ''' False when the helper cannot load or that file is missing; Signature is then unchanged.
    ''' </summary>
    Private Function GetDynamicSignature(ByRef Signature As String, ByVal Geschlecht As OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition.Geschlecht, DataType As clsDefinition.DataFound) As Boolean
        '' Fall 1 : Profile API Erreichen und alle Signaturen Laden.
        '' Fall 2 : Profile API Erreichen jedoch Signaturen nicht vorhanden.
        '' Fall 3 : Profile API Nicht erreichbar => ODT Platz Momentan nicht bekannt.

        '' Use Long-Rod Language Signatures.

        Try
            Dim oSignatureHelper As New OBREREN.Global.ToolBox.EMail.SignatureHelper()

            ' If the helper fails to load, no dynamic signature is used at all.
            If oSignatureHelper.Load = False Then
                Return False
            End If

            ' Only "de" selects German signatures; every other key, including an empty one, uses
            ' the English ones.
            If LaenderKey = "de" Then
                ' Offers use the inquiry signatures; every other document kind uses the order (AB)
                ' signatures.
                If DataType = clsDefinition.DataFound.AGFound Then
                    ' For a German offer the contact's gender chooses between the male and female
                    ' inquiry signature; any other value goes to the file fallback.
                    Select Case Geschlecht
                        Case OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition.Geschlecht.Male
                            ' The short name is tried before the numbered name, so a helper
                            ' holding both uses the short one.
                            If oSignatureHelper.Signatures.ContainsKey("Anfrage Mann") Then
                                ' Neue Variante => EWScad Profile
                                Signature = oSignatureHelper.Signatures("Anfrage Mann")
                            ElseIf oSignatureHelper.Signatures.ContainsKey("025 obreren Anfrage Mann") Then
                                'Alte Variante => Dorveren ODT
                                Signature = oSignatureHelper.Signatures("025 obreren Anfrage Mann")
                            End If
                        ' Same lookup order for female contacts.
                        Case OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition.Geschlecht.Female
                            If oSignatureHelper.Signatures.ContainsKey("Anfrage Frau") Then
                                ' Neue Variante => EWScad Profile
                                Signature = oSignatureHelper.Signatures("Anfrage Frau")
                            ElseIf oSignatureHelper.Signatures.ContainsKey("024 obreren Anfrage Frau") Then
                                'Alte Variante => Dorveren ODT
                                Signature = oSignatureHelper.Signatures("024 obreren Anfrage Frau")
                            End If
                        ' Other gender value: the fixed inquiry signature file is read, and a
                        ' missing file returns False.
                        Case Else
                            ''Keine Signatur Lokal verfügbar Default Logo Table verwenden.
                            If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Inquiry.htm") Then
                                Signature = System.IO.File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Inquiry.htm")
                            Else
                                'Nie in der Serversignatur geschrieben worden.
                                Return False
                            End If
                    End Select
                Else
                    '' andere Switch Case anweisung wird verwendet, da die Österreich Sonderzeichen einer anderen Kodierung unterliegen als D,CH
                    Select Case Geschlecht
                        ' Order signatures for German contacts, with the same lookup order as for
                        ' offers.
                        Case OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition.Geschlecht.Male
                            If oSignatureHelper.Signatures.ContainsKey("AB Mann") Then
                                ' Neue Variante => EWScad Profile
                                Signature = oSignatureHelper.Signatures("AB Mann")
                            ElseIf oSignatureHelper.Signatures.ContainsKey("022 obreren AB Mann") Then
                                'Alte Variante => Dorveren ODT
                                Signature = oSignatureHelper.Signatures("022 obreren AB Mann")
                            End If
                        Case OBREREN.Global.ToolBox.Dorveren.Kommunikation.KommunikationDefinition.Geschlecht.Female
                            If oSignatureHelper.Signatures.ContainsKey("AB Frau") Then
                                ' Neue Variante => EWScad Profile
                                Signature = oSignatureHelper.Signatures("AB Frau")
                            ElseIf oSignatureHelper.Signatures.ContainsKey("021 obreren AB Frau") Then
                                'Alte Variante => Dorveren ODT
                                Signature = oSignatureHelper.Signatures("021 obreren AB Frau")
                            End If
                        ' Other gender value on orders reads CNTC-Order.htm instead.
                        Case Else
                            ''Keine Signatur Lokal verfügbar Default Logo Table verwenden.
                            If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Order.htm") Then
                                Signature = System.IO.File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Order.htm")
                            Else
                                'Nie in der Serversignatur geschrieben worden.
                                Return False
                            End If
                    End Select

                End If

            Else

                ' English signatures do not depend on gender.
                If DataType = clsDefinition.DataFound.AGFound Then

                    ' The short English inquiry name is tried before the numbered one.
                    If oSignatureHelper.Signatures.ContainsKey("Anfrage english") Then
                        ' Neue Variante => EWScad Profile
                        Signature = oSignatureHelper.Signatures("Anfrage english")
                    ElseIf oSignatureHelper.Signatures.ContainsKey("023 obreren Anfrage english") Then
                        'Alte Variante => Dorveren ODT
                        Signature = oSignatureHelper.Signatures("023 obreren Anfrage english")
                    Else
                        ' If neither named signature exists, the inquiry file is read; a missing
                        ' file returns False.
                        If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Inquiry.htm") Then
                            Signature = System.IO.File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Inquiry.htm")
                        Else
                            'Nie in der Serversignatur geschrieben worden.
                            Return False
                        End If
                    End If
                Else

                    ' English order signatures, with CNTC-Order.htm as the last resort.
                    If oSignatureHelper.Signatures.ContainsKey("AB englisch") Then
                        ' Neue Variante => EWScad Profile
                        Signature = oSignatureHelper.Signatures("AB englisch")
                    ElseIf oSignatureHelper.Signatures.ContainsKey("020 obreren AB englisch") Then
                        'Alte Variante => Dorveren ODT
                        Signature = oSignatureHelper.Signatures("020 obreren AB englisch")
                    Else
                        If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Order.htm") Then
                            Signature = System.IO.File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures\" & "CNTC-Order.htm")
                        Else
                            'Nie in der Serversignatur geschrieben worden.
                            Return False
                        End If
                    End If
                End If

            End If

            ' True whenever no early return was hit. That includes the German male and female
            ' cases where no name matched and Signature was left as passed.
            Return True

        Catch ex As Exception
            ' The message carries the signature text, the gender and the numeric document kind.
            Throw New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsException(Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Erstellen der Signatur mit den ÜP: " & Signature & " , " & Geschlecht & " , " & CShort(DataType))
        End Try

    End Function

    ''' <summary>
    ''' Exports the offer's positions to an Excel file named after the offer number in the temp
    ''' folder and attaches it to _MailItem. This happens only when the offer has at least the
    ''' configured minimum number of positions. Returns True after attaching; otherwise the function
    ''' ends without a Return and yields False, the Boolean default.
    ''' </summary>
    Public Function InsertExcel() As Boolean

        ' Counts all positions of the offer, including the text positions and repeated MNRs that
        ' PrepareData drops. Example: with a minimum of 10, an offer of 12 positions, 4 of them
        ' text positions, still gets the Excel file.
        If _Angebot.Positionen.Count >= modObjects.AppSettings.NativSettingsObject.MinimumNumberOfPositions Then
            ' The offer number passes through CheckFilenameIsOK before it becomes the file name.
            Dim ExcelFileInfo As New IO.FileInfo(_strProgTempDirectory & CheckFilenameIsOK(_Angebot.Angebotsnummer) & ".xlsx")

            ' The export uses the connection string from settings directly and reads the positions
            ' by offer number, not from _Angebot.
            If ExcelExportLogic.ExportPositionListAsExcelSheet(modObjects.AppSettings.NativSettingsObject.ODBCSettings.ConnectionString, ExcelFileInfo.FullName, _Angebot.Angebotsnummer) Then
                ' Attached only after a successful export, so a failed export leaves the mail
                ' without a spreadsheet and the body without the Excel note.
                _MailItem.Attachments.Add(ExcelFileInfo.FullName)
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Resets the per-mail fields written by AnalyseString, PrepareData and GetLaenderkey.
    ''' _Angebot, _Auftrag and _MailItem keep their last values.
    ''' </summary>
    Private Sub Clear()

        _strRecipientEMail = ""
        _strCustomerData = ""
        _strCustomerAddress = ""
        _strBelegnummer = ""

        LaenderKey = ""
        ' Back to Nothingfound, which CreateOutlookEmail and GenerateSubject treat as no document.
        _DataType = clsDefinition.DataFound.Nothingfound

    End Sub

    Private Sub LogToFile(ByVal Text As String)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Guards Dispose so its work runs once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the first call, with disposing True, writes the end-of-run log entry; nothing else
        ' is released.
        If Not Me.disposedValue Then
            If disposing Then
                LogToFile("Anwendung wurde beendet.")
            End If
        End If
        ' Set even when called with disposing False.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' The public Dispose forwards with disposing True; nothing shown calls the False variant.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
#End Region

End Class
End Namespace
