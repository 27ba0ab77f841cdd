' Loads an order's lines from the DORVEREN.RELGB table over ODBC and exposes the order header with
' change notification. BestellungBase runs the query and fills a typed table with every matching
' line, ordered by IPOS. Bestellung calls that load, then FillFields copies the first row's
' customer, document numbers, dates, clerk and four address numbers into read-only properties and
' removes that row from the table. Header values are written through private setters that raise
' PropertyChanged under the public property name. The four Ansprechpartner objects share the
' order's connection string and are loaded or cleared again on each successful load.
Option Explicit On
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Odbc
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Dorveren.Bestellung
    ''' <summary>
    ''' Adds the header and the four addresses to the line table kept by BestellungBase; callers
    ''' read values through the public read-only properties and change them only by loading or
    ''' clearing.
    ''' </summary>
    Public Class Bestellung

        Inherits BestellungBase
        Implements INotifyPropertyChanged
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Each private setter passes the name of the matching public read-only property, so a
        ''' bound view refreshes that property even though the write went through the private one.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

#Region "Vairablen Deklaration"
        ''' <summary>
        ''' Created in the constructor, so after construction they are not Nothing unless a derived
        ''' class replaces them; FillFields loads or clears each one from its own ADRNR column.
        ''' </summary>
        Protected _AnschriftBestellung As Kommunikation.Ansprechpartner
        Protected _AnschriftAngebot As Kommunikation.Ansprechpartner
        Protected _AnschriftRechnung As Kommunikation.Ansprechpartner
        Protected _AnschriftLieferschein As Kommunikation.Ansprechpartner
        Private _strKundennummer As String = ""
        Private _strSachbearbeiter As String = ""
        Private _strKundenbezeichnung As String = ""
        Private _strAuftragsnummer As String = ""
        ''' <summary>
        ''' Mirrors BelegdatumBestellung; it is written directly in FillFields and ClearMe, so
        ''' BELEGDATBEST never raises PropertyChanged.
        ''' </summary>
        Private _dtBELEGDATBEST As DateTime
        ''' <summary>
        ''' Mirrors BelegdatumAuftrag in the same way and for the same reason as the field above.
        ''' </summary>
        Private _dtBELEGDATAUFT As DateTime
        Private _strBelegnummerAnfrage As String = ""
        Private _strBelegnummerAngebot As String = ""
        Private _strBelegnummerAuftrag As String = ""
        Private _strBelegnummerLieferschein As String = ""
        Private _strBelegnummerBestellung As String = ""
        ''' <summary>
        ''' These hold DateTime values; ClearMe sets them to DateTime.MinValue, which remains when
        ''' the row has no date for that document.
        ''' </summary>
        Private _strBelegdatumAnfrage As DateTime
        Private _strBelegdatumAngebot As DateTime
        Private _strBelegdatumAuftrag As DateTime
        Private _strBelegdatumLieferschein As DateTime
        Private _strBelegdatumBestellung As DateTime
#End Region

#Region "Properties"
        Public ReadOnly Property AnschriftBestellung As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftBestellung
            End Get
        End Property
        Public ReadOnly Property AnschriftAngebot As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftAngebot
            End Get
        End Property
        Public ReadOnly Property AnschriftRechnung As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftRechnung
            End Get
        End Property
        Public ReadOnly Property AnschriftLieferschein As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftLieferschein
            End Get
        End Property

        Public ReadOnly Property Kundennummer As String
            Get
                Return _strKundennummer
            End Get

        End Property
        Public ReadOnly Property Sachbearbeiter As String
            Get
                Return _strSachbearbeiter
            End Get
        End Property

        ''' <summary>
        ''' Write-only: the public Sachbearbeiter property is the read side, and FillFields and
        ''' ClearMe are its only writers here.
        ''' </summary>
        Private WriteOnly Property i_Sachbearbeiter As String
            Set(value As String)
                _strSachbearbeiter = value
                NotifyPropertyChanged("Sachbearbeiter")

            End Set
        End Property
        Private Property i_Kundennummer As String
            Get
                Return _strKundennummer

            End Get
            Set(value As String)
                _strKundennummer = value
                NotifyPropertyChanged("Kundennummer")

            End Set
        End Property
        Public ReadOnly Property Kundenbezeichnung As String
            Get
                Return _strKundenbezeichnung

            End Get
        End Property
        Private Property i_Kundenbezeichnung As String
            Get
                Return _strKundenbezeichnung

            End Get
            Set(value As String)
                _strKundenbezeichnung = value
                NotifyPropertyChanged("Kundenbezeichnung")

            End Set
        End Property

        Public ReadOnly Property Auftragsnummer As String
            Get
                Return _strAuftragsnummer

            End Get
        End Property
        Private Property i_Auftragsnummer As String
            Get
                Return _strAuftragsnummer

            End Get
            Set(value As String)
                _strAuftragsnummer = value
                NotifyPropertyChanged("Auftragsnummer")

            End Set
        End Property
        ''' <summary>
        ''' Read-only with no setter of its own, so a change to this value is signalled only through
        ''' the BelegdatumBestellung notification raised alongside it.
        ''' </summary>
        Public ReadOnly Property BELEGDATBEST As Date
            Get
                Return _dtBELEGDATBEST
            End Get
        End Property
        Public ReadOnly Property BELEGDATAUFT As Date
            Get
                Return _dtBELEGDATAUFT
            End Get
        End Property
        Public ReadOnly Property BelegnummerAnfrage As String
            Get
                Return _strBelegnummerAnfrage

            End Get
        End Property
        Private Property i_BelegnummerAnfrage As String
            Get
                Return _strBelegnummerAnfrage

            End Get

            Set(value As String)

                _strBelegnummerAnfrage = value
                NotifyPropertyChanged("BelegnummerAnfrage")

            End Set
        End Property
        Public ReadOnly Property BelegnummerAngebot As String
            Get
                Return _strBelegnummerAngebot

            End Get
        End Property
        Private Property i_BelegnummerAngebot As String
            Get
                Return _strBelegnummerAngebot

            End Get

            Set(value As String)
                _strBelegnummerAngebot = value
                NotifyPropertyChanged("BelegnummerAngebot")
            End Set
        End Property
        Public ReadOnly Property BelegnummerAuftrag As String
            Get
                Return _strBelegnummerAuftrag

            End Get
        End Property
        Private Property i_BelegnummerAuftrag As String
            Get
                Return _strBelegnummerAuftrag

            End Get

            Set(value As String)
                _strBelegnummerAuftrag = value
                NotifyPropertyChanged("BelegnummerAuftrag")
            End Set
        End Property
        Public ReadOnly Property BelegnummerLieferschein As String
            Get
                Return _strBelegnummerLieferschein

            End Get
        End Property
        Private Property i_BelegnummerLieferschein As String
            Get
                Return _strBelegnummerLieferschein

            End Get

            Set(value As String)
                _strBelegnummerLieferschein = value
                NotifyPropertyChanged("BelegnummerLieferschein")
            End Set
        End Property
        Public ReadOnly Property BelegnummerBestellung As String
            Get
                Return _strBelegnummerBestellung

            End Get
        End Property
        Private Property i_BelegnummerBestellung As String
            Get
                Return _strBelegnummerBestellung

            End Get

            Set(value As String)
                _strBelegnummerBestellung = value
                NotifyPropertyChanged("BelegnummerBestellung")
            End Set
        End Property
        Public ReadOnly Property BelegdatumAnfrage As Date
            Get
                Return _strBelegdatumAnfrage

            End Get
        End Property
        Private Property i_BelegdatumAnfrage As Date
            Get
                Return _strBelegdatumAnfrage

            End Get

            Set(value As Date)
                _strBelegdatumAnfrage = value
                NotifyPropertyChanged("BelegdatumAnfrage")
            End Set
        End Property
        Public ReadOnly Property BelegdatumAngebot As Date
            Get
                Return _strBelegdatumAngebot

            End Get
        End Property

        Private Property i_BelegdatumAngebot As Date
            Get
                Return _strBelegdatumAngebot

            End Get

            Set(value As Date)
                _strBelegdatumAngebot = value
                NotifyPropertyChanged("BelegdatumAngebot")
            End Set
        End Property
        Public ReadOnly Property BelegdatumAuftrag As Date
            Get
                Return _strBelegdatumAuftrag

            End Get
        End Property
        Private Property i_BelegdatumAuftrag As Date
            Get
                Return _strBelegdatumAuftrag

            End Get
            Set(value As Date)
                _strBelegdatumAuftrag = value
                NotifyPropertyChanged("BelegdatumAuftrag")
            End Set
        End Property
        Public ReadOnly Property BelegdatumLieferschein As Date
            Get
                Return _strBelegdatumLieferschein

            End Get
        End Property
        Private Property i_BelegdatumLieferschein As Date
            Get
                Return _strBelegdatumLieferschein

            End Get


            Set(value As Date)
                _strBelegdatumLieferschein = value
                NotifyPropertyChanged("BelegdatumLieferschein")
            End Set
        End Property
        Public ReadOnly Property BelegdatumBestellung As Date
            Get
                Return _strBelegdatumBestellung

            End Get
        End Property

        Private Property i_BelegdatumBestellung As Date
            Get
                Return _strBelegdatumBestellung
            End Get

            Set(value As Date)
                _strBelegdatumBestellung = value
                NotifyPropertyChanged("BelegdatumBestellung")
            End Set
        End Property
#End Region
        ''' <summary>
        ''' The base keeps the connection string for its query; each address object gets the same
        ''' string, so all lookups for one order go to the same database.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)

            MyBase.New(ConnectionString)
            _AnschriftBestellung = New Kommunikation.Ansprechpartner(ConnectionString)

            _AnschriftAngebot = New Kommunikation.Ansprechpartner(ConnectionString)

            _AnschriftRechnung = New Kommunikation.Ansprechpartner(ConnectionString)

            _AnschriftLieferschein = New Kommunikation.Ansprechpartner(ConnectionString)

        End Sub
        ''' <summary>
        ''' Lädt eine Bestellung auf Basis der Bestellungsnummer.
        ''' </summary>
        ''' <param name="BestellungNr">Bestellungsnummer zum Laden der Bestellung</param>
        Public Overloads Function Load(ByVal BestellungNr As String) As Boolean
            ' Because this Overloads has the same signature as the base Load, it hides it; a
            ' caller holding a BestellungBase reference runs only the base query and gets no
            ' header fields.
            Load = False
            ' False here means an empty number or no matching row; a database failure does not
            ' return False but arrives as the exception thrown by the base Load.
            If MyBase.Load(BestellungNr) = False Then
                Return False
            End If

            ' Runs only after at least one row was loaded, which FillFields relies on when it
            ' reads Rows(0).
            If FillFields() = False Then Return False
            Load = True
        End Function
        ''' <summary>
        ''' Loads the order by its document number, as Load does.
        ''' </summary>
        Public Overloads Function LoadBelegNr(ByVal Belegnummer As String) As Boolean
            LoadBelegNr = False
            ' The value is matched against BELEGNRBEST by the same base query, so this is the same
            ' lookup key and the same result as Load.
            If MyBase.Load(Belegnummer) = False Then Return False
            If FillFields() = False Then Return False
            Return True

        End Function
        ''' <summary>
        ''' Copies the first line of Positionen into the header fields and addresses, then removes
        ''' that line. It returns True when it reaches the end; a failed conversion or address load
        ''' leaves it by exception.
        ''' </summary>
        Private Function FillFields() As Boolean
            FillFields = False

            Dim drBestellung As dsBestellung.BestellungDataTable

            ' The header fields are reset here, so DBNull columns leave them empty.
            ClearMe()

            ' drBestellung refers to the same table instance that Positionen returns, so the
            ' RemoveAt below changes the lines the caller sees.
            drBestellung = Positionen
            If IsDBNull(drBestellung.Rows(0)("MNR")) = False Then
                ' The column value is an Object and is converted implicitly to the property's
                ' String type here and in the similar assignments below.
                i_Kundennummer = drBestellung.Rows(0)("MNR")

            End If
            If IsDBNull(drBestellung.Rows(0)("KTXT")) = False Then
                i_Kundenbezeichnung = drBestellung.Rows(0)("KTXT")

            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGNRANFR")) = False Then
                i_BelegnummerAnfrage = drBestellung.Rows(0)("BELEGNRANFR")

            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGNRANG")) = False Then
                i_BelegnummerAngebot = drBestellung.Rows(0)("BELEGNRANG")

            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGNRAUFT")) = False Then
                i_BelegnummerAuftrag = drBestellung.Rows(0)("BELEGNRAUFT")
            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGNRLIEF")) = False Then
                i_BelegnummerLieferschein = drBestellung.Rows(0)("BELEGNRLIEF")

            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGNRBEST")) = False Then
                i_BelegnummerBestellung = drBestellung.Rows(0)("BELEGNRBEST")
            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGDATANFR")) = False Then
                ' A DataRow item is checked for DBNull first; only a real value reaches the
                ' implicit conversion to Date.
                If IsNothing(drBestellung.Rows(0)("BELEGDATANFR")) = False Then
                    i_BelegdatumAnfrage = drBestellung.Rows(0)("BELEGDATANFR")
                End If

            End If

            If IsDBNull(drBestellung.Rows(0)("BELEGDATANG")) = False Then
                If IsNothing(drBestellung.Rows(0)("BELEGDATANG")) = False Then
                    i_BelegdatumAngebot = drBestellung.Rows(0)("BELEGDATANG")
                End If

            End If

            If IsDBNull(drBestellung.Rows(0)("BELEGDATAUFT")) = False Then
                If IsNothing(drBestellung.Rows(0)("BELEGDATAUFT")) = False Then

                    Try

                        ' Debug.Print only writes to the debug output in builds with DEBUG
                        ' defined; if CDate throws, a message box is shown and execution carries
                        ' on to the assignment below, which converts the value again.
                        Debug.Print(CDate(drBestellung.Rows(0)("BELEGDATAUFT")))
                        Debug.Print(drBestellung.Rows(0)("BELEGDATAUFT"))
                    Catch ex As Exception
                        MsgBox("Error Beim Debug Print")
                    End Try

                    ' The value goes through the notifying setter first and is then copied from
                    ' its getter into the mirror field, so both hold the same date.
                    i_BelegdatumAuftrag = drBestellung.Rows(0)("BELEGDATAUFT")
                    _dtBELEGDATAUFT = i_BelegdatumAuftrag

                End If
            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGDATLIEF")) = False Then
                If IsNothing(drBestellung.Rows(0)("BELEGDATLIEF")) = False Then
                    i_BelegdatumLieferschein = drBestellung.Rows(0)("BELEGDATLIEF")

                End If
            End If
            If IsDBNull(drBestellung.Rows(0)("BELEGDATBEST")) = False Then
                If IsNothing(drBestellung.Rows(0)("BELEGDATBEST")) = False Then
                    i_BelegdatumBestellung = drBestellung.Rows(0)("BELEGDATBEST")
                    ' Same pairing as for the Auftrag date: BelegdatumBestellung notifies,
                    ' BELEGDATBEST is only copied.
                    _dtBELEGDATBEST = i_BelegdatumBestellung

                End If
            End If

            ' Column to address mapping: ADRNR0 is the Angebot address, ADRNR1 Bestellung, ADRNR2
            ' Lieferschein and ADRNR3 Rechnung. A null column clears that address so the previous
            ' order's address does not remain.
            If Not drBestellung.Rows(0).IsNull("ADRNR0") Then
                _AnschriftAngebot.Load(drBestellung.Rows(0)("ADRNR0"))
            Else
                _AnschriftAngebot.Clear()
            End If
            If Not drBestellung.Rows(0).IsNull("ADRNR1") Then
                _AnschriftBestellung.Load(drBestellung.Rows(0)("ADRNR1"))
            Else
                _AnschriftBestellung.Clear()
            End If
            If Not drBestellung.Rows(0).IsNull("ADRNR2") Then
                _AnschriftLieferschein.Load(drBestellung.Rows(0)("ADRNR2"))
            Else
                _AnschriftLieferschein.Clear()
            End If
            If Not drBestellung.Rows(0).IsNull("ADRNR3") Then
                _AnschriftRechnung.Load(drBestellung.Rows(0)("ADRNR3"))
            Else
                _AnschriftRechnung.Clear()
            End If
            ' Unlike the header fields above, this uses DataRow.IsNull, which tests for DBNull in
            ' the same way as the IsDBNull checks.
            If Not drBestellung.Rows(0).IsNull("SACHBEARBEITER") Then
                i_Sachbearbeiter = drBestellung.Rows(0)("SACHBEARBEITER")

            End If

            ' The header row leaves the table. Example: the query returns lines with IPOS 10, 20
            ' and 30; the header is read from IPOS 10, and Positionen keeps only the lines for 20
            ' and 30.
            drBestellung.Rows.RemoveAt(0)

            drBestellung = Nothing
            ' Only reached when every step above completed; the early False set at the top is
            ' never returned on a normal path.
            FillFields = True

        End Function

        ''' <summary>
        ''' Clears the order lines, the customer, document number and date fields and the four
        ''' addresses.
        ''' </summary>
        Public Overloads Sub Clear()
            ' Order: base lines first, then the header fields (each raising PropertyChanged), then
            ' the four addresses. This Overloads Sub hides the base Clear, so a BestellungBase
            ' reference clears only the lines.
            MyBase.Clear()
            ClearMe()
            ' The cast makes each call bind to Clear as it is declared on
            ' Kommunikation.AnsprechpartnerBase.
            CType(_AnschriftAngebot, Kommunikation.AnsprechpartnerBase).Clear()

            CType(_AnschriftBestellung, Kommunikation.AnsprechpartnerBase).Clear()

            CType(_AnschriftLieferschein, Kommunikation.AnsprechpartnerBase).Clear()

            CType(_AnschriftRechnung, Kommunikation.AnsprechpartnerBase).Clear()

        End Sub
        ''' <summary>
        ''' Goes through the private setters, so each string and Belegdatum field raises
        ''' PropertyChanged; FillFields therefore raises two events for a field it fills, one for
        ''' the reset and one for the new value. The two mirror dates are reset directly and raise
        ''' none.
        ''' </summary>
        Private Sub ClearMe()
            i_Kundennummer = ""
            i_Kundenbezeichnung = ""
            i_BelegnummerAnfrage = ""
            i_BelegnummerAngebot = ""
            i_BelegnummerAuftrag = ""
            i_BelegnummerLieferschein = ""
            i_BelegnummerBestellung = ""
            i_Auftragsnummer = ""
            i_BelegdatumAnfrage = DateTime.MinValue
            i_BelegdatumAngebot = DateTime.MinValue
            i_BelegdatumAuftrag = DateTime.MinValue
            i_BelegdatumLieferschein = DateTime.MinValue
            i_BelegdatumBestellung = DateTime.MinValue
            _dtBELEGDATAUFT = DateTime.MinValue
            _dtBELEGDATBEST = DateTime.MinValue
            i_Sachbearbeiter = ""
        End Sub
    End Class

    ''' <summary>
    ''' Holds the connection string and one typed table of order lines, and fills that table from
    ''' the database on Load.
    ''' </summary>
    Public Class BestellungBase
        ''' <summary>
        ''' Friend, so code anywhere in this assembly can read or change the string used by later
        ''' loads.
        ''' </summary>
        Friend _strConnectionString As String

        ''' <summary>
        ''' One table instance for the lifetime of the object; Load empties and refills it instead
        ''' of replacing it, so a reference obtained from Positionen stays attached to later loads.
        ''' </summary>
        Protected _BestellungPositionen As New dsBestellung.BestellungDataTable

        ''' <summary>
        ''' Returns the live table, not a copy: removing or editing its rows changes this object's
        ''' data, as FillFields does with the header row.
        ''' </summary>
        Public ReadOnly Property Positionen As dsBestellung.BestellungDataTable
            Get
                Return _BestellungPositionen
            End Get
        End Property

        Public Sub New(ByVal ConnectionString As String)
            _strConnectionString = ConnectionString

        End Sub

        ''' <summary>
        ''' Lädt die Bestellung auf Basis der Bestellungsnummer.
        ''' </summary>
        ''' <param name="BestellungNr">Bestellungsnummer zum Laden der Bestellung</param>
        Public Function Load(ByVal BestellungNr As String) As Boolean
            ' An empty number returns False before the rows are cleared, so the lines from a
            ' previous load stay in place.
            If BestellungNr = "" Then
                Return False
            End If
            ' Emptied before the query so that Fill does not add the new lines to those from an
            ' earlier order.
            _BestellungPositionen.Rows.Clear()

            Dim strBefehl As String
            Try
                Using Con As New OdbcConnection(_strConnectionString)

                    With Con
                        .Open()
                        ' The state check turns a connection that did not open into an
                        ' ErrorArgsException; the Catch below wraps it once more with the order
                        ' number.
                        If (.State <> ConnectionState.Open) Then Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Fehler beim Abrufen de Bestellung " & BestellungNr & " es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        ' AND binds tighter than OR, so a line matches when BELEGNRBEST equals the
                        ' number and either SAINT is not 90 or SETBEZUGRNR is 0. Example: a line
                        ' with SAINT 90 and SETBEZUGRNR 0 is returned through the second branch;
                        ' one with SAINT 90 and SETBEZUGRNR 5 is not. The AS aliases set the
                        ' result column names Fill matches against the table's columns.
                        strBefehl = "SELECT RELGB.KOMM, RELGB.ANR, RELGB.MNR, RELGB.KTXT, RELGB.SEGM2_MENG AS Menge, RELGB.BELEGNRLIEF, RELGB.BELEGNRBEST, RELGB.EXTARTNR, RELGB.EXTKTXT, RELGB.ADRNR0, RELGB.ADRNR1, 
                                    RELGB.ADRNR2, RELGB.ADRNR3, RELGB.ADRNR4, RELGB.ME, RELGB.SACHBEARBEITER, RELGB.ZDESC AS ZUSTAND, RELGB.BELEGDATBEST, RELGB.BELEGDATAUFT, RELGB.BELEGNRANFR, 
                                    RELGB.BELEGNRANG, RELGB.BELEGNRAUFT, RELGB.BELEGDATANFR, RELGB.BELEGDATANG, RELGB.BELEGDATLIEF, RELGB.SEGM2_ZART AS ZustandAB, RELGB.SEGM4_ZART AS ZustandLS, 
                                    RELGB.SEGM5_ZART AS ZustandE, RELGB.SEGM6_ZART AS ZustandRG, RELGB.SAEXT, RELGB.SAINT, RELGB.RNR
                                    FROM     DORVEREN.RELGB
                                    WHERE  (BELEGNRBEST = ?) AND (NOT (SAINT = 90)) OR
                                    (BELEGNRBEST = ?) AND (NOT (SETBEZUGRNR <> 0))
                                    ORDER BY IPOS"

                        Using Com As New OdbcCommand(strBefehl, Con)
                            ' ODBC binds ? placeholders by position, not by name, so the same
                            ' number is added twice, once for each BELEGNRBEST placeholder; the
                            ' shared parameter name has no effect on binding.
                            Com.Parameters.Add("LSNR", OdbcType.NVarChar).Value = BestellungNr
                            Com.Parameters.Add("LSNR", OdbcType.NVarChar).Value = BestellungNr
                            Using OD As New OdbcDataAdapter(Com)
                                ' Fill adds the result rows to the existing typed table in the
                                ' IPOS order given by the query, which is why FillFields treats
                                ' row 0 as the header.
                                OD.Fill(_BestellungPositionen)
                            End Using
                        End Using
                        .Close()

                    End With
                End Using
                ' Zero matching lines gives False rather than an exception; the Using blocks have
                ' already closed the connection by this point.
                If _BestellungPositionen.Rows.Count < 1 Then Return False
                Return True
            Catch ex As Exception
                ' Every failure inside the Try, including the connection-state exception, reaches
                ' callers as an ErrorArgsException carrying the original exception and the order
                ' number.
                Throw New ErrorArgsException(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Fehler beim Laden der Bestellungsnummer: " & BestellungNr)
            End Try

        End Function
        ''' <summary>
        ''' Only the lines are removed; the connection string is kept, so Load can be called again
        ''' on the same object.
        ''' </summary>
        Public Sub Clear()
            _BestellungPositionen.Rows.Clear()

        End Sub

    End Class
End Namespace
