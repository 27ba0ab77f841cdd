' Holds the communication details of one address (phone, mobile, fax, web, email, FTP and telex)
' for data binding. A caller builds it with an ODBC connection string and then calls Load with an
' address number. Load first calls Clear, then reads every relKomm row for that address and puts
' each row's value into a field chosen by its KomArt code. Callers see the values through
' read-only public properties. Only the private i_ setters change them, and each setter raises
' PropertyChanged under the public property's name so bound views refresh.
Imports System.Data.Odbc
Imports System.ComponentModel
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace Dorveren.Kommunikation
    ''' <summary>
    ''' Basisklasse für ein KomDetailObjekt
    ''' </summary>
    Public Class KomDetailBase
        Implements INotifyPropertyChanged
#Region "Properties: Private (Backing Fields)"
        ''' <summary>
        ''' Kept from the constructor and used to open a new ODBC connection on each Load call, so
        ''' no connection stays open between calls.
        ''' </summary>
        Private _strConnectionString As String
#End Region
#Region "Properties: Public"
        ''' <summary>
        ''' Raised by every i_ setter, including when a value is set to what it already was, so a
        ''' Clear call alone raises it eleven times.
        ''' </summary>
        Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' The name passed here must be the public property's name, not the i_ setter's name,
        ''' because bindings listen on the public read-only properties.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub
#Region "Properties: Private (Backing Fields)"
        ''' <summary>
        ''' All fields start as empty strings and are only ever set to empty strings or non-null
        ''' database values, so the public properties never return Nothing.
        ''' </summary>
        Private _strTelefonNr As String = ""
        Private _strTelefonNr2 As String = ""
        Private _strTelefonNr3 As String = ""
        Private _strFaxNr As String = ""
        Private _strMobilNr As String = ""
        Private _strMobilNr2 As String = ""
        Private _strMobilNr3 As String = ""
        Private _strWebAdresse As String = ""
        Private _strEmailAdresse As String = ""
        Private _strFTPAdresse As String = ""
        Private _strTelexAdresse As String = ""
