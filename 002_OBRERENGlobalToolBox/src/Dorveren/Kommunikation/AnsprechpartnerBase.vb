Imports System.ComponentModel

Namespace Dorveren.Kommunikation
    Public Class AnsprechpartnerBase
        Implements INotifyPropertyChanged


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
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub
#End Region
#Region "Properitie"

        Private _strName As String = ""
        ''' <summary>
        ''' Filled from the Vorname column, while Nachname below comes from the Name column.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Return _strName
            End Get
        End Property
        Private Property i_Name() As String
            Get
                Return _strName
            End Get
            Set(ByVal value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        Private _strNachname As String = ""
        Public ReadOnly Property Nachname() As String
            Get
                Return _strNachname
            End Get
        End Property
        Private Property i_Nachname() As String
            Get
                Return _strNachname
            End Get
            Set(ByVal value As String)
                _strNachname = value
                NotifyPropertyChanged("Nachname")
            End Set
        End Property

        Private _strSprachKennzeichnung As String = ""
        Public ReadOnly Property SprachKennzeichnung() As String
            Get
                Return _strSprachKennzeichnung
            End Get
        End Property
        ''' <summary>
        ''' Write-only, unlike the Name and Nachname helpers; the public SprachKennzeichnung
        ''' property is the only way to read the value.
        ''' </summary>
        Private WriteOnly Property i_SprachKennzeichnung() As String
            Set(ByVal value As String)
                _strSprachKennzeichnung = value
                NotifyPropertyChanged("SprachKennzeichnung")
            End Set
        End Property

        ''' <summary>
        ''' Defaults to None, which Clear also restores, so an unloaded person or a NULL Sex column
        ''' reads as None.
        ''' </summary>
        Private _Geschlecht As KommunikationDefinition.Geschlecht = KommunikationDefinition.Geschlecht.None
        Public ReadOnly Property Geschlecht As KommunikationDefinition.Geschlecht
            Get
                Return _Geschlecht
            End Get
        End Property
        Private WriteOnly Property i_Geschlecht() As KommunikationDefinition.Geschlecht
            Set(ByVal value As KommunikationDefinition.Geschlecht)
                _Geschlecht = value
                NotifyPropertyChanged("Geschlecht")
            End Set
        End Property

        Private _strPersonNummer As String = ""
        Public ReadOnly Property PersonNummer As String
            Get
                Return _strPersonNummer
            End Get
        End Property
        Private WriteOnly Property i_PersonNummer() As String
            Set(ByVal value As String)
                _strPersonNummer = value
                NotifyPropertyChanged("PersonNummer")
            End Set
        End Property

        Private _strAnrede As String = ""
        Public ReadOnly Property Anrede As String
            Get
                Return _strAnrede
            End Get
        End Property
        Private WriteOnly Property i_Anrede() As String
            Set(ByVal value As String)
                _strAnrede = value
                NotifyPropertyChanged("Anrede")
            End Set
        End Property

#End Region

        Public Sub New(ConnectionString As String)
            _strConnectionString = ConnectionString
        End Sub


        ''' <summary>
        ''' Returns True once the query has run, even when no person matches, in which case all
        ''' values keep their cleared defaults. Every failure leaves as ErrorArgsException carrying
        ''' the person number, so False is never returned.
        ''' </summary>
        Public Function Load(PersonNr As String) As Boolean
            Load = False
            Clear()

            Try
                Using conn As New System.Data.Odbc.OdbcConnection(_strConnectionString)
                    With conn
                        .Open()

                        ' Thrown inside the Try, so the Catch wraps it a second time with the
                        ' person number message.
                        If .State <> ConnectionState.Open Then
                            Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, New Exception("Es konnte keine Verbindung zur Datenbank hergestellt werden."))
                        End If
                        ' Only these six columns are selected; the single ? is bound by position
                        ' from the parameter added below.
                        Using commOrg As New System.Data.Odbc.OdbcCommand("SELECT Vorname,Name,SprachKnz,PersonNr,Sex,Anrede FROM DORVEREN.relPerson WHERE PersonNr = ?", conn)
                            With commOrg.Parameters
                                .Add("PersNr", Odbc.OdbcType.NVarChar).Value = PersonNr
                            End With

                            Using reader = commOrg.ExecuteReader()
                                ' Only the first matching row is read; further rows for the same
                                ' person number are ignored.
                                If reader.HasRows AndAlso reader.Read() Then
                                    With reader
                                        If Not IsDBNull(.Item("Name")) Then
                                            ' Column Name becomes Nachname and Vorname becomes
                                            ' Name; swapping the two would change both public
                                            ' properties.
                                            i_Nachname = .Item("Name")
                                        End If

                                        If Not IsDBNull(.Item("Vorname")) Then
                                            i_Name = .Item("Vorname")
                                        End If

                                        If Not IsDBNull(.Item("SprachKnz")) Then
                                            i_SprachKennzeichnung = .Item("SprachKnz")
                                        End If

                                        If Not IsDBNull(.Item("Sex")) Then
                                            ' Sex is converted to Short and then implicitly to
                                            ' Geschlecht; a non-numeric value makes CShort throw,
                                            ' which the Catch wraps like any other error.
                                            i_Geschlecht = CShort(.Item("Sex"))
                                        End If

                                        If Not IsDBNull(.Item("PersonNr")) Then
                                            i_PersonNummer = .Item("PersonNr")
                                        End If

                                        If Not IsDBNull(.Item("Anrede")) Then
                                            i_Anrede = .Item("Anrede")
                                        End If
                                        .Close()
                                    End With
                                End If
                            End Using
                        End Using
                        .Close()
                    End With
                End Using
            Catch ex As Exception
                Throw New ErrorHandling.ErrorArgsException(Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod().Name, ex, "Fehler beim Laden des Ansprechpartners mit der Personnummer: " & PersonNr)
            End Try
            Load = True
        End Function


        ''' <summary>
        ''' Fires one PropertyChanged event for each of the six properties, also when a value is
        ''' already at its default. Ansprechpartner hides this method with its own Clear, but Load
        ''' here always calls this one.
        ''' </summary>
        Public Sub Clear()
            i_Nachname = ""
            i_Name = ""
            i_PersonNummer = ""
            i_SprachKennzeichnung = ""
            i_Geschlecht = KommunikationDefinition.Geschlecht.None
            i_Anrede = ""
        End Sub



    End Class
End Namespace
