' Exposes one company record from the base class's table as read-only string properties that raise
' change notifications. Load first resets every property to an empty string. It then has the base
' class query the row for the given number into Firmen, and FillFields copies that row's non-null
' columns into the properties before removing the row from the table. Every write goes through a
' private i_ setter that raises PropertyChanged with the public property name, so bound views
' refresh on both the reset and the fill. Only Load changes the properties; Clear empties just the
' base table.
Imports OBREREN.[Global].ToolBox.ErrorHandling

Namespace Dorveren.Firma
    ''' <summary>
    ''' Shares the base class's Firmen table; the properties here hold copies of one row's values,
    ''' so they keep their values after that row is removed.
    ''' </summary>
    Public Class Firma
        Inherits FirmaBase
        Implements System.ComponentModel.INotifyPropertyChanged
        ''' <summary>
        ''' The backing field starts as an empty string, so readers get "" rather than Nothing
        ''' before the first Load; every field below follows the same pattern.
        ''' </summary>
        Private _strSachbearbeiter As String = ""
        ''' <summary>
        ''' Public and read-only so that only this class can change the value; the private
        ''' i_Sachbearbeiter below is the write path that also notifies.
        ''' </summary>
        Public ReadOnly Property Sachbearbeiter As String
            Get
                Return _strSachbearbeiter
            End Get
        End Property
        ''' <summary>
        ''' Private setter used by ClearMe and FillFields. It raises PropertyChanged even when the
        ''' value is unchanged, so each reset and each fill notifies. Every i_ property below works
        ''' the same way.
        ''' </summary>
        Private Property i_Sachbearbeiter As String
            Get
                Return _strSachbearbeiter
            End Get
            Set(value As String)
                _strSachbearbeiter = value
                ' The string must match the public property name exactly, or bindings to that
                ' property will not refresh.
                NotifyPropertyChanged("Sachbearbeiter")
            End Set
        End Property
        Private _strFirmaNR As String = ""
        Public ReadOnly Property FirmaNR As String
            Get
                Return _strFirmaNR
            End Get
        End Property
        Private Property i_FirmaNR As String
            Get
                Return _strFirmaNR
            End Get
            Set(value As String)
                _strFirmaNR = value
                NotifyPropertyChanged("FirmaNR")
            End Set
        End Property
        Private _strSuchbegriff As String = ""
        Public ReadOnly Property Suchbegriff As String
            Get
                Return _strSuchbegriff
            End Get
        End Property
        Private Property i_Suchbegriff As String
            Get
                Return _strSuchbegriff
            End Get
            Set(value As String)
                _strSuchbegriff = value
                NotifyPropertyChanged("Suchbegriff")
            End Set
        End Property
        Private _strName As String = ""
        Public ReadOnly Property Name As String
            Get
                Return _strName
            End Get
        End Property
        Private Property i_Name As String
            Get
                Return _strName
            End Get
            Set(value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property
        Private _strKTXT As String = ""
        Public ReadOnly Property KTXT As String
            Get
                Return _strKTXT
            End Get
        End Property
        Private Property i_KTXT As String
            Get
                Return _strKTXT
            End Get
            Set(value As String)
                _strKTXT = value
                NotifyPropertyChanged("KTXT")
            End Set
        End Property
        Private _strTextNr As String = ""
        Public ReadOnly Property TextNr As String
            Get
                Return _strTextNr
            End Get
        End Property
        Private Property i_TextNr As String
            Get
                Return _strTextNr
            End Get
            Set(value As String)
                _strTextNr = value
                NotifyPropertyChanged("TextNr")
            End Set
        End Property
        Private _strBank As String = ""
        Public ReadOnly Property Bank As String
            Get
                Return _strBank
            End Get
        End Property
        Private Property i_Bank As String
            Get
                Return _strBank
            End Get
            Set(value As String)
                _strBank = value
                NotifyPropertyChanged("Bank")
            End Set
        End Property
        Private _strBLZ As String = ""
        Public ReadOnly Property BLZ As String
            Get
                Return _strBLZ
            End Get
        End Property
        Private Property i_BLZ As String
            Get
                Return _strBLZ
            End Get
            Set(value As String)
                _strBLZ = value
                NotifyPropertyChanged("BLZ")
            End Set
        End Property
        Private _strBIC As String = ""
        Public ReadOnly Property BIC As String
            Get
                Return _strBIC
            End Get
        End Property
        Private Property i_BIC As String
            Get
                Return _strBIC
            End Get
            Set(value As String)
                _strBIC = value
                NotifyPropertyChanged("BIC")
            End Set
        End Property
        Private _strKTO As String = ""
        Public ReadOnly Property KTO As String
            Get
                Return _strKTO
            End Get
        End Property
        Private Property i_KTO As String
            Get
                Return _strKTO
            End Get
            Set(value As String)
                _strKTO = value
                NotifyPropertyChanged("KTO")
            End Set
        End Property
        Private _strUstIDNr As String = ""
        Public ReadOnly Property UstIDNr As String
            Get
                Return _strUstIDNr
            End Get
        End Property
        Private Property i_UstIDNr As String
            Get
                Return _strUstIDNr
            End Get
            Set(value As String)
                _strUstIDNr = value
                NotifyPropertyChanged("UstIDNr")
            End Set
        End Property
        Private _strMitarbeiter As String = ""
        Public ReadOnly Property Mitarbeiter As String
            Get
                Return _strMitarbeiter
            End Get
        End Property
        Private Property i_Mitarbeiter As String
            Get
                Return _strMitarbeiter
            End Get
            Set(value As String)
                _strMitarbeiter = value
                NotifyPropertyChanged("Mitarbeiter")
            End Set
        End Property
        Private _strBemerkung As String = ""
        Public ReadOnly Property Bemerkung As String
            Get
                Return _strBemerkung
            End Get
        End Property
        Private Property i_Bemerkung As String
            Get
                Return _strBemerkung
            End Get
            Set(value As String)
                _strBemerkung = value
                NotifyPropertyChanged("Bemerkung")
            End Set
        End Property
        Private _strSprachkennzeichen As String = ""
        Public ReadOnly Property Sprachkennzeichen As String
            Get
                Return _strSprachkennzeichen
            End Get
        End Property
        Private Property i_Sprachkennzeichen As String
            Get
                Return _strSprachkennzeichen
            End Get
            Set(value As String)
                _strSprachkennzeichen = value
                NotifyPropertyChanged("Sprachkennzeichen")
            End Set
        End Property

        ''' <summary>
        ''' The connection string is handed to the base class, which opens a new connection with it
        ''' on every Load.
        ''' </summary>
        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)
        End Sub

        ''' <summary>
        ''' Raising the event with no subscribers does nothing, so assignments made before any
        ''' binding exists are harmless.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
        End Sub
        ''' <summary>
        ''' Returns True only when the number is non-empty, the base query finds at least one row
        ''' and FillFields completes. ClearMe runs first, so on every False return the properties
        ''' are empty strings rather than the previous company's values. Query failures propagate as
        ''' ErrorArgsException from the base class. Example: Load("") clears all fourteen
        ''' properties, raises fourteen notifications and returns False without touching the
        ''' database.
        ''' </summary>
        Public Function Load(Kundennummer As String) As Boolean
            ClearMe()
            If Kundennummer = "" Then
                Return False
            ElseIf Not MyBase.Load(Kundennummer) Then
                Return False
            ElseIf Not FillFields() Then
                Return False
            Else
                Return True
            End If
        End Function
        ''' <summary>
        ''' Reads only row 0, so it relies on Load having confirmed that at least one row exists; on
        ''' an empty table .Rows(0) throws. Columns holding DBNull are skipped and keep the empty
        ''' string that ClearMe set. Example: a row with NAME null and BANK filled leaves Name = ""
        ''' and sets Bank.
        ''' </summary>
        Private Function FillFields() As Boolean
            With Firmen
                If Not IsDBNull(.Rows(0).Item("SACHBEARBEITER")) Then i_Sachbearbeiter = .Rows(0).Item("SACHBEARBEITER")
                If Not IsDBNull(.Rows(0).Item("FIRMANR")) Then i_FirmaNR = .Rows(0).Item("FIRMANR")
                If Not IsDBNull(.Rows(0).Item("SUCHBEGRIFF")) Then i_Suchbegriff = .Rows(0).Item("SUCHBEGRIFF")
                If Not IsDBNull(.Rows(0).Item("NAME")) Then i_Name = .Rows(0).Item("NAME")
                If Not IsDBNull(.Rows(0).Item("KTXT")) Then i_KTXT = .Rows(0).Item("KTXT")
                If Not IsDBNull(.Rows(0).Item("TEXTNR")) Then i_TextNr = .Rows(0).Item("TEXTNR")
                If Not IsDBNull(.Rows(0).Item("BANK")) Then i_Bank = .Rows(0).Item("BANK")
                If Not IsDBNull(.Rows(0).Item("BLZ")) Then i_BLZ = .Rows(0).Item("BLZ")
                If Not IsDBNull(.Rows(0).Item("BIC")) Then i_BIC = .Rows(0).Item("BIC")
                If Not IsDBNull(.Rows(0).Item("KTO")) Then i_KTO = .Rows(0).Item("KTO")
                If Not IsDBNull(.Rows(0).Item("USTIDNR")) Then i_UstIDNr = .Rows(0).Item("USTIDNR")
                If Not IsDBNull(.Rows(0).Item("MITARBEITER")) Then i_Mitarbeiter = .Rows(0).Item("MITARBEITER")
                If Not IsDBNull(.Rows(0).Item("BEMERKUNG")) Then i_Bemerkung = .Rows(0).Item("BEMERKUNG")
                If Not IsDBNull(.Rows(0).Item("SPRACHKNZ")) Then i_Sprachkennzeichen = .Rows(0).Item("SPRACHKNZ")
                ' With a single matching row this leaves Firmen empty. If several rows share the
                ' number, the later ones stay in the table and are not read here.
                .Rows.RemoveAt(0)
            End With
            ' Once this line is reached the result is True; problems surface as exceptions
            ' instead.
            Return True
        End Function
        ''' <summary>
        ''' Empties only the base table's rows; the property values are left as they are, and no
        ''' notifications are raised.
        ''' </summary>
        Public Sub Clear()
            MyBase.Clear()
        End Sub
        ''' <summary>
        ''' Resets all fourteen properties in a fixed order and raises one PropertyChanged per
        ''' property.
        ''' </summary>
        Private Sub ClearMe()
            i_Sachbearbeiter = ""
            i_FirmaNR = ""
            i_Suchbegriff = ""
            i_Name = ""
            i_KTXT = ""
            i_TextNr = ""
            i_Bank = ""
            i_BLZ = ""
            i_BIC = ""
            i_KTO = ""
            i_UstIDNr = ""
            i_Mitarbeiter = ""
            i_Bemerkung = ""
            i_Sprachkennzeichen = ""
        End Sub
        ''' <summary>
        ''' Handlers receive the public property names passed in by the i_ setters.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    End Class
End Namespace
