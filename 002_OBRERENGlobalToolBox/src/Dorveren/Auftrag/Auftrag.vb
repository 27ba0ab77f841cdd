' Holds the header data of one order and exposes it as read-only properties that raise
' PropertyChanged for data binding. Load or LoadBelegNr first lets AuftragBase fetch rows by order
' number or document number into Positionen. FillFields then resets every field through ClearMe
' and copies each non-null column of row 0 into a private i_ setter. It also loads or clears the
' four Ansprechpartner addresses from the ADRNR0 to ADRNR3 columns, and removes row 0 so that
' Positionen keeps only the rows after it. The addresses are created once in the constructor and
' reused for every load, and Clear resets the base data, these fields and the addresses together.
Imports System.ComponentModel
Imports OBREREN.Global.ToolBox.Dorveren.Kommunikation
Namespace Dorveren.Auftrag
  Public Class Auftrag
    Inherits AuftragBase
    Implements INotifyPropertyChanged, IAuftrag

    ''' <summary>
    ''' Raised once for every assignment made through an i_ setter, with the public property name as
    ''' the argument, so bound controls can refresh per property.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The name passed in is not checked against the real properties, so each caller must use the
    ''' exact name of the public property it changes, or a binding will not pick up the change.
    ''' </summary>
    Private Sub NotifyPropertyChanged(info As String)
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub


    ''' <summary>
    ''' The four address objects are created in the constructor and are never replaced afterwards in
    ''' this class. FillFields only calls Load or Clear on them, so a reference a caller got earlier
    ''' from an Anschrift property still shows the data of later loads.
    ''' </summary>
    Protected _AnschriftAuftrag As Ansprechpartner
    Protected _AnschriftAngebot As Ansprechpartner
    Protected _AnschriftRechnung As Ansprechpartner
    Protected _AnschriftLieferschein As Ansprechpartner

    ''' <summary>
    ''' Returns the shared instance, not a copy, so changes a caller makes to it are seen by this
    ''' order.
    ''' </summary>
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

#Region "Kunde/Hersteller"
    ''' <summary>
    ''' Filled from the MNR column. It stays "" when that column is null, because ClearMe runs
    ''' before the columns are read.
    ''' </summary>
    Private _strKundennummer As String = ""
    Public ReadOnly Property Kundennummer As String Implements IAuftrag.Kundennummer
      Get
        Return _strKundennummer
      End Get
    End Property

#Region "Externe Funktion"
    ''' <summary>
    ''' Filled from the ZUSTAND column in FillFields.
    ''' </summary>
    Private _strZustand As String = ""
    Public ReadOnly Property Zustand As String
      Get
        Return _strZustand
      End Get
    End Property
    ''' <summary>
    ''' This setter and i_Sachbearbeiter raise PropertyChanged, so bound controls refresh
    ''' when Zustand or Sachbearbeiter change. ClearMe resets both fields.
    ''' </summary>
    Private WriteOnly Property i_Zustand As String
      Set(ByVal value As String)
        _strZustand = value
        NotifyPropertyChanged("Zustand")
      End Set
    End Property
    Private _strSachbearbeiter As String = ""
    Public ReadOnly Property Sachbearbeiter As String
      Get
        Return _strSachbearbeiter
      End Get
    End Property
    Private WriteOnly Property i_Sachbearbeiter As String
      Set(ByVal value As String)
        _strSachbearbeiter = value
        NotifyPropertyChanged("Sachbearbeiter")
      End Set
    End Property
#End Region

    ''' <summary>
    ''' Unlike i_Zustand this setter has a getter as well. No setter here compares old and new
    ''' values, so every assignment raises PropertyChanged, even one that stores the same string
    ''' again.
    ''' </summary>
    Private Property i_Kundennummer As String
      Get
        Return _strKundennummer
      End Get
      Set(ByVal value As String)
        _strKundennummer = value
        NotifyPropertyChanged("Kundennummer")
      End Set
    End Property 'Kundennummer
