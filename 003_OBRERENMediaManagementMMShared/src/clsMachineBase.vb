' Loads one tblHerstellerTyp row, together with the names from tblHersteller and tblTyp, into
' private fields that are exposed through properties. Both Load overloads end in LoadFromDatabase.
' That method opens its own SqlConnection for each call, runs one parameterized query and fills
' all six fields from the first row. In every ID field, -1 means "nothing loaded". The
' parameterless Load refuses to query while HerstellerTypID is still -1, so a caller sets that
' property first or passes the ID directly. Clear puts every field back into that empty state.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsMachineBase

    Private _strFriendlyName As String = ""
    ''' <summary>
    ''' The protected ID fields share -1 as the not-loaded marker; both Load and ClearMe depend on
    ''' that value.
    ''' </summary>
    Protected _iHerstellerID As Integer = -1
    Protected _iTypID As Integer = -1
    Protected _iHerstellerTypID As Integer = -1

    Private _strTypName As String = ""
    Private _strHerstellerName As String = ""

    Public ReadOnly Property HerstellerName() As String
        Get
            Return _strHerstellerName
        End Get
    End Property

    Public ReadOnly Property TypName() As String
        Get
            Return _strTypName
        End Get
    End Property

    ''' <summary>
    ''' Setting this only stores the key; nothing is read from the database until the parameterless
    ''' Load runs.
    ''' </summary>
    Public Property HerstellerTypID() As Integer
        Get
            Return _iHerstellerTypID
        End Get
        Set(ByVal value As Integer)
            _iHerstellerTypID = value
        End Set
    End Property

    Public Property HerstellerID() As Integer
        Get
            Return _iHerstellerID
        End Get
        Set(ByVal value As Integer)
            _iHerstellerID = value
        End Set
    End Property

    'Die Eigenschaft FriendlyName sollte String.Empty, Nothing oder irgendwann gar nicht zurück
    'geben. Das Ergebnis sollte so im Moment auch in einem Ausgabefeld angezeigt werden.
    Public Property FriendlyName() As String
        Get
            Return _strFriendlyName
        End Get
        Set(ByVal value As String)
            _strFriendlyName = value
        End Set
    End Property

    Public Property TypID() As Integer
        Get
            Return _iTypID
        End Get
        Set(ByVal value As Integer)
            _iTypID = value
        End Set
    End Property

    '<summary>
    '   Parameterlose Load-Methode, Lädt die Daten Anhand der 
    '   gesetzen HerstellerTypID.
    '</summary>
    '<returns>
    '   -Rückgabestatus: FALSE oder TRUE
    '</returns>
    Public Overridable Function Load() As Boolean

        ' With the -1 marker no query is sent and False comes back; any other value, including 0
        ' or a negative number, goes to the database.
        Return If(_iHerstellerTypID = -1, False, LoadFromDatabase(_iHerstellerTypID))
    End Function

    '<summary>
    '   Param-Load-Methode. Lädt die Daten anhand der übergebenen ID
    '   aus der Datenbank.
    '</summary>
    '<returns>
    '   -Rückgabestatus: FALSE oder TRUE
    '</returns>
    '<param name="HerstellerTypIDLoad">
    '   -Integer, ID nach der geladen werden soll. (tblHerstellerTyp.tblHerstellerTypID) 
    '</param>
    Public Overridable Function Load(ByVal HerstellerTypIDLoad As Integer) As Boolean
        ' The ID is not compared with -1 here; the fields are overwritten only when a matching row
        ' is found.
        Return LoadFromDatabase(HerstellerTypIDLoad)
    End Function

    '***PRIVATE FUNKTONEN***

    Private Function LoadFromDatabase(ByVal IDLoad As Object) As Boolean
        ' The implicit function variable starts as False and is set to True only after a row has
        ' been copied, so both early exits yield False.
        Dim strQuery As String

        ' The Application Name suffix labels this connection on the SQL Server side, so its
        ' sessions show up under this class's name.
        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsMachineBase'")

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                ' Failure is reported to the user by message box instead of an exception; the
                ' caller only sees the False result.
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The function variable has not been assigned yet, so this returns False.
                Return LoadFromDatabase   'should be false
            End If

            'staement to load from Database
            strQuery = "SELECT H.tblHerstellerID, H.Hersteller, HT.tblHerstellerTypID, T.Typ, T.tblTypID" & _
                        " FROM tblHersteller AS H INNER JOIN tblHerstellerTyp AS HT ON" & _
                        " H.tblHerstellerID = HT.Hersteller INNER JOIN tblTyp AS T ON" & _
                        " HT.Typ = T.tblTypID where HT.tblHerstellerTypID=@HTID"

            ' The ID reaches the query as an Int parameter, not as text joined into the SQL
            ' string.
            Using oSqlCommand As New SqlCommand(strQuery, oConn)
                With oSqlCommand
                    .Parameters.Add("HTID", SqlDbType.Int)
                    .Parameters("HTID").Value = IDLoad
                End With

                Using oReader As SqlDataReader = oSqlCommand.ExecuteReader

                    With oReader
                        ' When nothing matches, a message names the ID and False is returned;
                        ' fields from an earlier load keep their values.
                        If .HasRows = False Then             'Kein Datensatz vorhanden...?!
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            LoadFromDatabase = False
                            Exit Function
                        Else
                            'Kommt nur ein Datensatz -> Also kein while Statemant,
                            .Read()

                            ' Only the first row is read. FriendlyName joins the two names, so
                            ' Hersteller "A" and Typ "B" give "A - B".
                            _strFriendlyName = .Item("Hersteller").ToString & " - " & .Item("Typ").ToString
                            _strHerstellerName = .Item("Hersteller").ToString
                            _strTypName = .Item("Typ").ToString
                            _iHerstellerID = CType(.Item("tblHerstellerID"), Integer)
                            _iTypID = CType(.Item("tblTypID"), Integer)
                            _iHerstellerTypID = CType(.Item("tblHerstellerTypID"), Integer)

                            .Close()
                            LoadFromDatabase = True
                        End If
                    End With
                End Using
            End Using

            oConn.Close()
        End Using

        Return LoadFromDatabase
    End Function

    ''' <summary>
    ''' Derived classes may override this. The field reset itself lives in the private ClearMe,
    ''' which an override cannot replace.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Restores the same defaults as the field initializers, so a later parameterless Load returns
    ''' False until an ID is set again.
    ''' </summary>
    Private Sub ClearMe()
        _strFriendlyName = ""
        _strHerstellerName = ""
        _strTypName = ""
        _iHerstellerID = -1
        _iTypID = -1
        _iHerstellerTypID = -1
    End Sub

End Class
