' Reads one delivery-note record and exposes its header values as read-only, change-notifying
' properties. Load first empties the string fields, then lets the base class fill Positionen. It
' copies the non-null header columns of that table's first row into private fields through private
' i_ setters, which raise PropertyChanged. It loads four Ansprechpartner objects from the address
' numbers in the same row, then removes that row so Positionen keeps only the rows after it. The
' constructor must have created the four address objects before Load or Clear runs.
Namespace Dorveren.Lieferschein


    ''' <summary>
    ''' Each value has a read-only public property for callers and a private i_ property that is the
    ''' only write path. Each write raises PropertyChanged under the public property's name.
    ''' </summary>
    Public Class Lieferschein
        Inherits LieferscheinBase
        Implements ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' These four instances are created once in the constructor and reused afterwards. Load and
        ''' Clear refill or clear them in place instead of replacing them, so a reference taken from
        ''' a property stays current across reloads.
        ''' </summary>
        Public _AnschriftAuftrag As Kommunikation.Ansprechpartner
        Public _AnschriftAngebot As Kommunikation.Ansprechpartner
        Public _AnschriftRechnung As Kommunikation.Ansprechpartner
        Public _AnschriftLieferschein As Kommunikation.Ansprechpartner


        Public Event PropertyChanged(sender As Object, e As ComponentModel.PropertyChangedEventArgs) Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The name passed in is the public property's name, not the i_ name, so bindings to the
        ''' read-only property are told to refresh.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(info))
        End Sub


        Public ReadOnly Property AnschriftAuftrag() As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftAuftrag
            End Get
        End Property
        Public ReadOnly Property AnschriftAngebot() As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftAngebot
            End Get
        End Property
        Public ReadOnly Property AnschriftRechnung() As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftRechnung
            End Get
        End Property
        Public ReadOnly Property AnschriftLieferschein() As Kommunikation.Ansprechpartner
            Get
                Return _AnschriftLieferschein
            End Get
        End Property

        ''' <summary>
        ''' Starts as "" and is reset to "" by ClearMe, so Kundennummer never returns Nothing.
        ''' </summary>
        Private _strKundennummer As String = ""
        Public ReadOnly Property Kundennummer() As String
            Get
                Return _strKundennummer
            End Get
        End Property
        ''' <summary>
        ''' The event is raised on every assignment, even when the value is unchanged, so ClearMe
        ''' raises it on each reload.
        ''' </summary>
        Private Property i_Kundennummer() As String
            Get
                Return _strKundennummer
            End Get
            Set(value As String)
                _strKundennummer = value
                NotifyPropertyChanged("Kundennummer")
            End Set
        End Property


        Private _strKundenbezeichnung As String = ""
        Public ReadOnly Property Kundenbezeichnung() As String
            Get
                Return _strKundenbezeichnung
            End Get
        End Property
        Private Property i_Kundenbezeichnung() As String
            Get
                Return _strKundenbezeichnung
            End Get
            Set(value As String)
                _strKundenbezeichnung = value
                NotifyPropertyChanged("Kundenbezeichnung")
            End Set
        End Property


        Private _strAuftragsnummer As String = ""
        Public ReadOnly Property Auftragsnummer() As String
            Get
                Return _strAuftragsnummer
            End Get
        End Property
        Private Property i_Auftragsnummer() As String
            Get
                Return _strAuftragsnummer
            End Get
            Set(value As String)
                _strAuftragsnummer = value
                NotifyPropertyChanged("Auftragsnummer")
            End Set
        End Property


        ''' <summary>
        ''' The five Belegnummer fields follow the same pattern. Each is filled only from its own
        ''' column in Load and stays "" when that column is DBNull.
        ''' </summary>
        Private _strBelegnummerAnfrage As String = ""
        Public ReadOnly Property BelegnummerAnfrage() As String
            Get
                Return _strBelegnummerAnfrage
            End Get
        End Property
        Private Property i_BelegnummerAnfrage() As String
            Get
                Return _strBelegnummerAnfrage
            End Get
            Set(value As String)
                _strBelegnummerAnfrage = value
                NotifyPropertyChanged("BelegnummerAnfrage")
            End Set
        End Property


        Private _strBelegnummerAngebot As String = ""
        Public ReadOnly Property BelegnummerAngebot() As String
            Get
                Return _strBelegnummerAngebot
            End Get
        End Property
        Private Property i_BelegnummerAngebot() As String
            Get
                Return _strBelegnummerAngebot
            End Get
            Set(value As String)
                _strBelegnummerAngebot = value
                NotifyPropertyChanged("BelegnummerAngebot")
            End Set
        End Property


        Private _strBelegnummerAuftrag As String = ""
        Public ReadOnly Property BelegnummerAuftrag() As String
            Get
                Return _strBelegnummerAuftrag
            End Get
        End Property
        Private Property i_BelegnummerAuftrag() As String
            Get
                Return _strBelegnummerAuftrag
            End Get
            Set(value As String)
                _strBelegnummerAuftrag = value
                NotifyPropertyChanged("BelegnummerAuftrag")
            End Set
        End Property

        Private _strBelegnummerLieferschein As String = ""
        Public ReadOnly Property BelegnummerLieferschein() As String
            Get
                Return _strBelegnummerLieferschein
            End Get
        End Property
        Private Property i_BelegnummerLieferschein() As String
            Get
                Return _strBelegnummerLieferschein
            End Get
            Set(value As String)
                _strBelegnummerLieferschein = value
                NotifyPropertyChanged("BelegnummerLieferschein")
            End Set
        End Property

        Private _strBelegnummerBestellung As String = ""
        Public ReadOnly Property BelegnummerBestellung() As String
            Get
                Return _strBelegnummerBestellung
            End Get
        End Property
        Private Property i_BelegnummerBestellung() As String
            Get
                Return _strBelegnummerBestellung
            End Get
            Set(value As String)
                _strBelegnummerBestellung = value
                NotifyPropertyChanged("BelegnummerBestellung")
            End Set
        End Property


        ''' <summary>
        ''' Dates are kept as strings. Load assigns the raw column value, and VB converts it
        ''' implicitly to its string form. If the column holds a date, that text follows the current
        ''' culture.
        ''' </summary>
        Private _strBelegdatumAnfrage As String = ""
        Public ReadOnly Property BelegdatumAnfrage() As String
            Get
                Return _strBelegdatumAnfrage
            End Get
        End Property
        Private Property i_BelegdatumAnfrage() As String
            Get
                Return _strBelegdatumAnfrage
            End Get
            Set(value As String)
                _strBelegdatumAnfrage = value
                NotifyPropertyChanged("BelegdatumAnfrage")
            End Set
        End Property

        Private _strBelegdatumAngebot As String = ""
        Public ReadOnly Property BelegdatumAngebot() As String
            Get
                Return _strBelegdatumAngebot
            End Get
        End Property
        Private Property i_BelegdatumAngebot() As String
            Get
                Return _strBelegdatumAngebot
            End Get
            Set(value As String)
                _strBelegdatumAngebot = value
                NotifyPropertyChanged("BelegdatumAngebot")
            End Set
        End Property

        Private _strBelegdatumAuftrag As String = ""
        Public ReadOnly Property BelegdatumAuftrag() As String
            Get
                Return _strBelegdatumAuftrag
            End Get
        End Property
        Private Property i_BelegdatumAuftrag() As String
            Get
                Return _strBelegdatumAuftrag
            End Get
            Set(value As String)
                _strBelegdatumAuftrag = value
                NotifyPropertyChanged("BelegdatumAuftrag")
            End Set
        End Property
        Private _strBelegdatumLieferschein As String = ""
        Public ReadOnly Property BelegdatumLieferschein() As String
            Get
                Return _strBelegdatumLieferschein
            End Get
        End Property
        Private Property i_BelegdatumLieferschein() As String
            Get
                Return _strBelegdatumLieferschein
            End Get
            Set(value As String)
                _strBelegdatumLieferschein = value
                NotifyPropertyChanged("BelegdatumLieferschein")
            End Set
        End Property

        Private _strBelegdatumBestellung As String = ""
        Public ReadOnly Property BelegdatumBestellung() As String
            Get
                Return _strBelegdatumBestellung
            End Get
        End Property
        Private Property i_BelegdatumBestellung() As String
            Get
                Return _strBelegdatumBestellung
            End Get
            Set(value As String)
                _strBelegdatumBestellung = value
                NotifyPropertyChanged("BelegdatumBestellung")
            End Set
        End Property


        ''' <summary>
        ''' The base class is constructed first. Every address object gets the same connection
        ''' string, because Load and Clear call methods on all four without checking for Nothing.
        ''' </summary>
        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)

            _AnschriftAuftrag = New Kommunikation.Ansprechpartner(ConnectionString)
            _AnschriftAngebot = New Kommunikation.Ansprechpartner(ConnectionString)
            _AnschriftRechnung = New Kommunikation.Ansprechpartner(ConnectionString)
            _AnschriftLieferschein = New Kommunikation.Ansprechpartner(ConnectionString)


        End Sub
        ''' <summary>
        ''' Overloads with the base signature shadows the base Load, so a caller holding a
        ''' LieferscheinBase reference runs only the base version, without the header copy or the
        ''' row removal. Returns False as soon as the base load fails. In that case the string
        ''' fields are already "" from ClearMe, but the four address objects still hold their
        ''' previous contents.
        ''' </summary>
        Public Overloads Function Load(LieferscheinNr As String) As Boolean
            Dim bolRueck As Boolean = False
            ' ClearMe runs before any copy, so a column that is DBNull in this record leaves ""
            ' behind rather than the value from the previously loaded record.
            ClearMe()

            If MyBase.Load(LieferscheinNr) = False Then Return False
            ' Relies on the base Load having left at least one row in Positionen whenever it
            ' returns True. With an empty table, Rows(0) would throw.
            With Positionen

                ' Each column is tested for DBNull before assignment. Assigning a DBNull to a
                ' String would throw, so a null column keeps the "" set by ClearMe.
                If Not IsDBNull(.Rows(0)("MNR")) Then i_Kundennummer = .Rows(0)("MNR")
                If Not IsDBNull(.Rows(0)("KTXT")) Then i_Kundenbezeichnung = .Rows(0)("KTXT")

                If Not IsDBNull(.Rows(0)("ANR")) Then i_Auftragsnummer = .Rows(0)("ANR")

                If Not IsDBNull(.Rows(0)("BELEGNRANFR")) Then i_BelegnummerAnfrage = .Rows(0)("BELEGNRANFR")
                If Not IsDBNull(.Rows(0)("BELEGNRANG")) Then i_BelegnummerAngebot = .Rows(0)("BELEGNRANG")
                If Not IsDBNull(.Rows(0)("BELEGNRAUFT")) Then i_BelegnummerAuftrag = .Rows(0)("BELEGNRAUFT")

                If Not IsDBNull(.Rows(0)("BELEGNRLIEF")) Then i_BelegnummerLieferschein = .Rows(0)("BELEGNRLIEF")
                If Not IsDBNull(.Rows(0)("BELEGNRBEST")) Then i_BelegnummerBestellung = .Rows(0)("BELEGNRBEST")

                If Not IsDBNull(.Rows(0)("BELEGDATANFR")) Then i_BelegdatumAnfrage = .Rows(0)("BELEGDATANFR")
                If Not IsDBNull(.Rows(0)("BELEGDATANG")) Then i_BelegdatumAngebot = .Rows(0)("BELEGDATANG")
                If Not IsDBNull(.Rows(0)("BELEGDATAUFT")) Then i_BelegdatumAuftrag = .Rows(0)("BELEGDATAUFT")

                If Not IsDBNull(.Rows(0)("BELEGDATLIEF")) Then i_BelegdatumLieferschein = .Rows(0)("BELEGDATLIEF")
                If Not IsDBNull(.Rows(0)("BELEGDATBEST")) Then i_BelegdatumBestellung = .Rows(0)("BELEGDATBEST")


                ' The column-to-address mapping is ADRNR0 to Angebot, ADRNR1 to Auftrag, ADRNR2 to
                ' Lieferschein and ADRNR3 to Rechnung, which differs from the order the fields are
                ' declared in. A null number clears that address, so no address from an earlier
                ' record survives.
                If Not .Rows(0).IsNull("ADRNR0") Then _AnschriftAngebot.Load(.Rows(0)("ADRNR0")) Else _AnschriftAngebot.Clear()
                If Not .Rows(0).IsNull("ADRNR1") Then _AnschriftAuftrag.Load(.Rows(0)("ADRNR1")) Else _AnschriftAuftrag.Clear()
                If Not .Rows(0).IsNull("ADRNR2") Then _AnschriftLieferschein.Load(.Rows(0)("ADRNR2")) Else _AnschriftLieferschein.Clear()
                If Not .Rows(0).IsNull("ADRNR3") Then _AnschriftRechnung.Load(.Rows(0)("ADRNR3")) Else _AnschriftRechnung.Clear()

                ' Removes the row that supplied the header values. A table with 5 rows after the
                ' base load therefore holds 4, and what was Rows(1) is now Rows(0). Calling this
                ' removal twice would drop a real row.
                .Rows.RemoveAt(0)

            End With


            ' Reached only after the base load succeeded and the row was consumed, so every path
            ' past the early return yields True.
            bolRueck = True

            Return bolRueck

        End Function
        ''' <summary>
        ''' Resets the base, the string values and the four addresses.
        ''' </summary>
        Public Overloads Sub Clear()
            ' The base is reset first, then this class's string fields.
            MyBase.Clear()
            ClearMe()
            ' ClearMe does not touch the address objects, so they are cleared here one by one.
            _AnschriftAngebot.Clear()
            _AnschriftAuftrag.Clear()
            _AnschriftLieferschein.Clear()
            _AnschriftRechnung.Clear()
        End Sub
        ''' <summary>
        ''' Shared by Load and Clear. It sets all thirteen string values through their i_ setters,
        ''' so each reset raises thirteen PropertyChanged events, each carrying the value "".
        ''' </summary>
        Private Sub ClearMe()
            i_Kundennummer = ""
            i_Kundenbezeichnung = ""
            i_Auftragsnummer = ""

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

        End Sub



    End Class
End Namespace