#End Region

    ''' <summary>
    ''' Filled from the KTXT column.
    ''' </summary>
    Private _strKundenbezeichnung As String = ""
    Public ReadOnly Property Kundenbezeichnung As String Implements IAuftrag.Kundenbezeichnung
      Get
        Return _strKundenbezeichnung
      End Get
    End Property 'Kundenbezeichnung
    Private Property i_Kundenbezeichnung As String
      Get
        Return _strKundenbezeichnung
      End Get
      Set(ByVal value As String)
        _strKundenbezeichnung = value
        NotifyPropertyChanged("Kundenbezeichnung")
      End Set
    End Property 'Kundenbezeichnung

    ''' <summary>
    ''' Filled from the ANR column and reset to "" by ClearMe.
    ''' </summary>
    Private _strAuftragsnummer As String = ""
    Public ReadOnly Property Auftragsnummer As String Implements IAuftrag.Auftragsnummer
      Get
        Return _strAuftragsnummer
      End Get
    End Property 'Auftragsnummer
    Private Property i_Auftragsnummer As String
      Get
        Return _strAuftragsnummer
      End Get
      Set(ByVal value As String)
        _strAuftragsnummer = value
        NotifyPropertyChanged("Auftragsnummer")
      End Set
    End Property 'Auftragsnummer

    ''' <summary>
    ''' Copy of BelegdatumBestellung with no setter and no PropertyChanged. It is written only in
    ''' FillFields and ClearMe, so bound controls are not told when it changes.
    ''' </summary>
    Private _dtBELEGDATBEST As DateTime
    Public ReadOnly Property BELEGDATBEST As DateTime
      Get
        Return _dtBELEGDATBEST
      End Get
    End Property 'BELEGDATBEST

    ''' <summary>
    ''' Copy of BelegdatumAuftrag that follows the same rule. For example, a row with BELEGDATAUFT
    ''' set to a date gives both properties that date, while a null column leaves both at
    ''' DateTime.MinValue.
    ''' </summary>
    Private _dtBELEGDATAUFT As DateTime
    Public ReadOnly Property BELEGDATAUFT As DateTime
      Get
        Return _dtBELEGDATAUFT
      End Get
    End Property 'BELEGDATAUFT

#Region "Belegnummern/datum"

    ''' <summary>
    ''' Each Belegnummer property maps to one column: Anfrage to BELEGNRANFR, Angebot to BELEGNRANG,
    ''' Auftrag to BELEGNRAUFT, Lieferschein to BELEGNRLIEF and Bestellung to BELEGNRBEST.
    ''' </summary>
    Private _strBelegnummerAnfrage As String = ""
    Public ReadOnly Property BelegnummerAnfrage As String
      Get
        Return _strBelegnummerAnfrage
      End Get
    End Property 'Belegnummer
    Private Property i_BelegnummerAnfrage As String
      Get
        Return _strBelegnummerAnfrage
      End Get
      Set(ByVal value As String)
        _strBelegnummerAnfrage = value
        NotifyPropertyChanged("BelegnummerAnfrage")
      End Set
    End Property 'Belegnummer

    Private _strBelegnummerAngebot As String = ""
    Public ReadOnly Property BelegnummerAngebot As String
      Get
        Return _strBelegnummerAngebot
      End Get
    End Property 'Belegnummer
    Private Property i_BelegnummerAngebot As String
      Get
        Return _strBelegnummerAngebot
      End Get
      Set(ByVal value As String)
        _strBelegnummerAngebot = value
        NotifyPropertyChanged("BelegnummerAngebot")
      End Set
    End Property 'Belegnummer

    Private _strBelegnummerAuftrag As String = ""
    Public ReadOnly Property BelegnummerAuftrag As String
      Get
        Return _strBelegnummerAuftrag
      End Get
    End Property 'Belegnummer
    Private Property i_BelegnummerAuftrag As String
      Get
        Return _strBelegnummerAuftrag
      End Get
      Set(ByVal value As String)
        _strBelegnummerAuftrag = value
        NotifyPropertyChanged("BelegnummerAuftrag")
      End Set
    End Property 'Belegnummer

    Private _strBelegnummerLieferschein As String = ""
    Public ReadOnly Property BelegnummerLieferschein As String
      Get
        Return _strBelegnummerLieferschein
      End Get
    End Property 'Belegnummer
    Private Property i_BelegnummerLieferschein As String
      Get
        Return _strBelegnummerLieferschein
      End Get
      Set(ByVal value As String)
        _strBelegnummerLieferschein = value
        NotifyPropertyChanged("BelegnummerLieferschein")
      End Set
    End Property 'Belegnummer

    Private _strBelegnummerBestellung As String = ""
    Public ReadOnly Property BelegnummerBestellung As String
      Get
        Return _strBelegnummerBestellung
      End Get
    End Property 'Belegnummer
    Private Property i_BelegnummerBestellung As String
      Get
        Return _strBelegnummerBestellung
      End Get
      Set(ByVal value As String)
        _strBelegnummerBestellung = value
        NotifyPropertyChanged("BelegnummerBestellung")
      End Set
    End Property 'Belegnummer


    ''' <summary>
    ''' Despite the _str prefix these date fields are DateTime. Their default, and the value ClearMe
    ''' gives them, is DateTime.MinValue.
    ''' </summary>
    Private _strBelegdatumAnfrage As DateTime
    Public ReadOnly Property BelegdatumAnfrage As DateTime
      Get
        Return _strBelegdatumAnfrage
      End Get
    End Property 'Belegdatum
    Private Property i_BelegdatumAnfrage As DateTime
      Get
        Return _strBelegdatumAnfrage
      End Get
      Set(ByVal value As DateTime)
        _strBelegdatumAnfrage = value
        NotifyPropertyChanged("BelegdatumAnfrage")
      End Set
    End Property 'Belegdatum

    Private _strBelegdatumAngebot As DateTime
    Public ReadOnly Property BelegdatumAngebot As DateTime
      Get
        Return _strBelegdatumAngebot
      End Get
    End Property 'Belegdatum
    Private Property i_BelegdatumAngebot As DateTime
      Get
        Return _strBelegdatumAngebot
      End Get
      Set(ByVal value As DateTime)
        _strBelegdatumAngebot = value
        NotifyPropertyChanged("BelegdatumAngebot")
      End Set
    End Property 'Belegdatum

    Private _strBelegdatumAuftrag As DateTime
    Public ReadOnly Property BelegdatumAuftrag As DateTime
      Get
        Return _strBelegdatumAuftrag
      End Get
    End Property 'Belegdatum
    Private Property i_BelegdatumAuftrag As DateTime
      Get
        Return _strBelegdatumAuftrag
      End Get
      Set(ByVal value As DateTime)
        _strBelegdatumAuftrag = value
        NotifyPropertyChanged("BelegdatumAuftrag")
      End Set
    End Property 'Belegdatum

    Private _strBelegdatumLieferschein As DateTime
    Public ReadOnly Property BelegdatumLieferschein As DateTime
      Get
        Return _strBelegdatumLieferschein
      End Get
    End Property 'Belegdatum
    Private Property i_BelegdatumLieferschein As DateTime
      Get
        Return _strBelegdatumLieferschein
      End Get
      Set(ByVal value As DateTime)
        _strBelegdatumLieferschein = value
        NotifyPropertyChanged("BelegdatumLieferschein")
      End Set
    End Property 'Belegdatum

    Private _strBelegdatumBestellung As DateTime
    Public ReadOnly Property BelegdatumBestellung As DateTime
      Get
        Return _strBelegdatumBestellung
      End Get
    End Property 'Belegdatum
    Private Property i_BelegdatumBestellung As DateTime
      Get
        Return _strBelegdatumBestellung
      End Get
      Set(ByVal value As DateTime)
        _strBelegdatumBestellung = value
        NotifyPropertyChanged("BelegdatumBestellung")
      End Set
    End Property 'Belegdatum
#End Region

    ''' <summary>
    ''' Filled from the RNR column. A null there leaves "".
    ''' </summary>
    Private _strRNR As String = ""
    Public ReadOnly Property RNR As String
      Get
        Return _strRNR
      End Get
    End Property 'REcht
    Private Property i_RNR As String
      Get
        Return _strRNR
      End Get
      Set(ByVal value As String)
        _strRNR = value
        NotifyPropertyChanged("RNR")
      End Set
    End Property 'REcht

