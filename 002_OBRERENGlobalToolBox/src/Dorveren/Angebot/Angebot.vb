' Loads an offer by offer number or by offer document number and exposes its header data
' (customer, document numbers and dates, net totals, overall discount) and four contact addresses
' as bindable read-only properties. The base class fills Positionen with the offer's rows.
' FillFields then reads the header values from the first row and derives the discount as a
' percentage of the positions' net sum. It loads the four Ansprechpartner objects from the address
' numbers and removes that first row, so that Positionen holds only positions. Every header change
' goes through a private i_ setter, which raises PropertyChanged under the public property name.
Imports System.ComponentModel
Imports OBREREN.[Global].ToolBox.Dorveren.Kommunikation

Namespace Dorveren.Angebot
    Public Class Angebot
        Inherits AngebotBase
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Raised once for each header property set through an i_ setter, including resets in
        ''' ClearMe.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Passes the public property name, not the i_ name, so bindings to the read-only
        ''' properties refresh.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

#Region "Eigenschaften"
        ''' <summary>
        ''' The constructor creates these four contacts once, and each load reloads or clears them
        ''' in place. References that callers take from the Anschrift properties therefore stay
        ''' current across loads.
        ''' </summary>
        Public _AnschriftAuftrag As Ansprechpartner
        Public _AnschriftAngebot As Ansprechpartner
        Public _AnschriftRechnung As Ansprechpartner
        Public _AnschriftLieferschein As Ansprechpartner

        Public ReadOnly Property AnschriftAuftrag As Ansprechpartner
            Get
                Return _AnschriftAuftrag
            End Get
        End Property
        Public ReadOnly Property AnschriftAngebot As Ansprechpartner
            Get
                Return _AnschriftAngebot
            End Get
        End Property
        Public ReadOnly Property AnschriftRechnung As Ansprechpartner
            Get
                Return _AnschriftRechnung
            End Get
        End Property
        Public ReadOnly Property AnschriftLieferschein As Ansprechpartner
            Get
                Return _AnschriftLieferschein
            End Get
        End Property

        ''' <summary>
        ''' Every header value follows one pattern: a backing field, a public read-only property,
        ''' and a private i_ property whose setter stores the value and raises PropertyChanged.
        ''' </summary>
        Private _strKundennummer As String = ""
        Public ReadOnly Property Kundennummer As String
            Get
                Return _strKundennummer
            End Get
        End Property
        ''' <summary>
        ''' The setter raises the event without comparing old and new values. A load therefore
        ''' notifies each field once in ClearMe and again when FillFields sets it.
        ''' </summary>
        Private Property i_Kundennummer As String
            Get
                Return _strKundennummer
            End Get
            Set(value As String)
                _strKundennummer = value
                NotifyPropertyChanged("Kundennummer")
            End Set
        End Property
        Private _strKundenbezeichnung As String = ""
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
        Private _strAngebotsnummer As String = ""
        Public ReadOnly Property Angebotsnummer As String
            Get
                Return _strAngebotsnummer
            End Get
        End Property
        Private Property i_Angebotsnummer As String
            Get
                Return _strAngebotsnummer
            End Get
            Set(value As String)
                _strAngebotsnummer = value
                NotifyPropertyChanged("Angebotsnummer")
            End Set
        End Property
        Private _strBelegnummerAnfrage As String = ""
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
        Private _strBelegnummerAngebot As String = ""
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
        Private _strBelegnummerAuftrag As String = ""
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
        Private _strBelegnummerLieferschein As String = ""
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
        Private _strBelegnummerBestellung As String = ""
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
        ''' <summary>
        ''' Dates are kept as strings, in whatever form the row value takes when it is converted on
        ''' assignment.
        ''' </summary>
        Private _strBelegdatumAnfrage As String = ""
        Public ReadOnly Property BelegdatumAnfrage As String
            Get
                Return _strBelegdatumAnfrage
            End Get
        End Property
        Private Property i_BelegdatumAnfrage As String
            Get
                Return _strBelegdatumAnfrage
            End Get
            Set(value As String)
                _strBelegdatumAnfrage = value
                NotifyPropertyChanged("BelegdatumAnfrage")
            End Set
        End Property
        Private _strBelegdatumAngebot As String = ""
        Public ReadOnly Property BelegdatumAngebot As String
            Get
                Return _strBelegdatumAngebot
            End Get
        End Property
        Private Property i_BelegdatumAngebot As String
            Get
                Return _strBelegdatumAngebot
            End Get
            Set(value As String)
                _strBelegdatumAngebot = value
                NotifyPropertyChanged("BelegdatumAngebot")
            End Set
        End Property
        Private _strBelegdatumAuftrag As String = ""
        Public ReadOnly Property BelegdatumAuftrag As String
            Get
                Return _strBelegdatumAuftrag
            End Get
        End Property
        Private Property i_BelegdatumAuftrag As String
            Get
                Return _strBelegdatumAuftrag
            End Get
            Set(value As String)
                _strBelegdatumAuftrag = value
                NotifyPropertyChanged("BelegdatumAuftrag")
            End Set
        End Property
        Private _strBelegdatumLieferschein As String = ""
        Public ReadOnly Property BelegdatumLieferschein As String
            Get
                Return _strBelegdatumLieferschein
            End Get
        End Property
        Private Property i_BelegdatumLieferschein As String
            Get
                Return _strBelegdatumLieferschein
            End Get
            Set(value As String)
                _strBelegdatumLieferschein = value
                NotifyPropertyChanged("BelegdatumLieferschein")
            End Set
        End Property
        Private _strBelegdatumBestellung As String = ""
        Public ReadOnly Property BelegdatumBestellung As String
            Get
                Return _strBelegdatumBestellung
            End Get
        End Property
        Private Property i_BelegdatumBestellung As String
            Get
                Return _strBelegdatumBestellung
            End Get
            Set(value As String)
                _strBelegdatumBestellung = value
                NotifyPropertyChanged("BelegdatumBestellung")
            End Set
        End Property
        ''' <summary>
        ''' Taken from NETTO1 of the header row; NettoGesamtMitAufwendungen comes from NETTO2.
        ''' </summary>
        Private _dNettoGesamtOhneAufwendungen As Double = 0.0
        Public ReadOnly Property NettoGesamtOhneAufwendungen As Double
            Get
                Return _dNettoGesamtOhneAufwendungen
            End Get
        End Property
        Private Property i_NettoGesamtOhneAufwendungen As Double
            Get
                Return _dNettoGesamtOhneAufwendungen
            End Get
            Set(value As Double)
                _dNettoGesamtOhneAufwendungen = value
                NotifyPropertyChanged("NettoGesamtOhneAufwendungen")
            End Set
        End Property
        Private _dNettoGesamtMitAufwendungen As Double = 0.0
        Public ReadOnly Property NettoGesamtMitAufwendungen As Double
            Get
                Return _dNettoGesamtMitAufwendungen
            End Get
        End Property
        Private Property i_NettoGesamtMitAufwendungen As Double
            Get
                Return _dNettoGesamtMitAufwendungen
            End Get
            Set(value As Double)
                _dNettoGesamtMitAufwendungen = value
                NotifyPropertyChanged("NettoGesamtMitAufwendungen")
            End Set
        End Property
        ''' <summary>
        ''' Absolute discount amount from the header row's RABSUM. FillFields relates it to the
        ''' position net sum to get FixRabattUeberAllePosInProzent.
        ''' </summary>
        Private _dFixRabattUeberAllePos As Double = 0.0
        Public ReadOnly Property FixRabattUeberAllePos As Double
            Get
                Return _dFixRabattUeberAllePos
            End Get
        End Property
        Private Property i_FixRabattUeberAllePos As Double
            Get
                Return _dFixRabattUeberAllePos
            End Get
            Set(value As Double)
                _dFixRabattUeberAllePos = value
                NotifyPropertyChanged("FixRabattUeberAllePos")
            End Set
        End Property
        ''' <summary>
        ''' Set only in FillFields, as a rounded whole-number percentage, or 0 when the position net
        ''' sum is zero.
        ''' </summary>
        Private _dFixRabattUeberAllePosInProzent As Double = 0.0
        Public ReadOnly Property FixRabattUeberAllePosInProzent As Double
            Get
                Return _dFixRabattUeberAllePosInProzent
            End Get
        End Property
        Private Property i_FixRabattUeberAllePosInProzent As Double
            Get
                Return _dFixRabattUeberAllePosInProzent
            End Get
            Set(value As Double)
                _dFixRabattUeberAllePosInProzent = value
                NotifyPropertyChanged("FixRabattUeberAllePosInProzent")
            End Set
        End Property

