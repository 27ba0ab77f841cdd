' Holds one postal address read from the DORVEREN address tables over ODBC, and formats it as
' printable text. Each value has a public read-only property backed by a private i_ setter. The
' setter raises PropertyChanged under the public name, so bound views see updates while outside
' code cannot write. Load first calls Clear, then queries by address number and fills the fields
' from the first returned row. AnschriftErstellen then builds multi-line text from whatever the
' fields currently hold. The constructor stores the connection string, and each Load opens and
' closes its own connection with it.
Imports System.ComponentModel

Namespace Dorveren.Kommunikation
    Public Class AnschriftBase
        Implements INotifyPropertyChanged


        ''' <summary>
        ''' Set once by the constructor and used by every Load for a new OdbcConnection, so no
        ''' connection stays open between calls.
        ''' </summary>
        Private _strConnectionString As String


#Region "Dataview"
        ''' <summary>
        ''' Action to add an event for property change.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler _
            Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Procedure to notify the property change event.
        ''' </summary>
        ''' <param name="info">string</param>
        Private Sub NotifyPropertyChanged(info As String)
            ' Raised synchronously on the calling thread with the public property name passed by
            ' each i_ setter, so bindings to e.g. AdresseNr refresh rather than bindings to
            ' i_AdresseNr.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub
