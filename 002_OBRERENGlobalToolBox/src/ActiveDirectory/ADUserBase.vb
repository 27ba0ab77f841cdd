' Loads a single Active Directory user, found by logon name or mail address, into properties that
' raise PropertyChanged so bound views can refresh. Load first resets all state through clear,
' builds an escaped filter and runs the inherited Search. Only when exactly one entry matches does
' it hand that entry to FillProperties; otherwise it reports NoMatch or MultipleMatch and the
' cleared fields stay empty. FillProperties reads attributes with the inherited GetProperty and
' GetPropertyArray helpers. It also turns the disabled bit of userAccountControl into EnabledUser
' and keys group memberships by their first DN component. Definitions holds the search-type and
' outcome enums that Load uses.
Imports System.DirectoryServices
Imports System.ComponentModel

Namespace ActiveDirectory
    Public Class ADUserBase
        Inherits ADBase
        Implements INotifyPropertyChanged
        Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Every public setter calls this with its own property name so that bound views refresh.
        ''' clear bypasses it by writing the fields directly.
        ''' </summary>
        Protected Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

        Private _strTelefonnummer As String = ""
        Property Telefonnummer As String
            Get
                Return _strTelefonnummer
            End Get
            Set(value As String)
                _strTelefonnummer = value
                NotifyPropertyChanged("Telefonnummer")
            End Set
        End Property

        Private _dtPostfachErstelldatum As Date 'msexchwhenmailboxcreated
        Property PostfachErstelldatum As Date
            Get
                Return _dtPostfachErstelldatum
            End Get
            Set(value As Date)
                _dtPostfachErstelldatum = value
                NotifyPropertyChanged("PostfachErstelldatum")
            End Set
        End Property

        Private _strAnzeigename As String = ""
        Property Anzeigename As String
            Get
                Return _strAnzeigename
            End Get
            Set(value As String)
                _strAnzeigename = value
                NotifyPropertyChanged("Anzeigename")
            End Set
        End Property

        ''' <summary>
        ''' Starts at 0, but clear sets it to -1, so a Load that finds no single match leaves -1
        ''' rather than the initial 0.
        ''' </summary>
        Private _iPrimäreGruppe As Integer = 0 'primarygroupid
        Property PrimäreGruppe As Integer
            Get
                Return _iPrimäreGruppe
            End Get
            Set(value As Integer)
                _iPrimäreGruppe = value
                NotifyPropertyChanged("PrimäreGruppe")
            End Set
        End Property

        Private _strTitel As String = ""
        Property Titel As String
            Get
                Return _strTitel
            End Get
            Set(value As String)
                _strTitel = value
                NotifyPropertyChanged("Titel")
            End Set
        End Property

        Private _strPrimäreMailadresse As String = ""
        Property PrimäreMailadresse As String
            Get
                Return _strPrimäreMailadresse
            End Get
            Set(value As String)
                _strPrimäreMailadresse = value
                NotifyPropertyChanged("PrimäreMailadresse")
            End Set
        End Property

        Private _dtZuletztBearbeitet As Date 'WhenChanged
        Property ZuletztBearbeitet As Date
            Get
                Return _dtZuletztBearbeitet
            End Get
            Set(value As Date)
                _dtZuletztBearbeitet = value
                NotifyPropertyChanged("ZuletztBearbeitet")
            End Set
        End Property

        ''' <summary>
        ''' The collection properties return the live list. clear empties that list in place, so a
        ''' caller holding the reference sees it emptied and then refilled by the next Load rather
        ''' than receiving a new list.
        ''' </summary>
        Private _listDistinguishedName As New List(Of String)
        Property DistinguishedName As List(Of String)
            Get
                Return _listDistinguishedName
            End Get
            Set(value As List(Of String))
                _listDistinguishedName = value
                NotifyPropertyChanged("DistinguishedName")
            End Set
        End Property

        ''' <summary>
        ''' Maps the value of each group's first DN component to the full DN, kept sorted by key.
        ''' </summary>
        Private _kvpColMemberOf As New SortedList(Of String, String)
        Property MemberOf As SortedList(Of String, String)
            Get
                Return _kvpColMemberOf
            End Get
            Set(value As SortedList(Of String, String))
                _kvpColMemberOf = value
                NotifyPropertyChanged("MemberOf")
            End Set
        End Property

        Private _strLogonName As String = ""
        Property LogonName As String
            Get
                Return _strLogonName
            End Get
            Set(value As String)
                _strLogonName = value
                NotifyPropertyChanged("LogonName")
            End Set
        End Property

        Private _strLogonUsername As String = ""
        Property LogonUsername As String
            Get
                Return _strLogonUsername
            End Get
            Set(value As String)
                _strLogonUsername = value
                NotifyPropertyChanged("LogonUsername")
            End Set
        End Property

        Private _strAnmeldescript As String = ""
        Property Anmeldescript As String
            Get
                Return _strAnmeldescript
            End Get
            Set(value As String)
                _strAnmeldescript = value
                NotifyPropertyChanged("Anmeldescript")
            End Set
        End Property

        Private _strVorname As String = ""
        Property Vorname As String
            Get
                Return _strVorname
            End Get
            Set(value As String)
                _strVorname = value
                NotifyPropertyChanged("Vorname")
            End Set
        End Property

        Private _dtCreated As Date
        Property Created As Date
            Get
                Return _dtCreated
            End Get
            Set(value As Date)
                _dtCreated = value
                NotifyPropertyChanged("Created")
            End Set
        End Property

        Private _ListMailAdresseCollection As New List(Of String)
        Property MailAdresseCollection As List(Of String)
            Get
                Return _ListMailAdresseCollection
            End Get
            Set(value As List(Of String))
                _ListMailAdresseCollection = value
                NotifyPropertyChanged("MailAdresseCollection")
            End Set
        End Property

        Private _strNachname As String = ""
        Property Nachname As String
            Get
                Return _strNachname
            End Get
            Set(value As String)
                _strNachname = value
                NotifyPropertyChanged("Nachname")
            End Set
        End Property

        Private _strName As String = ""
        Property Name As String
            Get
                Return _strName
            End Get
            Set(value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        Private _strFaxnummer As String = ""
        Property Faxnummer As String
            Get
                Return _strFaxnummer
            End Get
            Set(value As String)
                _strFaxnummer = value
                NotifyPropertyChanged("Faxnummer")
            End Set
        End Property

        Private _bEnabledUser As Boolean = False
        ''' <summary>
        ''' Write access goes only through the private i_EnabledUser below. Outside code can read
        ''' the flag but not set it, and setting it inside the class still raises the EnabledUser
        ''' notification.
        ''' </summary>
        ReadOnly Property EnabledUser As Boolean
            Get
                Return _bEnabledUser
            End Get
        End Property
        Private WriteOnly Property i_EnabledUser As Boolean
            Set(value As Boolean)
                _bEnabledUser = value
                NotifyPropertyChanged("EnabledUser")
            End Set
        End Property

        ''' <summary>
        ''' Resets all state, queries by the chosen attribute with the escaped value and reports the
        ''' match count as a LoadResult. Example: a samaccountname shared by two accounts returns
        ''' MultipleMatch and leaves the properties cleared. A SearchType outside both cases runs no
        ''' search and returns none.
        ''' </summary>
        Public Function Load(Value As String, SearchType As Definitions.ADSearchType) As Definitions.LoadResult
            clear()
            Dim result As Definitions.LoadResult = Definitions.LoadResult.none
            Dim SearchResultCol As System.DirectoryServices.SearchResultCollection = Nothing
            Select Case SearchType
                ' Escaping keeps characters such as * or ) in the input from changing the filter,
                ' so the value is matched literally.
                Case Definitions.ADSearchType.LogonName : SearchResultCol = Search("(&(objectClass=user)(samaccountname=" & EscapeFilterValue(Value) & "))")
                Case Definitions.ADSearchType.Mailadresse : SearchResultCol = Search("(&(objectClass=user)(mail=" & EscapeFilterValue(Value) & "))")
            End Select
            Try
                If IsNothing(SearchResultCol) Then
                ElseIf SearchResultCol.Count = 1 Then
                    FillProperties(SearchResultCol.Item(0))
                    result = Definitions.LoadResult.Match
                ElseIf SearchResultCol.Count < 1 Then
                    result = Definitions.LoadResult.NoMatch
                ElseIf SearchResultCol.Count > 1 Then
                    result = Definitions.LoadResult.MultipleMatch
                Else
                End If
            Finally
                ' Disposal runs even if FillProperties throws. The exception still reaches the
                ' caller, with the properties partly filled.
                If SearchResultCol IsNot Nothing Then SearchResultCol.Dispose()
            End Try
            Return result
        End Function
        ''' <summary>
        ''' Replaces each LDAP filter metacharacter with a backslash and its two-digit hex code. It
        ''' works one character at a time, so no escape is applied twice. Example: a(b*c becomes
        ''' a\28b\2ac. Nothing becomes an empty string.
        ''' </summary>
        Private Shared Function EscapeFilterValue(Value As String) As String
            If IsNothing(Value) Then Return ""
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In Value
                Select Case c
                    Case "\"c : sb.Append("\5c")
                    Case "*"c : sb.Append("\2a")
                    Case "("c : sb.Append("\28")
                    Case ")"c : sb.Append("\29")
                    Case ChrW(0) : sb.Append("\00")
                    Case Else : sb.Append(c)
                End Select
            Next
            Return sb.ToString
        End Function
        ''' <summary>
        ''' Writes the fields directly, so no PropertyChanged events fire, and the collections are
        ''' emptied in place. Setting a Date to Nothing gives Date.MinValue.
        ''' </summary>
        Private Sub clear()
            _dtCreated = Nothing
            _dtPostfachErstelldatum = Nothing
            _dtZuletztBearbeitet = Nothing
            _iPrimäreGruppe = -1
            _kvpColMemberOf.Clear()
            _listDistinguishedName.Clear()
            _ListMailAdresseCollection.Clear()
            _strAnmeldescript = ""
            _strAnzeigename = ""
            _strFaxnummer = ""
            _strLogonName = ""
            _strLogonUsername = ""
            _strNachname = ""
            _strName = ""
            _strPrimäreMailadresse = ""
            _strTelefonnummer = ""
            _strTitel = ""
            _strVorname = ""
        End Sub
        ''' <summary>
        ''' Copies single-valued attributes through the public setters, each raising its own
        ''' notification, then appends multi-valued attributes to the lists through their fields. It
        ''' returns True whenever it completes; failures outside the two Try blocks surface as
        ''' exceptions.
        ''' </summary>
        Private Function FillProperties(SearchResult As SearchResult) As Boolean
            Dim result As Boolean = False
            Nachname = GetProperty(SearchResult, "sn")
            Telefonnummer = GetProperty(SearchResult, "telephonenumber")
            Faxnummer = GetProperty(SearchResult, "facsimiletelephonenumber")
            ' An entry without this attribute yields an empty string, whose conversion to Date
            ' throws. The catch leaves the cleared default in place.
            Try
                PostfachErstelldatum = GetProperty(SearchResult, "msexchwhenmailboxcreated")
            Catch ex As Exception
            End Try
            Anzeigename = GetProperty(SearchResult, "displayname")
            PrimäreGruppe = GetProperty(SearchResult, "primarygroupid")
            Titel = GetProperty(SearchResult, "title")
            PrimäreMailadresse = GetProperty(SearchResult, "mail")
            ZuletztBearbeitet = GetProperty(SearchResult, "whenchanged")
            Name = GetProperty(SearchResult, "name")
            LogonName = GetProperty(SearchResult, "samaccountname")
            LogonUsername = GetProperty(SearchResult, "userprincipalname")
            Anmeldescript = GetProperty(SearchResult, "scriptpath")
            Vorname = GetProperty(SearchResult, "givenname")
            Created = GetProperty(SearchResult, "whencreated")
            Try
                ' Bit value 2 of userAccountControl is the account-disabled flag. Example: 514 And
                ' 2 = 2, which is non-zero, so the user is disabled; 512 And 2 = 0, so the user is
                ' enabled. If the attribute is missing, CInt of an empty string throws and the
                ' catch leaves EnabledUser unchanged.
                If (CInt(GetProperty(SearchResult, "userAccountControl")) And 2) Then
                    i_EnabledUser = False
                Else
                    i_EnabledUser = True
                End If
            Catch ex As Exception
            End Try
            For Each DN As String In GetPropertyArray(SearchResult, "DistinguishedName")
                _listDistinguishedName.Add(DN)
            Next
            ' The list was filled through the field, so a single notification is raised here after
            ' all values are added.
            NotifyPropertyChanged("DistinguishedName")
            ' Each group DN is keyed by the value of its first component. For example,
            ' CN=Sales,OU=Groups,DC=corp gives the key Sales, with the full DN rejoined as the
            ' value. Two groups with the same first-component value share one key, which holds
            ' the later DN.
            For Each member As String In GetPropertyArray(SearchResult, "memberof")
                Dim TempSplitedMember As String() = member.Split(",")
                Dim TempSplitedItem As String() = TempSplitedMember(0).Split("=")
                Dim TempLocationPath As String = ""
                For i As Integer = 0 To TempSplitedMember.Length - 1
                    If TempLocationPath = "" Then
                        TempLocationPath = TempSplitedMember(i)
                    Else
                        TempLocationPath &= "," & TempSplitedMember(i)
                    End If
                Next
                ' Index assignment adds or overwrites, so a duplicate key does not throw as Add
                ' would.
                _kvpColMemberOf(TempSplitedItem(1)) = TempLocationPath
            Next
            ' Each shadow proxy address is appended unchanged, in the order the result returns
            ' them.
            For Each maile As String In GetPropertyArray(SearchResult, "msexchshadowproxyaddresses")
                _ListMailAdresseCollection.Add(maile)
            Next
            result = True
            Return result
        End Function
    End Class
    Public Class Definitions
        ''' <summary>
        ''' Selects which attribute Load filters on: LogonName matches samaccountname and
        ''' Mailadresse matches mail. The underlying values are 0 and 1.
        ''' </summary>
        Public Enum ADSearchType As Short
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("Logon Name")> LogonName
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("Mailadresse")> Mailadresse
        End Enum
        ''' <summary>
        ''' Load returns none when no result collection was obtained. The other values follow in
        ''' order as NoMatch 0, Match 1 and MultipleMatch 2.
        ''' </summary>
        Public Enum LoadResult As Short
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("None")> none = -1
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("NoMatch")> NoMatch
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("Match")> Match
            <OBREREN.Global.Enums.Definitions.Attributes.EnumDescription("MultipleMatch")> MultipleMatch
        End Enum
    End Class
End Namespace