#End Region
        ''' <summary>
        ''' All four contacts share the offer's connection string, so they read from the same
        ''' database.
        ''' </summary>
        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)
            _AnschriftAuftrag = New Ansprechpartner(ConnectionString)
            _AnschriftAngebot = New Ansprechpartner(ConnectionString)
            _AnschriftRechnung = New Ansprechpartner(ConnectionString)
            _AnschriftLieferschein = New Ansprechpartner(ConnectionString)
        End Sub

        ''' <summary>
        ''' Returns False when the base query finds no rows. Exceptions wrapped by the base Load
        ''' propagate to the caller. Through an AngebotBase reference only the base Load runs, so
        ''' the header and contacts are not filled.
        ''' </summary>
        Public Overloads Function Load(AngebotNr As String) As Boolean
            Dim blnResults As Boolean = False

            ' The base Load returns False on an empty result. This ensures that FillFields, which
            ' reads Rows(0), runs only when at least one row exists.
            If MyBase.Load(AngebotNr) = False Then
                blnResults = False
            Else
                ' FillFields returns True whenever it completes, so a False result here can only
                ' come from the base load.
                If Not FillFields() Then
                    blnResults = False
                Else
                    blnResults = True
                End If
            End If
            Return blnResults
        End Function

        ''' <summary>
        ''' Same flow as Load, but the base query selects rows by BELEGNRANG instead of ANR.
        ''' </summary>
        Public Overloads Function LoadBelegNr(Belegnummer As String) As Boolean
            Dim blnResults As Boolean = False

            If MyBase.LoadBelegNr(Belegnummer) = False Then
                blnResults = False
            Else
                If Not FillFields() Then
                    blnResults = False
                Else
                    blnResults = True
                End If
            End If
            Return blnResults
        End Function


        ''' <summary>
        ''' Expects Positionen ordered so that the first row carries the header data, which the base
        ''' query's IPOS order provides. It reads the header values and computes the discount
        ''' percentage from rows 1 onward. It then loads the contacts and removes row 0. Calling it
        ''' twice on the same table would treat the first position as the header.
        ''' </summary>
        Private Function FillFields() As Boolean
            Dim blnResults As Boolean = False
            ' Resetting first means header columns that are null in this row end up empty or zero
            ' instead of keeping values from an earlier load.
            ClearMe()

            With Positionen
                ' Each value is copied only when the column is not DBNull; the assignment converts
                ' the row object to the property's type.
                If Not IsDBNull(.Rows(0)!MNR) Then i_Kundennummer = .Rows(0)!MNR
                If Not IsDBNull(.Rows(0)!KTXT) Then i_Kundenbezeichnung = .Rows(0)!KTXT
                If Not IsDBNull(.Rows(0)!ANR) Then i_Angebotsnummer = .Rows(0)!ANR
                If Not IsDBNull(.Rows(0)!BELEGNRANFR) Then i_BelegnummerAnfrage = .Rows(0)!BELEGNRANFR
                If Not IsDBNull(.Rows(0)!BELEGNRANG) Then i_BelegnummerAngebot = .Rows(0)!BELEGNRANG
                If Not IsDBNull(.Rows(0)!BELEGNRAUFT) Then i_BelegnummerAuftrag = .Rows(0)!BELEGNRAUFT
                If Not IsDBNull(.Rows(0)!BELEGNRLIEF) Then i_BelegnummerLieferschein = .Rows(0)!BELEGNRLIEF
                If Not IsDBNull(.Rows(0)!BELEGNRBEST) Then i_BelegnummerBestellung = .Rows(0)!BELEGNRBEST
                If Not IsDBNull(.Rows(0)!BELEGDATANFR) Then i_BelegdatumAnfrage = .Rows(0)!BELEGDATANFR
                If Not IsDBNull(.Rows(0)!BELEGDATANG) Then i_BelegdatumAngebot = .Rows(0)!BELEGDATANG
                If Not IsDBNull(.Rows(0)!BELEGDATAUFT) Then i_BelegdatumAuftrag = .Rows(0)!BELEGDATAUFT
                If Not IsDBNull(.Rows(0)!BELEGDATLIEF) Then i_BelegdatumLieferschein = .Rows(0)!BELEGDATLIEF
                If Not IsDBNull(.Rows(0)!BELEGDATBEST) Then i_BelegdatumBestellung = .Rows(0)!BELEGDATBEST

                ' NETTO1 and NETTO2 are converted to Double on assignment; a value that cannot be
                ' converted throws out of FillFields.
                If Not IsDBNull(.Rows(0)!NETTO1) Then i_NettoGesamtOhneAufwendungen = .Rows(0)!NETTO1
                If Not IsDBNull(.Rows(0)!NETTO2) Then i_NettoGesamtMitAufwendungen = .Rows(0)!NETTO2

                If Not IsDBNull(.Rows(0)!RABSUM) Then i_FixRabattUeberAllePos = .Rows(0)!RABSUM

                Dim SumNetto1 As Double = 0.0
                ' Starts at 1 to skip the header row. Only position rows contribute to the net
                ' sum.
                For i As Integer = 1 To .Rows.Count - 1
                    If Not IsDBNull(.Rows(i)!NETTO1) Then
                        ' Rows with a null SoKnz27, or with SoKnz27 true, are left out of the sum.
                        ' Only rows flagged false count.
                        If Not IsDBNull(.Rows(i)!SoKnz27) Then
                            If Not CBool(.Rows(i)!SoKnz27) Then
                                SumNetto1 += CDbl(.Rows(i)!NETTO1)
                            End If
                        End If
                    End If
                Next

                ' Example: RABSUM 50 and position NETTO1 values 600 and 400 give 50*100/1000 = 5.
                ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2. The zero check
                ' avoids dividing by zero when no position qualifies.
                If SumNetto1 <> 0.0 Then
                    i_FixRabattUeberAllePosInProzent = Math.Round(((i_FixRabattUeberAllePos * 100) / SumNetto1), 0)
                Else
                    i_FixRabattUeberAllePosInProzent = 0.0
                End If

                'Anschriften
                If Not .Rows(0).IsNull("ADRNR0") Then _AnschriftAngebot.Load(.Rows(0)!ADRNR0) Else _AnschriftAngebot.Clear()
                ' ADRNR1 to ADRNR3 feed AnschriftAuftrag, AnschriftLieferschein and
                ' AnschriftRechnung, after ADRNR0 for AnschriftAngebot above. A null number clears
                ' that contact.
                If Not .Rows(0).IsNull("ADRNR1") Then _AnschriftAuftrag.Load(.Rows(0)!ADRNR1) Else _AnschriftAuftrag.Clear()
                If Not .Rows(0).IsNull("ADRNR2") Then _AnschriftLieferschein.Load(.Rows(0)!ADRNR2) Else _AnschriftLieferschein.Clear()
                If Not .Rows(0).IsNull("ADRNR3") Then _AnschriftRechnung.Load(.Rows(0)!ADRNR3) Else _AnschriftRechnung.Clear()

                'Aktuelle Zeile löschen, da diese nur Stammdaten beinhaltet
                .Rows.RemoveAt(0)
            End With

            ' Any failure above surfaces as an exception, so reaching this point always returns
            ' True.
            blnResults = True
            Return blnResults
        End Function
        ''' <summary>
        ''' Overloads hides AngebotBase.Clear; through a base reference only the positions are
        ''' cleared.
        ''' </summary>
        Public Overloads Sub Clear()
            ' The base Clear empties Positionen, and ClearMe then resets the header and notifies
            ' listeners.
            MyBase.Clear()
            ClearMe()
            ' FillFields clears contacts through Ansprechpartner's own Clear, whereas these calls
            ' go through AnsprechpartnerBase.
            CType(_AnschriftAngebot, AnsprechpartnerBase).Clear()
            CType(_AnschriftAuftrag, AnsprechpartnerBase).Clear()
            CType(_AnschriftLieferschein, AnsprechpartnerBase).Clear()
            CType(_AnschriftRechnung, AnsprechpartnerBase).Clear()
        End Sub
        ''' <summary>
        ''' Resets the header values, raising PropertyChanged for each one.
        ''' </summary>
        Private Sub ClearMe()
            ' FixRabattUeberAllePosInProzent is not among these values; FillFields sets it
            ' separately.
            i_Kundennummer = ""
            i_Kundenbezeichnung = ""
            i_Angebotsnummer = ""
            i_BelegnummerAnfrage = ""
            i_BelegnummerAngebot = ""
            i_BelegnummerAuftrag = ""
            i_BelegnummerLieferschein = ""
            i_BelegnummerBestellung = ""
            i_BelegdatumAnfrage = ""
            i_BelegdatumAngebot = ""
            i_BelegdatumAuftrag = ""
            i_BelegdatumLieferschein = ""
            i_BelegdatumBestellung = ""
            i_NettoGesamtOhneAufwendungen = 0.0
            i_NettoGesamtMitAufwendungen = 0.0
            i_FixRabattUeberAllePos = 0.0
        End Sub
    End Class
End Namespace