#Region "OBREREN-Spezifisch neu"
    ''' <summary>
    ''' Filled from the ServiceAuftragStatus column.
    ''' </summary>
    Private _strServiceAuftragStatus As String = ""
    Public ReadOnly Property ServiceAuftragStatus As String
      Get
        Return _strServiceAuftragStatus
      End Get
    End Property
    Private Property i_ServiceAuftragStatus As String
      Get
        Return _strServiceAuftragStatus
      End Get
      Set(ByVal value As String)
        _strServiceAuftragStatus = value
        NotifyPropertyChanged("ServiceAuftragStatus")
      End Set
    End Property
#End Region

    ''' <summary>
    ''' Stored as a plain Integer and cast to the enum only when read. A cast to an enum does not
    ''' check that the value is defined, so a number with no matching MainType member is returned
    ''' unchanged. After ClearMe the value is 0.
    ''' </summary>
    Private _iStatusRLM As Integer
    Public ReadOnly Property StatusRLM As AuftragDefinition.MainType
      Get
        Return CType(_iStatusRLM, AuftragDefinition.MainType)
      End Get
    End Property
    Private WriteOnly Property i_StatusRLM As Integer
      Set(ByVal value As Integer)
        _iStatusRLM = value
        NotifyPropertyChanged("StatusRLM")
      End Set
    End Property

    Private _strRücklieferungsgrund As String = ""
    Public ReadOnly Property Rücklieferungsgrund As String
      Get
        Return _strRücklieferungsgrund
      End Get
    End Property
    Private WriteOnly Property i_Rücklieferungsgrund As String
      Set(ByVal value As String)
        _strRücklieferungsgrund = value
        NotifyPropertyChanged("Rücklieferungsgrund")
      End Set
    End Property

    ''' <summary>
    ''' Starts at -1 and ClearMe sets -1 again. A row with a null Rücklieferungstyp therefore yields
    ''' the enum value -1, which the cast returns even if no member has it.
    ''' </summary>
    Private _iRücklieferungsTyp As Integer = -1
    Public ReadOnly Property RücklieferungsTyp As AuftragDefinition.RücklieferungsTyp
      Get
        Return CType(_iRücklieferungsTyp, AuftragDefinition.RücklieferungsTyp)
      End Get
    End Property
    Private WriteOnly Property i_RücklieferungsTyp As Integer
      Set(ByVal value As Integer)
        _iRücklieferungsTyp = value
        NotifyPropertyChanged("RücklieferungsTyp")
      End Set
    End Property

    ''' <summary>
    ''' Exposed as a raw Integer with no enum cast. It is 0 after ClearMe.
    ''' </summary>
    Private _iReparaturErgebnis As Integer
    Public ReadOnly Property ReparaturErgebnis As Integer
      Get
        Return _iReparaturErgebnis
      End Get
    End Property
    Private WriteOnly Property i_ReparaturErgebnis As Integer
      Set(ByVal value As Integer)
        _iReparaturErgebnis = value
        NotifyPropertyChanged("ReparaturErgebnis")
      End Set
    End Property

    ''' <summary>
    ''' Has no initializer, and ClearMe sets it to Nothing, not "". Callers must therefore expect
    ''' Nothing when the InitiatorDerRücklieferung column is null, unlike the other string
    ''' properties.
    ''' </summary>
    Private _strInitiatorDerRücklieferung As String
    Public ReadOnly Property InitiatorDerRücklieferung As String
      Get
        Return _strInitiatorDerRücklieferung
      End Get
    End Property
    Private WriteOnly Property i_InitiatorDerRücklieferung As String
      Set(ByVal value As String)
        _strInitiatorDerRücklieferung = value
        NotifyPropertyChanged("InitiatorDerRücklieferung")
      End Set
    End Property

    ''' <summary>
    ''' The base constructor runs first. Then each of the four address objects gets the same
    ''' connection string, so the addresses are read from the same database as the order.
    ''' </summary>
    Public Sub New(ConnectionString As String)
      MyBase.New(ConnectionString)
      _AnschriftAuftrag = New Ansprechpartner(ConnectionString)
      _AnschriftAngebot = New Ansprechpartner(ConnectionString)
      _AnschriftRechnung = New Ansprechpartner(ConnectionString)
      _AnschriftLieferschein = New Ansprechpartner(ConnectionString)
    End Sub


    ''' <summary>
    ''' Returns False without touching this class's fields when the base load fails, so the values
    ''' of the previously loaded order stay visible. True comes back only when both the base load
    ''' and FillFields succeed.
    ''' </summary>
    Public Overloads Function Load(AuftragNr As String) As Boolean Implements IAuftrag.Load
      Dim result As Boolean = False
      If MyBase.Load(AuftragNr) = False Then
        Return False
      End If
      If FillFields() = False Then
        Return False
      End If
      result = True
      Return result
    End Function

    ''' <summary>
    ''' Same flow as Load, except that the base class searches by document number instead of order
    ''' number.
    ''' </summary>
    Public Overloads Function LoadBelegNr(Belegnummer As String) As Boolean
      Dim result As Boolean = False
      If MyBase.LoadBelegNr(Belegnummer) = False Then
        Return False
      End If
      If FillFields() = False Then
        Return False
      End If
      result = True
      Return result
    End Function

    ''' <summary>
    ''' Expects Positionen to hold at least one row and every column named below; if the table has
    ''' no rows, reading row 0 throws. It has no False path of its own: it either returns True or
    ''' throws.
    ''' </summary>
    Private Function FillFields() As Boolean
      Dim result As Boolean = False
      ' ClearMe runs first so that a null column yields the initial value, not a value left from
      ' the previous order.
      ClearMe()

      With Positionen
        ' CType converts whatever type the column holds into a String, so a numeric MNR is stored
        ' as its text.
        If Not IsDBNull(.Rows(0)("MNR")) Then
          i_Kundennummer = CType(.Rows(0)("MNR"), String)
        End If
        If Not IsDBNull(.Rows(0)("KTXT")) Then
          i_Kundenbezeichnung = CType(.Rows(0)("KTXT"), String)
        End If
        If Not IsDBNull(.Rows(0)("ANR")) Then
          i_Auftragsnummer = CType(.Rows(0)("ANR"), String)
        End If

        ' The document numbers follow the same pattern: they are assigned only when the column is
        ' not DBNull, otherwise they stay "".
        If Not IsDBNull(.Rows(0)("BELEGNRANFR")) Then
          i_BelegnummerAnfrage = CType(.Rows(0)("BELEGNRANFR"), String)
        End If
        If Not IsDBNull(.Rows(0)("BELEGNRANG")) Then
          i_BelegnummerAngebot = CType(.Rows(0)("BELEGNRANG"), String)
        End If
        If Not IsDBNull(.Rows(0)("BELEGNRAUFT")) Then
          i_BelegnummerAuftrag = CType(.Rows(0)("BELEGNRAUFT"), String)
        End If
        If Not IsDBNull(.Rows(0)("BELEGNRLIEF")) Then
          i_BelegnummerLieferschein = CType(.Rows(0)("BELEGNRLIEF"), String)
        End If
        If Not IsDBNull(.Rows(0)("BELEGNRBEST")) Then
          i_BelegnummerBestellung = CType(.Rows(0)("BELEGNRBEST"), String)
        End If


        ' The date is only assigned when the column has a value. Otherwise the field keeps the
        ' DateTime.MinValue set by ClearMe.
        If Not IsDBNull(.Rows(0)("BELEGDATANFR")) Then
          If Not IsNothing(.Rows(0)("BELEGDATANFR")) Then
            i_BelegdatumAnfrage = CDate(.Rows(0)("BELEGDATANFR"))
          End If
        End If
        If Not IsDBNull(.Rows(0)("BELEGDATANG")) Then
          If Not IsNothing(.Rows(0)("BELEGDATANG")) Then
            i_BelegdatumAngebot = CDate(.Rows(0)("BELEGDATANG"))
          End If
        End If
        If Not IsDBNull(.Rows(0)("BELEGDATAUFT")) Then
          If Not IsNothing(.Rows(0)("BELEGDATAUFT")) Then
            ' Debug.Print calls, together with their arguments, are kept only in DEBUG builds, so
            ' this block does nothing in other builds. When a conversion inside it fails, a
            ' message box appears and execution continues to the assignment below, which does the
            ' same CDate conversion.
            Try
              Debug.Print(CStr(CDate(.Rows(0)("BELEGDATAUFT"))))
              Debug.Print(CStr(.Rows(0)("BELEGDATAUFT")))
            Catch ex As Exception
              MsgBox("Error Beim Debug Print")
            End Try

            i_BelegdatumAuftrag = CDate(.Rows(0)("BELEGDATAUFT"))
            ' Reads the value back through the i_ getter, so the field and BelegdatumAuftrag hold
            ' the same date.
            _dtBELEGDATAUFT = i_BelegdatumAuftrag
          End If
        End If
        If Not IsDBNull(.Rows(0)("BELEGDATLIEF")) Then
          If Not IsNothing(.Rows(0)("BELEGDATLIEF")) Then
            i_BelegdatumLieferschein = CDate(.Rows(0)("BELEGDATLIEF"))
          End If
        End If
        If Not IsDBNull(.Rows(0)("BELEGDATBEST")) Then
          If Not IsNothing(.Rows(0)("BELEGDATBEST")) Then
            i_BelegdatumBestellung = CDate(.Rows(0)("BELEGDATBEST"))
            ' Same mirroring for the order date; the field is written directly, so no
            ' PropertyChanged is raised for BELEGDATBEST.
            _dtBELEGDATBEST = i_BelegdatumBestellung
          End If
        End If
        ' The column order does not follow the declaration order: ADRNR0 is Angebot, ADRNR1
        ' Auftrag, ADRNR2 Lieferschein and ADRNR3 Rechnung. ClearMe does not touch the addresses,
        ' so the Clear call in each else branch is what removes the previous order's address. The
        ' Boolean result of Ansprechpartner.Load is not checked.
        If Not .Rows(0).IsNull("ADRNR0") Then
          _AnschriftAngebot.Load(CType(.Rows(0)("ADRNR0"), String))
        Else
          _AnschriftAngebot.Clear()
        End If
        If Not .Rows(0).IsNull("ADRNR1") Then
          _AnschriftAuftrag.Load(CType(.Rows(0)("ADRNR1"), String))
        Else
          _AnschriftAuftrag.Clear()
        End If
        If Not .Rows(0).IsNull("ADRNR2") Then
          _AnschriftLieferschein.Load(CType(.Rows(0)("ADRNR2"), String))
        Else
          _AnschriftLieferschein.Clear()
        End If
        If Not .Rows(0).IsNull("ADRNR3") Then
          _AnschriftRechnung.Load(CType(.Rows(0)("ADRNR3"), String))
        Else
          _AnschriftRechnung.Clear()
        End If

        ' IsNull and IsDBNull are both used in this block. Either way a null column skips the
        ' assignment and keeps the value ClearMe set.
        If Not .Rows(0).IsNull("ZUSTAND") Then
          i_Zustand = CType(.Rows(0)("ZUSTAND"), String)
        End If

        If Not .Rows(0).IsNull("SACHBEARBEITER") Then
          i_Sachbearbeiter = CType(.Rows(0)("SACHBEARBEITER"), String)
        End If

        If Not .Rows(0).IsNull("RNR") Then
          i_RNR = CType(.Rows(0)("RNR"), String)
        End If

        If Not .Rows(0).IsNull("ServiceAuftragStatus") Then
          i_ServiceAuftragStatus = CType(.Rows(0)("ServiceAuftragStatus"), String)
        End If


        ' The three integer columns go through Integer setters. The public properties then return
        ' them either cast to an enum or as the raw number.
        If Not IsDBNull(.Rows(0)("StatusRLM")) Then
          i_StatusRLM = CType(.Rows(0)("StatusRLM"), Integer)
        End If

        If Not IsDBNull(.Rows(0)("Rücklieferungstyp")) Then
          i_RücklieferungsTyp = CType(.Rows(0)("Rücklieferungstyp"), Integer)
        End If

        If Not IsDBNull(.Rows(0)("Rücklieferungsgrund")) Then
          i_Rücklieferungsgrund = CType(.Rows(0)("Rücklieferungsgrund"), String)
        End If

        If Not IsDBNull(.Rows(0)("Reparaturergebnis")) Then
          i_ReparaturErgebnis = CType(.Rows(0)("Reparaturergebnis"), Integer)
        End If

        If Not IsDBNull(.Rows(0)("InitiatorDerRücklieferung")) Then
          i_InitiatorDerRücklieferung = CType(.Rows(0)("InitiatorDerRücklieferung"), String)
        End If
        ' Removes the header row from the base class's Positionen table. For example, a load that
        ' returns three rows leaves two. Running FillFields again on the same table would read
        ' what was the second row as the header.
        .Rows.RemoveAt(0)
      End With
      result = True
      Return result
    End Function

    ''' <summary>
    ''' Declared Overloads, not Overrides, so a call through an AuftragBase reference runs only the
    ''' base Clear and leaves the four addresses untouched. Clears the base data, the addresses
    ''' and this class's own fields.
    ''' </summary>
    Public Overloads Sub Clear()
      ' The base data is cleared first, then this class's fields, then the four addresses. Each
      ' step raises its own change notifications.
      MyBase.Clear()
      ClearMe()
      _AnschriftAngebot.Clear()
      _AnschriftAuftrag.Clear()
      _AnschriftLieferschein.Clear()
      _AnschriftRechnung.Clear()
    End Sub

    ''' <summary>
    ''' Resets this class's own fields to their initial values; addresses are handled in FillFields.
    ''' Each reset through an i_ setter raises PropertyChanged.
    ''' </summary>
    Private Sub ClearMe()
      ' The strings go back to "", the dates to DateTime.MinValue, and the integers to 0, except
      ' RücklieferungsTyp, which goes back to -1.
      i_Kundennummer = ""
      i_Kundenbezeichnung = ""
      i_Auftragsnummer = ""
      i_BelegnummerAnfrage = ""
      i_BelegnummerAngebot = ""
      i_BelegnummerAuftrag = ""
      i_BelegnummerLieferschein = ""
      i_BelegnummerBestellung = ""
      i_BelegdatumAnfrage = DateTime.MinValue
      i_BelegdatumAngebot = DateTime.MinValue
      i_BelegdatumAuftrag = DateTime.MinValue
      i_BelegdatumLieferschein = DateTime.MinValue
      i_BelegdatumBestellung = DateTime.MinValue
      ' These two copies have no setter, so they are reset directly and raise no PropertyChanged.
      _dtBELEGDATAUFT = DateTime.MinValue
      _dtBELEGDATBEST = DateTime.MinValue
      i_Zustand = ""
      i_Sachbearbeiter = ""
      i_RNR = ""
      i_ServiceAuftragStatus = ""
      i_StatusRLM = 0
      i_RücklieferungsTyp = -1
      i_Rücklieferungsgrund = ""
      i_ReparaturErgebnis = 0
      ' Set to Nothing, which matches the field's declaration, not "" like the other strings.
      i_InitiatorDerRücklieferung = Nothing

    End Sub


  End Class 'Auftrag
End Namespace