#End Region
#Region "Properitie"
        ''' <summary>
        ''' Starts as an empty string rather than Nothing, and Clear resets it to empty, so readers
        ''' see empty before a load and whenever the column was NULL.
        ''' </summary>
        Private _strAdresseNr As String = ""

        Public ReadOnly Property AdresseNr As String
            Get
                Return _strAdresseNr
            End Get
        End Property

        ''' <summary>
        ''' Only this class writes the value; the setter raises PropertyChanged even when the new
        ''' value equals the old one, so Clear always fires a notification.
        ''' </summary>
        Private Property i_AdresseNr As String
            Get
                Return _strAdresseNr
            End Get
            Set(value As String)
                _strAdresseNr = value
                NotifyPropertyChanged("AdresseNr")
            End Set
        End Property

        Private _strPersonNr As String = ""
        Public ReadOnly Property PersonNr As String
            Get
                Return _strPersonNr
            End Get
        End Property

        Private Property i_PersonNr As String
            Get
                Return _strPersonNr
            End Get
            Set(value As String)
                _strPersonNr = value
                NotifyPropertyChanged("PersonNr")
            End Set
        End Property


        Private _strFirmaNr As String = ""
        Public ReadOnly Property FirmaNr As String
            Get
                Return _strFirmaNr
            End Get
        End Property

        Private Property i_FirmaNr As String
            Get
                Return _strFirmaNr
            End Get
            Set(value As String)
                _strFirmaNr = value
                NotifyPropertyChanged("FirmaNr")
            End Set
        End Property



        Private _strAnschriftNr As String = ""

        Public ReadOnly Property AnschriftNr As String
            Get
                Return _strAnschriftNr
            End Get
        End Property

        Private Property i_AnschriftNr As String
            Get
                Return _strAnschriftNr
            End Get
            Set(value As String)
                _strAnschriftNr = value
                NotifyPropertyChanged("AnschriftNr")
            End Set
        End Property

        ''' <summary>
        ''' Postfach and PostfachPLZ are loaded but are not part of the text built by
        ''' AnschriftErstellen.
        ''' </summary>
        Private _strPostfach As String = ""

        Public ReadOnly Property Postfach As String
            Get
                Return _strPostfach
            End Get
        End Property

        Private Property i_Postfach As String
            Get
                Return _strPostfach
            End Get
            Set(value As String)
                _strPostfach = value
                NotifyPropertyChanged("Postfach")
            End Set
        End Property

        Private _strPostfachPLZ As String = ""

        Public ReadOnly Property PostfachPLZ As String
            Get
                Return _strPostfachPLZ
            End Get
        End Property

        Private Property i_PostfachPLZ As String
            Get
                Return _strPostfachPLZ
            End Get
            Set(value As String)
                _strPostfachPLZ = value
                NotifyPropertyChanged("PostfachPLZ")
            End Set
        End Property

        Private _strPLZOrt As String = ""

        Public ReadOnly Property PLZOrt As String
            Get
                Return _strPLZOrt
            End Get
        End Property

        Private Property i_PLZOrt As String
            Get
                Return _strPLZOrt
            End Get
            Set(value As String)
                _strPLZOrt = value
                NotifyPropertyChanged("PLZOrt")
            End Set
        End Property

        Private _strOrt As String = ""

        Public ReadOnly Property Ort As String
            Get
                Return _strOrt
            End Get
        End Property

        Private Property i_Ort As String
            Get
                Return _strOrt
            End Get
            Set(value As String)
                _strOrt = value
                NotifyPropertyChanged("Ort")
            End Set
        End Property

        Private _strStrasse As String = ""

        Public ReadOnly Property Strasse As String
            Get
                Return _strStrasse
            End Get
        End Property

        Private Property i_Strasse As String
            Get
                Return _strStrasse
            End Get
            Set(value As String)
                _strStrasse = value
                NotifyPropertyChanged("Strasse")
            End Set
        End Property

        Private _strBundesLand As String = ""

        Public ReadOnly Property BundesLand As String
            Get
                Return _strBundesLand
            End Get
        End Property

        ''' <summary>
        ''' Filled from the database column LAND in Load, while Land below comes from STAAT.
        ''' </summary>
        Private Property i_BundesLand As String
            Get
                Return _strBundesLand
            End Get
            Set(value As String)
                _strBundesLand = value
                NotifyPropertyChanged("BundesLand")
            End Set
        End Property


        ''' <summary>
        ''' Filled from the STAAT column; this is the value AnschriftErstellen writes as the last
        ''' address line.
        ''' </summary>
        Private _strLand As String = ""

        Public ReadOnly Property Land As String
            Get
                Return _strLand
            End Get
        End Property

        Private Property i_Land As String
            Get
                Return _strLand
            End Get
            Set(value As String)
                _strLand = value
                NotifyPropertyChanged("Land")
            End Set
        End Property


        ''' <summary>
        ''' Loaded from LANDKNG but not used by AnschriftErstellen.
        ''' </summary>
        Private _strLandkng As String = ""
        Public ReadOnly Property Landkng As String
            Get
                Return _strLandkng
            End Get
        End Property

        Private Property i_Landkng As String
            Get
                Return _strLandkng
            End Get
            Set(value As String)
                _strLandkng = value
                NotifyPropertyChanged("Landkng")
            End Set
        End Property


        ''' <summary>
        ''' Name1 to Name3 each become one line of the formatted address, but only when not empty.
        ''' </summary>
        Private _strName1 As String = ""
        Public ReadOnly Property Name1 As String
            Get
                Return _strName1
            End Get
        End Property

        Private Property i_Name1 As String
            Get
                Return _strName1
            End Get
            Set(value As String)
                _strName1 = value
                NotifyPropertyChanged("Name1")
            End Set
        End Property


        Private _strName2 As String = ""
        Public ReadOnly Property Name2 As String
            Get
                Return _strName2
            End Get
        End Property

        Private Property i_Name2 As String
            Get
                Return _strName2
            End Get
            Set(value As String)
                _strName2 = value
                NotifyPropertyChanged("Name2")
            End Set
        End Property


        Private _strName3 As String = ""
        Public ReadOnly Property Name3 As String
            Get
                Return _strName3
            End Get
        End Property

        Private Property i_Name3 As String
            Get
                Return _strName3
            End Get
            Set(value As String)
                _strName3 = value
                NotifyPropertyChanged("Name3")
            End Set
        End Property
#End Region
        ''' <summary>
        ''' Neither opens nor tests the connection, so a wrong connection string only shows up when
        ''' Load runs.
        ''' </summary>
        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub

        ''' <summary>
        ''' Returns True once the query has run, whether or not a row matched; with no match all
        ''' fields stay empty from Clear. Any failure, including a connection that did not open, is
        ''' rethrown as ErrorArgsException, so callers see True or an exception.
        ''' </summary>
        Public Function Load(AdressNr As String) As Boolean
            Load = False
            ' Clearing before the query keeps values of a previously loaded address from mixing
            ' with a failed or empty lookup.
            Clear()

            Try
                Using conn As New System.Data.Odbc.OdbcConnection(_strConnectionString)
                    With conn
                        .Open()

                        ' Thrown inside the Try, so the Catch below wraps this exception a second
                        ' time with the address number message.
                        If .State <> ConnectionState.Open Then
                            Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If
                        ' The {oj ...} block is ODBC escape syntax for an outer join; the WHERE on
                        ' ad.ADRESSENR keeps only rows where an address row joined. ANSCHRIFTNR
                        ' exists in both tables, and by the join condition both copies hold the
                        ' same value.
                        Using commOrg As New System.Data.Odbc.OdbcCommand("Select ad.*, an.* FROM  { oj DORVEREN.relAnsch an LEFT OUTER JOIN DORVEREN.relAdresse ad ON an.ANSCHRIFTNR = ad.ANSCHRIFTNR } WHERE (ad.ADRESSENR = ?)", conn)
                            With commOrg.Parameters
                                ' OdbcCommand binds ? placeholders by position, not by name, so
                                ' parameters must be added in placeholder order; the name given
                                ' here is only a label.
                                .Add("Adressnr", Odbc.OdbcType.NVarChar).Value = AdressNr
                            End With

                            Using reader = commOrg.ExecuteReader()
                                ' Only the first row is used; further rows for the same address
                                ' number are ignored.
                                If reader.HasRows AndAlso reader.Read() Then
                                    With reader
                                        If Not IsDBNull(.Item("ADRESSENR")) Then
                                            ' The column value is converted to String implicitly,
                                            ' so numeric columns arrive as text; NULL columns are
                                            ' skipped and keep the empty value set by Clear.
                                            i_AdresseNr = .Item("ADRESSENR")
                                        End If

                                        If Not IsDBNull(.Item("PERSONNR")) Then
                                            i_PersonNr = .Item("PERSONNR")
                                        End If

                                        If Not IsDBNull(.Item("FIRMANR")) Then
                                            i_FirmaNr = .Item("FIRMANR")
                                        End If

                                        If Not IsDBNull(.Item("ANSCHRIFTNR")) Then
                                            i_AnschriftNr = .Item("ANSCHRIFTNR")
                                        End If

                                        If Not IsDBNull(.Item("POSTFACH")) Then
                                            i_Postfach = .Item("POSTFACH")
                                        End If

                                        If Not IsDBNull(.Item("PLZPOSTFACH")) Then
                                            i_PostfachPLZ = .Item("PLZPOSTFACH")
                                        End If

                                        If Not IsDBNull(.Item("PLZORT")) Then
                                            i_PLZOrt = .Item("PLZORT")
                                        End If

                                        If Not IsDBNull(.Item("ORT")) Then
                                            i_Ort = .Item("ORT")
                                        End If

                                        If Not IsDBNull(.Item("STRASSE")) Then
                                            i_Strasse = .Item("STRASSE")
                                        End If

                                        If Not IsDBNull(.Item("LAND")) Then
                                            ' Column LAND goes to BundesLand and STAAT goes to
                                            ' Land; swapping them would change the country line
                                            ' printed by AnschriftErstellen.
                                            i_BundesLand = .Item("LAND")
                                        End If

                                        If Not IsDBNull(.Item("STAAT")) Then
                                            i_Land = .Item("STAAT")
                                        End If
                                        If Not IsDBNull(.Item("LANDKNG")) Then
                                            i_Landkng = .Item("LANDKNG")
                                        End If

                                        If Not IsDBNull(.Item("NAME1")) Then
                                            i_Name1 = .Item("NAME1")
                                        End If
                                        If Not IsDBNull(.Item("NAME2")) Then
                                            i_Name2 = .Item("NAME2")
                                        End If
                                        If Not IsDBNull(.Item("NAME3")) Then
                                            i_Name3 = .Item("NAME3")
                                        End If

                                        .Close()
                                    End With
                                Else

                                End If
                            End Using
                        End Using
                        .Close()
                    End With
                End Using
            Catch ex As Exception
                ' The caught exception becomes the inner exception, together with class name,
                ' method name and the requested address number.
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Laden der Anschrift mit der Nummer: " & AdressNr)
            End Try
            Load = True

        End Function


        ''' <summary>
        ''' Sets every field through its i_ setter, so one PropertyChanged event fires for each of
        ''' the fifteen properties even if they were already empty.
        ''' </summary>
        Public Sub Clear()
            i_AdresseNr = ""
            i_PersonNr = ""
            i_FirmaNr = ""
            i_AnschriftNr = ""
            i_Postfach = ""
            i_PostfachPLZ = ""
            i_PLZOrt = ""
            i_Ort = ""
            i_Strasse = ""
            i_BundesLand = ""
            i_Land = ""
            i_Landkng = ""
            i_Name1 = ""
            i_Name2 = ""
            i_Name3 = ""
        End Sub

        ''' <summary>
        ''' Builds lines in the order Name1, Name2, Name3, street, postcode with town, Land, each
        ''' ending in vbCrLf; empty names are left out, the last three lines never. E.g. Name1 "A",
        ''' empty Name2 and Name3, Strasse "S 1", PLZOrt "12345", Ort "X", Land "Y" gives "A", "S
        ''' 1", "12345 X", "Y" on four lines plus a trailing line break. After Clear the result is a
        ''' line break, a space with a line break, and a line break.
        ''' </summary>
        Public Function AnschriftErstellen() As String
            Dim Anschrift As String = ""

            If Not IsNothing(_strName1) AndAlso Not _strName1 = "" Then
                Anschrift &= _strName1 & vbCrLf
            End If

            If Not IsNothing(_strName2) AndAlso Not _strName2 = "" Then
                Anschrift &= _strName2 & vbCrLf
            End If

            If Not IsNothing(_strName3) AndAlso Not _strName3 = "" Then
                Anschrift &= _strName3 & vbCrLf
            End If

            Anschrift &= _strStrasse & vbCrLf
            ' PLZOrt and Ort are joined with one space even when either is empty, so this line is
            ' never fully empty.
            Anschrift &= _strPLZOrt & " " & _strOrt & vbCrLf
            Anschrift &= _strLand & vbCrLf

            Anschrift &= ""

            Return Anschrift
        End Function

    End Class
End Namespace
