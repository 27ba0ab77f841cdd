Imports System.Data.Odbc
Imports OBREREN.Global.ToolBox.Dorveren
Imports OBREREN.Global.ToolBox.Settings

' The ERP readers of part 002 over ODBC, against the ERP stand-in (stubs/ErpOdbc/setup.sh: DSN
' DEVELOPMENT_PEWS on PostgreSQL, schema db/ERP.sql). Each test empties the ERP and writes its rows first; other
' test classes that write into the ERP join the collection "ERP" so that they do not run alongside.
<Collection("ERP")>
Public Class ToolBoxErpReaderTests

    ' The connection string as the program builds it from its ODBC settings (003 sets this DSN and user).
    Private ReadOnly Cs As String = New SettingsODBC With {.DSN = "DEVELOPMENT_PEWS", .User = "read", .Password = "read"}.ConnectionString

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this constructor empties every listed table
    ''' of the DORVEREN schema before each test. Each test then sees only the rows it writes itself.
    ''' </summary>
    Public Sub New()
        For Each table In {"RELFB", "RELSALESISVC", "RELFBA", "RELFBL", "RELGB", "RELDB", "RELFIRMA", "RELADRESSE", "RELANSCH",
                           "RELPERSON", "RELKOMM", "RELAC", "RELQIS", "RELACD", "RELFA", "RELQISDESC", "RELCAM", "RELCAMPOS",
                           "RELWMSSTOCKITEM", "RELMB", "RELES"}
            Erp("DELETE FROM DORVEREN." & table)
        Next
    End Sub

    ''' <summary>
    ''' OdbcCommand binds parameters by position to "?" markers, so the shared name "p" does not
    ''' matter; only the order of values does. The connection opens after the parameters are bound,
    ''' and Using closes it.
    ''' </summary>
    Private Sub Erp(sql As String, ParamArray values() As Object)
        Using cn As New OdbcConnection(Cs), cmd As New OdbcCommand(sql, cn)
            For Each v In values
                cmd.Parameters.AddWithValue("p", v)
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' One row into an ERP table: columns comma-separated, values in the same order.
    Private Sub Insert(table As String, columns As String, ParamArray values() As Object)
        ' One "?" is built per value. For example, Insert("RELAC", "MNR,KTXT", a, b) runs INSERT
        ' INTO DORVEREN.RELAC (MNR,KTXT) VALUES (?,?) with a and b bound in that order. Table and
        ' column names are concatenated into the text; only the values are bound.
        Erp("INSERT INTO DORVEREN." & table & " (" & columns & ") VALUES (" & String.Join(",", values.Select(Function(v) "?")) & ")", values)
    End Sub

    <Fact>
    Public Sub NativeArticleIsReadWithFeaturesAndCustomerArticleNumber()
        ' The article row goes into RELAC, its features into RELQIS under group BO, its PLM id
        ' into RELACD, and its customer article for K-1 into RELFA. The German and English texts
        ' of feature 2 in group BO go into RELQISDESC.
        Insert("RELAC", "MNR,KTXT,CREATEDATE,SAINT,ME,USREVISION", "M-100", "Bohrer D10", "2024-01-05 08:00:00", 10, "ST", "B")
        Insert("RELQIS", "MNR,GRP,KTXT,ATTRIB01,ATTRIB02", "M-100", "BO", "Bohrer", "D10", "HSS")
        Insert("RELACD", "MNR,RESSPL_NFT_IDNR", "M-100", "4711")
        Insert("RELFA", "MNR,GP,EXTARTNR,EXTKTXT", "M-100", "K-1", "KA-9", "Kundenbohrer")
        Insert("RELQISDESC", "GRP,ATTRIBNR,ATTRIB,SPRACHKNZ,TM01,TM02", "BO", 2, "HSS", "DE", "Schnellarbeitsstahl", "high-speed steel")

        Dim art As New Artikel.Nativ.ArtikelSTSBase(Cs)
        ' Loading with the customer number also fills KundenArtNo from the RELFA row for K-1.
        Assert.True(art.Load("M-100", "K-1"))
        Assert.Equal("Bohrer D10", art.KTXT)
        Assert.Equal("ST", art.MengenEinheit)
        Assert.Equal("B", art.USREVISION)
        Assert.Equal("BO", art.STSGroup)
        ' STSMerkmale is keyed by the attribute number as a string: ATTRIB02 is found under "2".
        Assert.Equal("HSS", art.STSMerkmale("2").STS)
        Assert.Equal("4711", art.PLMID)
        Assert.Equal("KA-9", art.KundenArtNo)
        ' The feature texts of the article's STS group.
        Assert.True(art.Load("M-100"))
        ' STSText is expected from TM01 and STSText_en from TM02 of the RELQISDESC row with GRP BO
        ' and ATTRIBNR 2.
        Assert.Equal("Schnellarbeitsstahl", art.STSMerkmale("2").STSText)
        Assert.Equal("high-speed steel", art.STSMerkmale("2").STSText_en)
        ' An article missing from relac is not found.
        Assert.False(art.Load("M-999"))
    End Sub

    <Fact>
    Public Sub QuoteTakesHeaderFromFirstRowAndDiscountPercentFromPositions()
        ' Every RELFBA row of a quote repeats the header fields; IPOS 1 is the row the header is
        ' expected to come from.
        Dim cols = "ANR,IPOS,SAINT,SETBEZUGRNR,MNR,KTXT,BELEGNRANG,BELEGDATANG,RABSUM,NETTO1,NETTO2,SEGM1_MENG,SOKNZ27"
        ' The header's net price with no quantity must not divide by zero in the query.
        Insert("RELFBA", cols, "AG-1", 1, 10, 0, "K-1", "Kunde GmbH", "BA-1", "2024-03-01", 50, 0, 100, 0, 0)
        ' NETTO2 600 for quantity 3 is expected as a unit price of 200 on the first position.
        Insert("RELFBA", cols, "AG-1", 2, 10, 0, "M-100", "Bohrer", "BA-1", "2024-03-01", 0, 600, 600, 3, 0)
        Insert("RELFBA", cols, "AG-1", 3, 10, 0, "M-200", "Fraeser", "BA-1", "2024-03-01", 0, 400, 400, 1, 0)
        ' Left out of the discount base (SOKNZ27 set) and a set component (SAINT 90 with a reference) left out entirely.
        Insert("RELFBA", cols, "AG-1", 4, 10, 0, "FR", "Fracht", "BA-1", "2024-03-01", 0, 999, 999, 1, 1)
        Insert("RELFBA", cols, "AG-1", 5, 90, 7, "M-300", "Satzteil", "BA-1", "2024-03-01", 0, 0, 0, 1, 0)

        Dim quote As New Angebot.Angebot(Cs)
        Assert.True(quote.Load("AG-1"))
        Assert.Equal("Kunde GmbH", quote.Kundenbezeichnung)
        Assert.Equal("BA-1", quote.BelegnummerAngebot)
        ' The fixed discount is taken from RABSUM of the IPOS 1 row.
        Assert.Equal(50.0, quote.FixRabattUeberAllePos)
        ' 50 * 100 / (600 + 400)
        Assert.Equal(5.0, quote.FixRabattUeberAllePosInProzent)
        ' The three positions are IPOS 2, 3 and 4: the freight row stays a position even though it
        ' is left out of the discount base. The IPOS 1 row and the set component are not
        ' positions.
        Assert.Equal(3, quote.Positionen.Count)
        Assert.Equal(200D, quote.Positionen(0).NETTOEINZELPREIS)
    End Sub

    <Fact>
    Public Sub OrderKeepsPositionsExceptSetComponents()
        ' The IPOS 1 row carries the customer name. The IPOS 3 row has SAINT 90 with a SETBEZUGRNR
        ' and is the set component that the test name says is dropped.
        Dim cols = "ANR,IPOS,SAINT,SETBEZUGRNR,MNR,KTXT,SEGM2_MENG,SACHBEARBEITER,ZDESC,BELEGNRAUFT,BELEGDATAUFT"
        Insert("RELFB", cols, "AU-1", 1, 10, 0, "K-1", "Kunde GmbH", 0, "mm", "offen", "BU-1", "2024-03-01")
        Insert("RELFB", cols, "AU-1", 2, 10, 0, "M-100", "Bohrer", 2.5, "mm", "offen", "BU-1", "2024-03-01")
        Insert("RELFB", cols, "AU-1", 3, 90, 5, "M-300", "Satzteil", 1, "mm", "offen", "BU-1", "2024-03-01")

        Dim order As New Auftrag.Auftrag(Cs)
        Assert.True(order.Load("AU-1"))
        Assert.Equal("AU-1", order.Auftragsnummer)
        ' BELEGDATAUFT and BelegdatumAuftrag are both expected to hold the date written as text in
        ' BELEGDATAUFT.
        Assert.Equal(New Date(2024, 3, 1), order.BELEGDATAUFT)
        Assert.Equal("Kunde GmbH", order.Kundenbezeichnung)
        Assert.Equal("mm", order.Sachbearbeiter)
        Assert.Equal(New Date(2024, 3, 1), order.BelegdatumAuftrag)
        ' Only IPOS 2 is expected to remain, with its SEGM2_MENG of 2.5 as Menge.
        Assert.Equal(1, order.Positionen.Count)
        Assert.Equal("M-100", order.Positionen(0).MNR)
        Assert.Equal(2.5D, order.Positionen(0).Menge)
        ' Clear resets the text properties to "" and empties Positionen, and a later Load of an
        ' unknown order returns False.
        order.Clear()
        Assert.Equal({"", ""}, {order.Auftragsnummer, order.Kundenbezeichnung})
        Assert.Equal(0, order.Positionen.Count)
        Assert.False(order.Load("AU-9"))
    End Sub

    <Fact>
    Public Sub ServiceOrderNamesReturnTypeAndRepairResult()
        Dim cols = "ANR,IPOS,SAINT,SETBEZUGRNR,RNR,MNR,KTXT,SEGM2_ZART,SEGM4_ZART,SEGM5_ZART,SEGM6_ZART"
        ' The RNR values 11 and 12 of these two rows equal the MAKERID values of the two
        ' RELSALESISVC rows written below.
        Insert("RELFB", cols, "SA-1", 1, 10, 0, 11, "K-1", "Kunde GmbH", 190, 210, 224, 230)
        Insert("RELFB", cols, "SA-1", 2, 10, 0, 12, "M-100", "Bohrer", 192, 211, 220, 231)
        Dim svc = "MAKERID,STATUS_A,PARTDESTINATIONCAMID,RMATYPE,REASONFORRETURN,ERRORCODE_A,REPAIRRESULT,RMASTARTER,SOTYPE,MAINSTATUS"
        Insert("RELSALESISVC", svc, 11, 2, "CAM-1", 1, "defekt", 0, 2, "Kunde", 7, "Offen")
        Insert("RELSALESISVC", svc, 12, 2, "CAM-1", 1, "defekt", 0, 2, "Kunde", 7, "Offen")

        Dim order As New Auftrag.ServiceAuftrag(Cs)
        ' The order is first searched and then loaded by its ANR; both calls are expected to
        ' succeed.
        Assert.True(order.SearchServiceAuftrag("SA-1"))
        Assert.True(order.Load("SA-1"))
        ' ServiceAuftragStatus is expected to be the MAINSTATUS text "Offen".
        Assert.Equal("Offen", order.ServiceAuftragStatus)
        Assert.Equal(Auftrag.AuftragDefinition.RücklieferungsTyp.B, order.RücklieferungsTyp)
        Dim pos = order.Positionen(0)
        ' The first position is expected to carry the customer name written as KTXT in the IPOS 1
        ' row.
        Assert.Equal("Kunde GmbH", pos.Kunde)
        Assert.Equal("Servicefall", pos.RücklieferungsTypName)
        Assert.Equal("Erfolgreich", pos.ReparaturergebnisName)
        Assert.Equal("Kostenvoranschlag", pos.StatusRLMName)
    End Sub

    <Fact>
    Public Sub PurchaseOrderIsReadByDocumentNumber()
        Dim cols = "ANR,IPOS,SAINT,SETBEZUGRNR,MNR,KTXT,SEGM2_MENG,BELEGNRBEST,BELEGDATBEST"
        Insert("RELGB", cols, "E-1", 1, 10, 0, "L-1", "Lieferant AG", 0, "BE-1", "2024-03-03")
        Insert("RELGB", cols, "E-1", 2, 10, 0, "M-100", "Bohrer", 4, "BE-1", "2024-03-03")

        Dim purchase As New Bestellung.Bestellung(Cs)
        ' Load is given the document number BE-1 from BELEGNRBEST, not the ANR E-1.
        Assert.True(purchase.Load("BE-1"))
        Assert.Equal("Lieferant AG", purchase.Kundenbezeichnung)
        Assert.Equal("BE-1", purchase.BelegnummerBestellung)
        ' The IPOS 1 row gives the supplier name in Kundenbezeichnung and is not counted; the
        ' single position takes its quantity of 4 from SEGM2_MENG.
        Assert.Equal(1, purchase.Positionen.Count)
        Assert.Equal(4D, purchase.Positionen(0).Menge)
        ' A second, fresh instance shows that LoadBelegNr alone fills the header.
        Dim byNumber As New Bestellung.Bestellung(Cs)
        Assert.True(byNumber.LoadBelegNr("BE-1"))
        Assert.Equal("Lieferant AG", byNumber.Kundenbezeichnung)
    End Sub

    <Fact>
    Public Sub DeliveryNoteIsReadByDocumentNumber()
        Dim cols = "ANR,IPOS,SAINT,SETBEZUGRNR,MNR,KTXT,SEGM5_MENG,BELEGNRLIEF,BELEGDATLIEF"
        Insert("RELFBL", cols, "AU-1", 1, 90, 0, "K-1", "Kunde GmbH", 0, "LS-1", "2024-03-02")
        Insert("RELFBL", cols, "AU-1", 2, 210, 0, "M-100", "Bohrer", 2, "LS-1", "2024-03-02")

        Dim note As New Lieferschein.Lieferschein(Cs)
        ' The delivery note is looked up by BELEGNRLIEF "LS-1", and Auftragsnummer comes back from
        ' its ANR.
        Assert.True(note.Load("LS-1"))
        Assert.Equal("Kunde GmbH", note.Kundenbezeichnung)
        Assert.Equal("AU-1", note.Auftragsnummer)
        ' Of the two rows, only IPOS 2 is expected as a position; the IPOS 1 row supplies the
        ' customer name.
        Assert.Equal(1, note.Positionen.Count)
        Assert.Equal("M-100", note.Positionen(0).MNR)
    End Sub

    <Fact>
    Public Sub CompanyIsReadByCustomerNumber()
        Insert("RELFIRMA", "FIRMANR,NAME,SUCHBEGRIFF,BIC,SPRACHKNZ", "K-1", "Kunde GmbH", "KUNDE", "GENODEF1XXX", "E")

        Dim company As New Firma.Firma(Cs)
        Assert.True(company.Load("K-1"))
        Assert.Equal("Kunde GmbH", company.Name)
        Assert.Equal("GENODEF1XXX", company.BIC)
        Assert.Equal("E", company.Sprachkennzeichen)
        ' An unknown FIRMANR gives False.
        Assert.False(company.Load("K-9"))
    End Sub

    <Fact>
    Public Sub ContactIsReadWithAddressAndCommunication()
        ' RELADRESSE links the address number A-1 to the postal address AN-1, the person P-1 and
        ' the company K-1. The two RELKOMM rows hang off A-1 with different KOMART values.
        Insert("RELADRESSE", "ADRESSENR,ANSCHRIFTNR,PERSONNR,FIRMANR", "A-1", "AN-1", "P-1", "K-1")
        Insert("RELANSCH", "ANSCHRIFTNR,NAME1,STRASSE,PLZORT,ORT,STAAT", "AN-1", "Kunde GmbH", "Hauptstr. 1", "12345", "Musterstadt", "Deutschland")
        Insert("RELPERSON", "PERSONNR,VORNAME,NAME,SPRACHKNZ,SEX,ANREDE", "P-1", "Erika", "Muster", "D", 2, "Frau")
        Insert("RELKOMM", "ADRESSENR,NUMMER,KOMART", "A-1", "erika@kunde.example", 4)
        Insert("RELKOMM", "ADRESSENR,NUMMER,KOMART", "A-1", "+49 30 1234", 1)

        Dim contact As New Kommunikation.Ansprechpartner(Cs)
        ' Load takes the ADRESSENR, and the person, postal address and communication details are
        ' reached through the RELADRESSE row.
        Assert.True(contact.Load("A-1"))
        Assert.Equal("Erika", contact.Name)
        Assert.Equal("Muster", contact.Nachname)
        Assert.Equal(Kommunikation.KommunikationDefinition.Geschlecht.Female, contact.Geschlecht)
        Assert.Equal("K-1", contact.Anschrift.FirmaNr)
        ' The address text is NAME1, STRASSE, PLZORT and ORT joined by a space, then STAAT, each
        ' line ending in vbCrLf.
        Assert.Equal("Kunde GmbH" & vbCrLf & "Hauptstr. 1" & vbCrLf & "12345 Musterstadt" & vbCrLf & "Deutschland" & vbCrLf,
                     contact.Anschrift.AnschriftErstellen())
        ' The e-mail address and the phone number are expected to be told apart by their KOMART
        ' values.
        Assert.Equal("erika@kunde.example", contact.KomDetails.EmailAdresse)
        Assert.Equal("+49 30 1234", contact.KomDetails.TelefonNr)
    End Sub

    <Fact>
    Public Sub DeviceFileIsReadBySerialNumber()
        Insert("RELCAM", "CAMID,CREATEDATE,VALIDFROM,STATUS,CUSTOMERNR,WARRANTYUNTIL,SERVICELOCATION", "CAM-1", "2024-01-05 08:00:00", "2024-01-01", 1, "K-1", "2026-01-01", "Werk")
        ' Both RELCAMPOS rows belong to CAM-1. MNR and KTXT are expected from the IBSTRUCTLEVEL 0
        ' row, not from the level 1 row.
        Insert("RELCAMPOS", "CAMID,IBSTRUCTLEVEL,RESOURCENO,KTXT", "CAM-1", 0, "M-100", "Bohrer")
        Insert("RELCAMPOS", "CAMID,IBSTRUCTLEVEL,RESOURCENO,KTXT", "CAM-1", 1, "T-2", "Einzelteil")

        Dim device As New Geräteakte.Geräteakte(Cs)
        Assert.True(device.Load("CAM-1"))
        Assert.Equal("M-100", device.MNR)
        Assert.Equal("Bohrer", device.KTXT)
        Assert.Equal("K-1", device.Kundennummer)
        ' STATUS comes back as a Decimal.
        Assert.Equal(1D, device.Status)
        ' The creation date keeps its time of day, and WARRANTYUNTIL becomes GarantieBis.
        Assert.Equal(New Date(2024, 1, 5, 8, 0, 0), device.Erstellungsdatum)
        Assert.Equal(New Date(2026, 1, 1), device.GarantieBis)
        Assert.False(device.Load("CAM-9"))
    End Sub

    <Fact>
    Public Sub StockItemIsReadBySerialNumberLeavingArchivedOut()
        ' Both stock items share ITEMNO M-100. SN-1 has ARCHIVESTATUS 0 and PUTOR_ORDERTYPE 3;
        ' SN-2 has ARCHIVESTATUS 1.
        Insert("RELWMSSTOCKITEM", "SERIALNO,EXTSERIALNO,ITEMNO,PUTOR_ORDERNO,PUTOR_ORDERTYPE,ARCHIVESTATUS", "SN-1", "EX-1", "M-100", "FA-1", 3, 0)
        Insert("RELWMSSTOCKITEM", "SERIALNO,EXTSERIALNO,ITEMNO,PUTOR_ORDERNO,PUTOR_ORDERTYPE,ARCHIVESTATUS", "SN-2", "EX-2", "M-100", "SA-1", 101, 1)

        Dim item As New Lager.LagerteilbestandsatzBase(Cs)
        Assert.True(item.Load("SN-1"))
        Assert.Equal("M-100", item.MNR)
        Assert.Equal("FA-1", item.Auftragsnummer)
        ' The test expects PUTOR_ORDERTYPE 3 to be read as Fertigungsauftrag.
        Assert.Equal(Lager.LagerteilbestandsatzDefinition.Auftragstyp.Fertigungsauftrag, item.Auftragstyp)
        ' SN-2 exists but is archived, so Load reports it as not found.
        Assert.False(item.Load("SN-2"))
    End Sub

    <Fact>
    Public Sub ProductionOrderBuildsHeaderOperationsAndMaterial()
        Dim cols = "ANR,IPOS,SAEXT,MNR,KTXT,ZUST,ZDESC,ME,MENG_1,ANRWS"
        ' SAEXT marks each row's role: H for the header, A for the operation at IPOS 10 and M for
        ' the material at IPOS 20.
        Insert("RELDB", cols, "FA-1", 0, "H", "M-100", "Bohrer", 30, "in Arbeit", "ST", 5, 30)
        Insert("RELDB", cols, "FA-1", 10, "A", "AG-10", "Drehen", 30, "offen", "ST", 1, 30)
        Insert("RELDB", cols, "FA-1", 20, "M", "R-1", "Rohling", 30, "offen", "ST", 1, 30)

        Dim production As New fertigungsauftrag.FertigungsAuftragBase(Cs)
        Assert.True(production.Load("FA-1"))
        Assert.Equal("M-100", production.MNR)
        ' Menge comes back as the string "5" from MENG_1 of the header row.
        Assert.Equal("5", production.Menge)
        ' ZDESC "in Arbeit" is expected back with an upper-case first letter.
        Assert.Equal("In Arbeit", production.Status)
        Dim steps = production.FertigungsSchritte
        Assert.Equal("Drehen", steps.Arbeitsgänge(0).ArbeitsgangBemerkung)
        Assert.Equal("R-1", steps.Material(0).MaterialNr)
        ' The material row is expected to point at the ID of the operation before it.
        Assert.Equal(steps.Arbeitsgänge(0).ArbeitsgangID, steps.Material(0).fk_ArbeitsgangID)
    End Sub

    <Fact>
    Public Sub StatisticsAreReadByRecordType()
        Dim cols = "IK,CID,Satzart,Datenfelder_1,Datum,Tage_1,Monate_1"
        ' The two rows differ in Satzart: AA and AAM.
        Insert("RELES", cols, 1, 2, "AA", "M-100", "2024-01-01", 1.5, 3)
        Insert("RELES", cols, 2, 2, "AAM", "M-100", "2024-01-01", 9, 9)

        Dim list = New Statistik.Statistik(Cs).GetStatistikBySatzart(Statistik.StatistikDefinitionen.StatistikSatzarten.AA)
        ' Only the AA row is returned, so AAM is not caught by a prefix match on AA.
        Dim record = Assert.Single(list)
        Assert.Equal(1, record.IK)
        Assert.Equal(Statistik.StatistikDefinitionen.StatistikSatzarten.AA, record.Satzart)
        Assert.Equal("M-100", record.Datenfelder_1)
        Assert.Equal(1.5, record.Tage_1)
        Assert.Equal(3.0, record.Monate_1)
        ' A record type with no rows gives Nothing, not an empty list.
        Assert.Null(New Statistik.Statistik(Cs).GetStatistikBySatzart(Statistik.StatistikDefinitionen.StatistikSatzarten.ABAK))
    End Sub

    <Fact>
    Public Sub MailboxEntriesAreReadFromADateOn()
        Dim cols = "IK,CREATEDATE,MAILNR,ADRNAME,ABSNAME,STATUS,DATUM,MAILTEXT"
        ' One entry was created on 2024-03-01 and the other on 2024-02-01.
        Insert("RELMB", cols, 1, "2024-03-01 10:00:00", 14, "vertrieb", "mm", 0, "2024-03-01", "Bitte Angebot senden")
        Insert("RELMB", cols, 2, "2024-02-01 09:00:00", 14, "vertrieb", "mm", 0, "2024-02-01", "Alt")

        Dim mailbox As New Mailbox.Mailbox(Cs)
        ' Loading from 2024-02-15 keeps only the entry created after that date.
        Assert.True(mailbox.Load(New Date(2024, 2, 15)))
        Dim entry = Assert.Single(mailbox.tblMailbox)
        ' IK is read as a Long.
        Assert.Equal(1L, entry.IK)
        Assert.Equal("Bitte Angebot senden", entry.MAILTEXT)
    End Sub

End Class