#End Region
#Region "Properties: Public"
        ''' <summary>
        ''' Read-only to callers; the value changes only through i_TelefonNr inside this class.
        ''' </summary>
        Public ReadOnly Property TelefonNr As String
            Get
                Return _strTelefonNr
            End Get
        End Property
        ''' <summary>
        ''' Private setter paired with TelefonNr. The same pair of public getter and private
        ''' notifying setter repeats for every field below.
        ''' </summary>
        Private Property i_TelefonNr As String
            Get
                Return _strTelefonNr
            End Get
            Set(value As String)
                _strTelefonNr = value
                NotifyPropertyChanged("TelefonNr")
            End Set
        End Property
        Public ReadOnly Property TelefonNr2 As String
            Get
                Return _strTelefonNr2
            End Get
        End Property
        Private Property i_TelefonNr2 As String
            Get
                Return _strTelefonNr2
            End Get
            Set(value As String)
                _strTelefonNr2 = value
                NotifyPropertyChanged("TelefonNr2")
            End Set
        End Property
        Public ReadOnly Property TelefonNr3 As String
            Get
                Return _strTelefonNr3
            End Get
        End Property
        Private Property i_TelefonNr3 As String
            Get
                Return _strTelefonNr3
            End Get
            Set(value As String)
                _strTelefonNr3 = value
                NotifyPropertyChanged("TelefonNr3")
            End Set
        End Property
        Public ReadOnly Property FaxNr As String
            Get
                Return _strFaxNr
            End Get
        End Property
        Private Property i_FaxNr As String
            Get
                Return _strFaxNr
            End Get
            Set(value As String)
                _strFaxNr = value
                NotifyPropertyChanged("FaxNr")
            End Set
        End Property
        Public ReadOnly Property MobilNr As String
            Get
                Return _strMobilNr
            End Get
        End Property
        Private Property i_MobilNr As String
            Get
                Return _strMobilNr
            End Get
            Set(value As String)
                _strMobilNr = value
                NotifyPropertyChanged("MobilNr")
            End Set
        End Property
        Public ReadOnly Property MobilNr2 As String
            Get
                Return _strMobilNr2
            End Get
        End Property
        Private Property i_MobilNr2 As String
            Get
                Return _strMobilNr2
            End Get
            Set(value As String)
                _strMobilNr2 = value
                NotifyPropertyChanged("MobilNr2")
            End Set
        End Property
        Public ReadOnly Property MobilNr3 As String
            Get
                Return _strMobilNr3
            End Get
        End Property
        Private Property i_MobilNr3 As String
            Get
                Return _strMobilNr3
            End Get
            Set(value As String)
                _strMobilNr3 = value
                NotifyPropertyChanged("MobilNr3")
            End Set
        End Property

        Public ReadOnly Property WebAdresse As String
            Get
                Return _strWebAdresse
            End Get
        End Property
        Private Property i_WebAdresse As String
            Get
                Return _strWebAdresse
            End Get
            Set(value As String)
                _strWebAdresse = value
                NotifyPropertyChanged("WebAdresse")
            End Set
        End Property

        Public ReadOnly Property EmailAdresse As String
            Get
                Return _strEmailAdresse
            End Get
        End Property
        Private Property i_EmailAdresse As String
            Get
                Return _strEmailAdresse
            End Get
            Set(value As String)
                _strEmailAdresse = value
                NotifyPropertyChanged("EmailAdresse")
            End Set
        End Property

        Public ReadOnly Property FTPAdresse As String
            Get
                Return _strFTPAdresse
            End Get
        End Property
        Private Property i_FTPAdresse As String
            Get
                Return _strFTPAdresse
            End Get
            Set(value As String)
                _strFTPAdresse = value
                NotifyPropertyChanged("FTPAdresse")
            End Set
        End Property
        Public ReadOnly Property TelexAdresse As String
            Get
                Return _strTelexAdresse
            End Get
        End Property
        Private Property i_TelexAdresse As String
            Get
                Return _strTelexAdresse
            End Get
            Set(value As String)
                _strTelexAdresse = value
                NotifyPropertyChanged("TelexAdresse")
            End Set
        End Property
#End Region
#End Region
#Region "Construtors"
        ''' <summary>
        ''' Erzeugt ein neue KomDetail Klasse (Adapter) mit der Kommunikations-Information von der angegebene Adresse
        ''' </summary>
        ''' <param name="ConnectionString">ConnectionString zur Dorveren Datenbak</param>
        Public Sub New(ByVal ConnectionString As String)
            '   diesen Konnstrucktor auslassen um Warning CA1051 (Es sind keine öffentlichen parameterlosen Konstruktoren vorhanden, um die Bindung zu unterstützen) in Standardkomponent nicht zu zeigen!
            Me._strConnectionString = ConnectionString
        End Sub
#End Region
#Region "Funktionen"
        ''' <summary>
        ''' Fills the fields from DORVEREN.relKomm for one address. It returns True once the query
        ''' has run, even when no row matches, and then all fields stay empty from Clear. Every
        ''' failure is thrown as ErrorArgsException rather than returned as False.
        ''' </summary>
        Public Function Load(ByVal AdressNr As String) As Boolean
            Load = False
            '   Festlegen der Adressinformationen
            Me.Clear()
            '   Adressinformationen laden
            Try
                ' Connection, command and reader sit in Using blocks, so they are disposed even
                ' when reading or converting a row throws.
                Using tmpDBCon As New OdbcConnection(Me._strConnectionString)
                    tmpDBCon.Open()
                    ' This is thrown inside the Try, so the Catch below wraps it a second time
                    ' together with the address number.
                    If tmpDBCon.State <> ConnectionState.Open Then Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))

                    ' ODBC binds the ? placeholder by position, so the parameter added below fills
                    ' it by order and its name "AdressNr" is not matched against the SQL.
                    Using tmpDBCmd As New OdbcCommand("SELECT AdresseNr,  Nummer, KomArt FROM DORVEREN.relKomm WHERE AdresseNr = ?", tmpDBCon)
                        With tmpDBCmd.Parameters
                            .Add("AdressNr", OdbcType.NVarChar).Value = AdressNr
                        End With
                        Using Adressen = tmpDBCmd.ExecuteReader()

                            ' With no rows the loop is skipped, and Load still returns True with
                            ' the cleared values.
                            If Adressen.HasRows() Then
                                While Adressen.Read()
                                    ' The KomArt column is cast to the enum, and codes with no
                                    ' matching Case are ignored. If two rows share a code, the row
                                    ' read later overwrites the earlier value. The query has no
                                    ' ORDER BY, so that read order is left to the database.
                                    Select Case CType(Adressen.Item("KomArt"), DorverenDefinition.KomArt)
                                        Case DorverenDefinition.KomArt.Email
                                            ' A null Nummer skips the assignment, leaving the
                                            ' empty string from Clear or a value from an earlier
                                            ' row of the same kind.
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_EmailAdresse = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.TelNr
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_TelefonNr = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.TelNr2
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_TelefonNr2 = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.TelNr3
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_TelefonNr3 = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.Fax
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_FaxNr = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.FTPAdresse
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_FTPAdresse = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.Mobil
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_MobilNr = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.Mobil2
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_MobilNr2 = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.Mobil3
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_MobilNr3 = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.Telex
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_TelexAdresse = CType(Adressen.Item("Nummer"), String)
                                        Case DorverenDefinition.KomArt.WebAdresse
                                            If Not IsDBNull(Adressen.Item("Nummer")) Then Me.i_WebAdresse = CType(Adressen.Item("Nummer"), String)
                                    End Select
                                End While
                            Else
                            End If
                            Adressen.Close()
                        End Using
                    End Using
                    tmpDBCon.Close()
                End Using

            Catch ex As Exception
                ' Any failure, including a KomArt or Nummer value that cannot be converted, is
                ' rethrown with the class name, method name, original exception and address
                ' number. Fields already set before the failure keep their loaded values.
                Throw New ErrorArgsException(Me.GetType().Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Fehler beim Laden der KomDetail mit der Adressnummer: " & AdressNr)
            End Try
            ' Reached only when no exception occurred.
            Load = True
        End Function
        ''' <summary>
        ''' Resets all eleven fields to empty strings through the setters, so each raises
        ''' PropertyChanged. Load calls it first so values from a previous address do not remain.
        ''' </summary>
        Public Sub Clear()
            Me.i_EmailAdresse = ""
            Me.i_TelefonNr = ""
            Me.i_TelefonNr2 = ""
            Me.i_TelefonNr3 = ""
            Me.i_FaxNr = ""
            Me.i_FTPAdresse = ""
            Me.i_MobilNr = ""
            Me.i_MobilNr2 = ""
            Me.i_MobilNr3 = ""
            Me.i_TelexAdresse = ""
            Me.i_WebAdresse = ""
        End Sub

#End Region
    End Class
End Namespace
