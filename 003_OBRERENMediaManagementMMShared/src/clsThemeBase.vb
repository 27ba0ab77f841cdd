' Reads, inserts, updates and deletes single rows of tblTheme, holding one record's ID, name and
' OverwriteThemeForFile value in fields. The ID starts at -1 and is set only by a successful load,
' so Save and Delete need a Load first and do nothing while it is -1. Each write that reaches the
' database raises reload, so a derived class can refresh cached data. The shared SearchID turns a
' theme name into an ID without an instance, and Name and OverwriteThemeForFile changes are
' announced through INotifyPropertyChanged.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class clsThemeBase

    Implements INotifyPropertyChanged

#Region "Declarations Mandant"
    ''' <summary>
    ''' -1 means no record is loaded; it is Protected so clsTheme can pass it back to the base Load.
    ''' </summary>
    Protected _itblThemeID As Integer = -1
    Private _strName As String = ""
    ''' <summary>
    ''' Raised by AddNew, Delete and a successful Save after the connection is closed; clsTheme
    ''' handles it to refill its list.
    ''' </summary>
    Public Event reload()

    Public Enum ThemeSearchTyp As Short
        Name
    End Enum

    Private _iOverwriteThemeForFile As Integer = -1

#End Region

#Region "Properties Theme"
    Public ReadOnly Property ThemeID As Integer
        Get
            Return _itblThemeID
        End Get
    End Property
    ''' <summary>
    ''' The setter raises PropertyChanged every time, even for an unchanged value; loading also goes
    ''' through it, so bound controls update after a load.
    ''' </summary>
    Public Property Name As String
        Get
            Return _strName
        End Get
        Set(value As String)
            _strName = value
            NotifyPropertyChanged("Name")

        End Set
    End Property
    Public Property OverwriteThemeForFile As Integer
        Get
            Return _iOverwriteThemeForFile
        End Get
        Set(value As Integer)
            _iOverwriteThemeForFile = value
            NotifyPropertyChanged("OverwriteThemeForFile")

        End Set

    End Property


#End Region


#Region "Events"
    ''' <summary>
    ''' Shared, so handlers attach to the class rather than an instance; only SearchID raises it,
    ''' where the instance methods show message boxes instead.
    ''' </summary>
    Public Shared Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)

#End Region

#Region "Theme Functions"
    ''' <summary>
    ''' Rereads the current record by its stored ID; returns False if none is loaded or the row
    ''' can't be found.
    ''' </summary>
    Public Overridable Function Load() As Boolean
        If Not _itblThemeID = -1 Then
            'kein Fehler beim Laden
            If LoadFromDatabase(_itblThemeID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    Public Overridable Function Save() As Boolean
        'Datensatz hinzufügen
        Return SaveToDatabase()
    End Function


    Public Overridable Function Load(ByVal tblThemeID As Integer) As Boolean
        Return LoadFromDatabase(tblThemeID)
    End Function
    Public Function AddNew(ByVal Theme As String) As Boolean
        ' An empty name returns False without touching the database, because the function's return
        ' value defaults to False.
        If Theme = "" Then
            Exit Function

        End If
        AddNew = False
        'in der Datenbank speichern
        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Command As New SqlCommand("Insert into tblTheme (Name) Values (@Theme)", Conn)
                With Command
                    .Parameters.Add("Theme", SqlDbType.NVarChar)
                    .Parameters("Theme").Value = Theme
                End With
                ' The new row's ID isn't read back and the instance's fields stay as they were;
                ' SearchID by name can find the ID afterwards.
                Command.ExecuteScalar()

            End Using
            Conn.Close()
            RaiseEvent reload()
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Deletes the row of the loaded ID, raises reload and then resets name and ID, so the instance
    ''' must be loaded again before another Save or Delete.
    ''' </summary>
    Public Function Delete() As Boolean
        Delete = False
        If _itblThemeID = -1 Then
            Exit Function
        End If


        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Command As New SqlCommand("delete from tblTheme where tblThemeID=@ID", Conn)
                With Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblThemeID
                End With
                Command.ExecuteScalar()
            End Using
            Conn.Close()
            Delete = True
            RaiseEvent reload()
            ' This is the base's private ClearMe, so OverwriteThemeForFile keeps its value and a
            ' derived class's own clearing isn't run.
            ClearMe()

        End Using

    End Function

    Private Function LoadFromDatabase(ByVal IDLoad As Object) As Boolean

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Using Command As New SqlCommand("SELECT * from tblTheme where tblThemeID=@ID", Conn)
                With Command
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = IDLoad
                End With
                Using dr As SqlDataReader = Command.ExecuteReader
                    With dr
                        ' With no matching row a message box appears and all fields, including the
                        ' ID, keep their previous values.
                        If Not .HasRows Then
                            MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If

                        .Read()

                        Name = .Item("Name").ToString
                        OverwriteThemeForFile = CType(.Item("OverwriteThemeForFile"), Integer)

                        ' The ID is set last, so it only changes once name and flag were read.
                        _itblThemeID = CType(IDLoad, Integer)

                        .Close()
                    End With
                End Using
            End Using
            Conn.Close()
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Writes name and OverwriteThemeForFile back to the row of the loaded ID; returns False
    ''' without a query while the ID is -1.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean
        Dim RetValue As Boolean = False
        'Speichern des Themes
        If _itblThemeID = -1 Then
            Exit Function
        End If

        Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
            Conn.Open()
            If Not Conn.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using Command As New SqlCommand("Update tblTheme Set Name=@Name,OverwriteThemeForFile=@OverwriteThemeForFile where tblThemeID=@ID", Conn)
                With Command
                    .Parameters.Add("OverwriteThemeForFile", SqlDbType.Int)
                    .Parameters("OverwriteThemeForFile").Value = _iOverwriteThemeForFile
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _itblThemeID
                    .Parameters.Add("Name", SqlDbType.NVarChar)
                    .Parameters("Name").Value = _strName


                End With
                Command.ExecuteNonQuery()
            End Using
            Conn.Close()
            RetValue = True
            RaiseEvent reload()
        End Using

        Return RetValue

    End Function

    ''' <summary>
    ''' Returns the tblThemeID for a search value, or -1 when the value is Nothing, nothing matches,
    ''' the connection check fails or an exception occurs; errors go out through ErrorOccurred
    ''' instead of being thrown.
    ''' </summary>
    Public Shared Function SearchID(ByVal SearchValue1 As Object, ByVal SearchType As ThemeSearchTyp) As Integer

        'Rückgabewert initialisieren
        SearchID = -1
        If IsNothing(SearchValue1) Then
            Exit Function
        End If
        Try
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTheme'")
                Conn.Open()
                If Not Conn.State = ConnectionState.Open Then

                    RaiseEvent ErrorOccurred(New ErrorArgs("clsThemeBase", "SearchID", ErrorArgsDefinitions.FriendlyErrorText.ErrorInDataTransfer))
                    Exit Function
                End If
                Using Command As New SqlCommand
                    With Command
                        .Connection = Conn
                        Select Case SearchType
                            Case ThemeSearchTyp.Name

                                .CommandText = _
                                    "Select tblThemeID From tblTheme " + _
                                    "Where Name=@Name"

                                ' If several rows share the name, ExecuteScalar returns the ID
                                ' from the first row.
                                .Parameters.Add("Name", SqlDbType.NVarChar).Value = CType(SearchValue1, String)

                        End Select
                        ' ExecuteScalar returns Nothing when no row matches; TryParse then fails
                        ' and sets SearchID to 0. Example: a name not in tblTheme gives Nothing,
                        ' then 0, then -1 on the next line.
                        Integer.TryParse(.ExecuteScalar(), SearchID)
                        ' 0 is mapped to -1 so callers test one not-found value; a stored ID of 0
                        ' would be reported as -1 as well.
                        If SearchID = 0 Then SearchID = -1
                    End With
                End Using
                Conn.Close()

            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsThemeBase", "SearchID", ex, "Fehler beim Suchen eines Datensatzes in der Datenbank."))
        End Try
    End Function

    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no PropertyChanged is raised for the reset name.
    ''' </summary>
    Private Sub ClearMe()

        _strName = ""
        _itblThemeID = -1

    End Sub
#End Region


#Region "INotifyPropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' info must match the property name for bindings to pick up the change.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub
#End Region



End Class
