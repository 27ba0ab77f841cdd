Imports System.Data.Odbc
Imports System.Net.Sockets
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
Imports MM = OBREREN.MediaManagement.MMShared

' The sales mail automation (Vertrieb.VertriebAutomation.NewOutlookMailHandler) on an Outlook mail whose
' subject names an ERP quote or order. The ERP rows go over ODBC into the ERP stand-in (DSN DEVELOPMENT_PEWS), the
' translations and languages into MMKatalog on the SQL Server stand-in; the test starts the PLM and the online
' catalogue stand-in servers (stubs/OBREREN.Cad.Profile.Logic/server.py, stubs/ewsweb.shared/server.py) on free
' ports and keeps Outlook's folders (signatures, program temp) in a folder of its own (XDG_CONFIG_HOME).
' It writes into the ERP and sets 003's settings, so it runs alone, after the tests that may run side by side.
<CollectionDefinition("Vertrieb", DisableParallelization:=True)>
Public Class VertriebCollection
End Class

''' <summary>
''' Each test writes one ERP document under the per-instance Key, builds an unsent mail whose
''' subject is just the document number, runs the handler on it, and then checks the rewritten
''' subject, the HTML body and the attachments. The constructor prepares the signatures, drawings,
''' shop data, servers, settings and translation rows that the handler reads, and Dispose undoes the
''' process and environment changes.
''' </summary>
<Collection("Vertrieb")>
Public Class VertriebAutomationTests
    Implements IDisposable

    ''' <summary>
    ''' The same ODBC settings are used by WriteDocument to insert the rows and are handed to the
    ''' handler as ODBCSettings, so both go through one DSN.
    ''' </summary>
    Private ReadOnly Erp As New OBREREN.Global.ToolBox.Settings.SettingsODBC With {.DSN = "DEVELOPMENT_PEWS", .User = "read", .Password = "read"}
    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets its own temp root, and Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "vertrieb-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Read before the constructor overwrites the variable, so that Dispose can restore it.
    ''' </summary>
    Private ReadOnly OldConfigHome As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly Servers As New List(Of Process)
    ''' <summary>
    ''' Eight upper-case hex characters prefixed to every ERP number, article number and drawing
    ''' name. Rows left behind by earlier runs therefore never match the current test.
    ''' </summary>
    Private ReadOnly Key As String = Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()

    Public Sub New()
        ' Set before the signatures are written, because the handler looks for the signature
        ' folder under XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Root, "config"))
        Dim signatures = Path.Combine(Root, "config", "Microsoft", "Signatures")
        Directory.CreateDirectory(signatures)
        ' The tests expect the contact's surname plus a comma at the "name" anchor and the
        ' position table at the "body" anchor. This signature is the one expected for the German
        ' quote to a man.
        File.WriteAllText(Path.Combine(signatures, "Anfrage Mann.htm"), "<html><body><p>Sehr geehrter Herr <a name=""name""></a></p><a name=""body""></a><img src=""logo.png""></body></html>")
        File.WriteAllText(Path.Combine(signatures, "AB englisch.htm"), "<html><body><p>Dear <a name=""name""></a></p><a name=""body""></a></body></html>")

        Dim plm = Path.Combine(Root, "plm")
        Directory.CreateDirectory(Path.Combine(plm, "Neutraldokument_pdf"))
        ' The login in this file matches ProfileUsername and ProfilePassword below.
        File.WriteAllText(Path.Combine(plm, "users.txt"), "procad:geheim" & vbLf)
        ' Drawings exist only for M2 and M4, and the tests expect them to be attached under the
        ' position text. For example, "Sonderfraeser 12/3" becomes "Sonderfraeser 123.pdf".
        File.WriteAllText(Path.Combine(plm, "Neutraldokument_pdf", "M2" & Key & ".pdf"), "%PDF-1.4 Zeichnung M2")
        File.WriteAllText(Path.Combine(plm, "Neutraldokument_pdf", "M4" & Key & ".pdf"), "%PDF-1.4 Zeichnung M4")
        Dim shop = Path.Combine(Root, "shop")
        Directory.CreateDirectory(shop)
        File.WriteAllText(Path.Combine(shop, "tools.json"), "{""M1" & Key & """: ""http://shop.example/{language}/M1"", ""M3" & Key & """: ""http://shop.example/{language}/M3""}")

        ' StartServer runs inline here, so both servers are listening and their ports are known
        ' before the settings exist.
        Dim settings As New MM.clsMyAppSettings With {
            .OverrideKatalogConnectionString = "Data Source=" & Server & ";Initial Catalog=MMKatalog;User ID=" & User & ";Password=" & Password,
            .OverrideDORVERENConnectionString = "Data Source=" & Server & ";Initial Catalog=DORVEREN;User ID=" & User & ";Password=" & Password,
            .ODBCSettings = Erp, .DynamicSignatures = True, .MinimumNumberOfPositions = 3,
            .ProfileLanguageCode = "de", .ProfileHostname = "127.0.0.1:" & StartServer("OBREREN.Cad.Profile.Logic", plm),
            .ProfileWebsite = "ProfileServiceAPI", .ProfileUsername = "procad", .ProfilePassword = "geheim",
            .WebInterfaceKatalog = "http://127.0.0.1:" & StartServer("ewsweb.shared", shop) & "/"}
        ' The settings are process-wide state, which is why this collection runs with
        ' parallelization disabled.
        MM.modObjects.AppSettings = New MM.clsAppSettingsWrapper("OBREREN.Tests.Vertrieb", settings)

        ' The NOT EXISTS guard makes the seeding idempotent, so reruns against the same database
        ' add no duplicates.
        For Each lang In {({"de", "Deutsch"}), ({"en", "Englisch"})}
            Execute("MMKatalog", "INSERT INTO tblSprache (Sprache, Beschreibung_de) SELECT @p0, @p1 WHERE NOT EXISTS (SELECT 1 FROM tblSprache WHERE Sprache=@p0)", lang(0), lang(1))
        Next
        ' These are the GUI texts the mail body is expected to show, with the de or en column
        ' chosen by the contact's language.
        For Each entry In {({"GenericArticelnumber", "Artikel", "Article"}), ({"GenericDrawingTableHeader", "Zeichnung", "Drawing"}),
                          ({"GenericEmailLinkOnline", "Online-Katalog", "Online catalogue"}), ({"GenericDrawingAttachment", "PDF im Anhang", "PDF attached"}),
                          ({"GenericNoTechnicalData", "Keine Daten", "No data"})}
            Execute("MMKatalog", "INSERT INTO tblCatalogGUITranslation (Name, de, en) SELECT @p0, @p1, @p2 WHERE NOT EXISTS (SELECT 1 FROM tblCatalogGUITranslation WHERE Name=@p0)", entry(0), entry(1), entry(2))
        Next
    End Sub

    ' Starts the stand-in server of stubs/<name> on a free port of 127.0.0.1 and waits until it listens.
    Private Function StartServer(name As String, dataRoot As String) As Integer
        ' Walks up from the test binary folder until it finds one that contains stubs/<name>.
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(dir.FullName, "stubs", name))
            dir = dir.Parent
        Loop
        ' Binding to port 0 lets the OS pick a free port. The listener is stopped again so the
        ' Python server can bind that port.
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        ' The script and root paths are quoted so that folders with spaces survive as single
        ' arguments.
        Servers.Add(Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(dir.FullName, "stubs", name, "server.py") & """ --port " & port & " --root """ & dataRoot & """") With {.UseShellExecute = False}))
        ' Polls up to 100 times with a 100 ms pause, about ten seconds in all. The first
        ' connection that succeeds proves the server is listening.
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", port)
                    Return port
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException(name & " server did not start")
    End Function

    ' Positions of one ERP document (row 1 is the header with the customer, as the ERP writes it) and its contact.
    Private Sub WriteDocument(table As String, numberColumn As String, number As String, reference As String, sex As Integer, language As String, positions As String()())
        Using cn As New OdbcConnection(Erp.ConnectionString)
            cn.Open()
            ' ODBC uses positional "?" markers, so the parameter name "p" is irrelevant and the
            ' values must come in placeholder order.
            Dim run = Sub(sql As String, values As Object())
                          Using cmd As New OdbcCommand(sql, cn)
                              For Each v In values
                                  cmd.Parameters.AddWithValue("p", v)
                              Next
                              cmd.ExecuteNonQuery()
                          End Using
                      End Sub
            ' numberColumn receives the customer's reference (RQ-… or PO-…), which the expected
            ' subject repeats.
            Dim cols = "ANR,IPOS,LFDNR,SAINT,SETBEZUGRNR,MNR,KTXT,ADRNR0,ADRNR1," & numberColumn
            ' The header row carries the customer number "K"&Key as MNR, the same number that
            ' FIRMANR links to below.
            Dim rows = New List(Of String()) From {New String() {"K" & Key, "Kunde GmbH"}}
            rows.AddRange(positions)
            For i = 0 To rows.Count - 1
                ' Row i gets IPOS i+1 and LFDNR i*10, so the third row (i=2) gets IPOS 3 and LFDNR
                ' 20. Every row shares the document number, the address and the reference.
                run("INSERT INTO DORVEREN." & table & " (" & cols & ") VALUES (?,?,?,?,?,?,?,?,?,?)", {number, i + 1, i * 10, 10, 0, rows(i)(0), rows(i)(1), "A" & Key, "A" & Key, reference})
            Next
            ' Links address A to address record AN, person P and firm K, which is the chain from
            ' the document to its contact.
            run("INSERT INTO DORVEREN.RELADRESSE (ADRESSENR,ANSCHRIFTNR,PERSONNR,FIRMANR) VALUES (?,?,?,?)", {"A" & Key, "AN" & Key, "P" & Key, "K" & Key})
            run("INSERT INTO DORVEREN.RELANSCH (ANSCHRIFTNR,NAME1,STRASSE,PLZORT,ORT,STAAT) VALUES (?,?,?,?,?,?)", {"AN" & Key, "Kunde GmbH", "Hauptstr. 1", "12345", "Musterstadt", "Deutschland"})
            ' SPRACHKNZ and SEX are the contact fields that differ per test ("DE" or "EN", both
            ' with 1), and they select the signature and the text language.
            run("INSERT INTO DORVEREN.RELPERSON (PERSONNR,VORNAME,NAME,SPRACHKNZ,SEX) VALUES (?,?,?,?,?)", {"P" & Key, "Max", "Muster", language, sex})
            run("INSERT INTO DORVEREN.RELKOMM (ADRESSENR,NUMMER,KOMART) VALUES (?,?,?)", {"A" & Key, "max@kunde.example", 4})
        End Using
    End Sub

    Private Function NewMail(subject As String) As Outlook.MailItem
        ' CreateObject starts Outlook through late-bound COM. The item is never sent or saved, and
        ' the handler edits it in place.
        Dim mail = CType(CType(CreateObject("Outlook.Application"), Outlook.Application).CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)
        mail.Subject = subject
        Return mail
    End Function

    <Fact>
    Public Sub QuoteMail_LinksCatalogueArticles_AttachesDrawingsAndExcelList()
        ' M1 and M3 are in the online catalogue, M2 is not (its drawing comes from the PLM); the text position is left out.
        WriteDocument("RELFBA", "BELEGNRANFR", "AG" & Key, "RQ-" & Key, 1, "DE", {
            ({"M1" & Key, "Bohrer D10"}), ({"M2" & Key, "Sonderfraeser 12/3"}), ({"M3" & Key, "Gewindebohrer M8"}), ({"TX", "BEMERKUNGEN"})})
        ' Only the number goes in, and the handler builds the full subject from the ERP rows.
        Dim mail = NewMail("AG" & Key)

        ' The automation is disposed right after the single handler call.
        Using automation As New MM.Vertrieb.VertriebAutomation
            automation.NewOutlookMailHandler("", mail)
        End Using

        Assert.Equal("Ihre Anfrage: RQ-" & Key & " Unser Angebot: AG" & Key, mail.Subject)
        ' The German signature for men, with the contact's name and the position table at the body anchor.
        Assert.Contains("Sehr geehrter Herr Muster,", mail.HTMLBody)
        Assert.Contains("<a href=""http://shop.example/Deutsch/M1"">Online-Katalog</a>", mail.HTMLBody)
        Assert.Contains("<a href=""http://shop.example/Deutsch/M3"">Online-Katalog</a>", mail.HTMLBody)
        Assert.Contains("Sonderfraeser 12/3", mail.HTMLBody)
        Assert.Contains("PDF im Anhang", mail.HTMLBody)
        Assert.DoesNotContain("BEMERKUNGEN", mail.HTMLBody)
        Dim files = mail.Attachments.Select(Function(a) a.PathName).ToList()
        ' OrderBy on EndsWith(".xlsx") puts the PDF first, because False sorts before True.
        Assert.Equal({"Sonderfraeser 123.pdf", "AG" & Key & ".xlsx"}, files.Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f.EndsWith(".xlsx")))
        Assert.Equal("%PDF-1.4 Zeichnung M2", File.ReadAllText(files.First(Function(f) f.EndsWith(".pdf"))))
        ' Four positions reach the minimum of three, so the position list goes along as Excel.
        Using wb As New XLWorkbook(files.First(Function(f) f.EndsWith(".xlsx")))
            Dim sheet = wb.Worksheet("Positionen")
            ' The MNR column is found by its header text, not by a fixed index.
            Dim mnrColumn = sheet.Row(1).CellsUsed().First(Function(c) c.GetString() = "MNR").Address.ColumnNumber
            ' Skip(1) drops the header row. The text position TX appears in the sheet even though
            ' the body leaves it out.
            Assert.Equal({"M1" & Key, "M2" & Key, "M3" & Key, "TX"}, sheet.RowsUsed().Skip(1).Select(Function(r) r.Cell(mnrColumn).GetString()))
        End Using
    End Sub

    <Fact>
    Public Sub OrderMail_EnglishCustomer_GetsLinksAndDrawingsButNoExcel()
        ' M3 is in the online catalogue, M4 is not; M2 is neither there nor in the PLM.
        WriteDocument("RELFB", "BELEGNRBEST", "KA" & Key, "PO-" & Key, 1, "EN", {
            ({"M3" & Key, "Gewindebohrer M8"}), ({"M4" & Key, "Reibahle 8H7"}), ({"X" & Key, "Sonderteil"})})
        Dim mail = NewMail("KA" & Key)

        Using automation As New MM.Vertrieb.VertriebAutomation
            automation.NewOutlookMailHandler("", mail)
        End Using

        Assert.Equal("Your PO: PO-" & Key & " Our order: KA" & Key, mail.Subject)
        Assert.Contains("Dear Muster,", mail.HTMLBody)
        Assert.Contains("<a href=""http://shop.example/Englisch/M3"">Online catalogue</a>", mail.HTMLBody)
        Assert.Contains("PDF attached", mail.HTMLBody)
        Assert.Contains("No data", mail.HTMLBody)
        ' Exactly one attachment is expected: the M4 drawing, with no Excel list for this
        ' three-position order.
        Assert.Equal({"Reibahle 8H7.pdf"}, mail.Attachments.Select(Function(a) Path.GetFileName(a.PathName)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Servers
            ' Servers that are already gone are not killed, and WaitForExit makes sure the ports
            ' are freed before the next test class runs.
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", OldConfigHome)
        Try
            ' An IOException from files that are still locked is swallowed, so cleanup never fails
            ' a test.
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub

End Class
