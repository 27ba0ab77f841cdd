' Holds the suggestion definitions assigned to one SpezifikationTypHersteller ID, as read from the
' catalog SQL database. Load with an ID stores that ID and calls LoadFromDatabase, which fills two
' views of the same assignment: a SortedList of clsSuggestionBase objects keyed by definition ID,
' and a typed DataTable of the full definition rows. The stored ID is shared by Load(), delete and
' clear, and -1 there means none is set. Load(ID) must therefore come first, or the parameterless
' Load and delete return False.
Imports System.Windows.Forms

Public Class clsSuggestionMachineSpec
    ''' <summary>
    ''' Keys are definition IDs, so the list iterates in ascending ID order.
    ''' </summary>
    Private _colSuggestions As New SortedList(Of Integer, clsSuggestionBase)
    ''' <summary>
    ''' -1 marks that no ID is set; Load() and delete check for it before touching the database.
    ''' </summary>
    Private _iSpezifikationTypHerstellerID As Integer = -1
    Private _dtSuggestionsList As New dsSuggestion.tblSuggestionDefinitionDataTable
    Public ReadOnly Property SuggestionsList As dsSuggestion.tblSuggestionDefinitionDataTable
        Get
            Return _dtSuggestionsList
        End Get
    End Property
    Public ReadOnly Property Suggestions As SortedList(Of Integer, clsSuggestionBase)
        Get
            Return _colSuggestions
        End Get
    End Property
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Lädt ein Suggestion Set
    ''' STH ID vor Verwendung notieren
    ''' </summary>
    ''' <returns></returns>
    Public Overridable Function Load() As Boolean
        Dim bReturn As Boolean = False
        If _iSpezifikationTypHerstellerID = -1 Then Return bReturn
        bReturn = LoadFromDatabase(_iSpezifikationTypHerstellerID)
        Return bReturn
    End Function
    ''' <summary>
    ''' Lädt ein Suggestion Set
    ''' </summary>
    ''' <param name="SpezifikationTypHerstellerIDLoad"></param>
    ''' <returns></returns>
    Public Overridable Function Load(SpezifikationTypHerstellerIDLoad As Integer) As Boolean
        ' The ID is stored before loading, so it stays set even if the load fails, and a later
        ' Load() retries the same ID.
        _iSpezifikationTypHerstellerID = SpezifikationTypHerstellerIDLoad
        Return LoadFromDatabase(SpezifikationTypHerstellerIDLoad)
    End Function

    Private Function LoadFromDatabase(SpezifikationTypHerstellerID As Object) As Boolean
        Dim bReturn As Boolean = False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSuggestionMachineSpec'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            'Load List
            Using cmd As New SqlClient.SqlCommand("SELECT SGA.FK_tblSuggestionDefinitionID from tblSuggestionAllocation as SGA where SGA.FK_tblSpezifikationTypHerstellerID=@STHID", cn)
                With cmd
                    .Parameters.Add("STHID", SqlDbType.Int)
                    .Parameters("STHID").Value = SpezifikationTypHerstellerID
                End With
                ' Cleared before reading so that a second Load replaces the previous set instead
                ' of adding to it.
                _colSuggestions.Clear()
                Using rd As SqlClient.SqlDataReader = cmd.ExecuteReader
                    With rd
                        ' With no rows the collection stays empty, the second query still runs and
                        ' the method returns True, so True means the load ran, not that
                        ' suggestions exist.
                        If .HasRows = True Then
                            While .Read
                                ' Each row yields one clsSuggestionBase built from its definition
                                ' ID; the same definition ID appearing twice for one STH ID would
                                ' make SortedList.Add throw.
                                _colSuggestions.Add(.Item("FK_tblSuggestionDefinitionID"), New clsSuggestionBase(CInt(.Item("FK_tblSuggestionDefinitionID"))))
                            End While
                        End If
                        .Close()
                    End With
                End Using
            End Using
            'Load List DataTable for Fast Display
            Using cmd As New SqlClient.SqlCommand("SELECT SD.* from tblSuggestionDefinition as SD inner join tblSuggestionAllocation as SGA on SD.tblSuggestionDefinitionID=SGA.fk_tblSuggestionDefinitionID where SGA.FK_tblSpezifikationTypHerstellerID=@STHID", cn)
                With cmd
                    .Parameters.Add("STHID", SqlDbType.Int)
                    .Parameters("STHID").Value = SpezifikationTypHerstellerID
                End With
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    _dtSuggestionsList.Clear()
                    da.Fill(_dtSuggestionsList)
                End Using
                bReturn = True
            End Using
            cn.Close()
        End Using
        Return bReturn
    End Function
    Public Function delete() As Boolean
        Dim bReturn As Boolean = False
        If _iSpezifikationTypHerstellerID = -1 Then Return False
        Using cn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsSuggestionMachineSpec'")
            cn.Open()
            If cn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Removes only the allocation rows for this STH ID; the rows in
            ' tblSuggestionDefinition stay.
            Using cmd As New SqlClient.SqlCommand("delete from tblSuggestionAllocation where FK_tblSpezifikationTypHerstellerID=@ID", cn)
                With cmd
                    .Parameters.Add("ID", SqlDbType.Int)
                    .Parameters("ID").Value = _iSpezifikationTypHerstellerID
                End With
                cmd.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
        ' Resetting the ID to -1 means a following Load() returns False until Load(ID) is called
        ' again.
        ClearMe()
        Return True
    End Function
    ''' <summary>
    ''' Resets the in-memory state only; nothing is deleted in the database.
    ''' </summary>
    Public Sub clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _colSuggestions.Clear()
        _iSpezifikationTypHerstellerID = -1
        _dtSuggestionsList.Clear()
    End Sub
End Class
