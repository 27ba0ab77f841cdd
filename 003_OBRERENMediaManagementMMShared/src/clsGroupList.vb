' Keeps a DataTable of tblGroup rows for display and, for one machine specification, a sorted
' collection of fully loaded clsGroupBase objects keyed by group ID. The constructor and Load()
' fill the table with all groups ordered by name. Load(ID) fills it only with the groups linked to
' that specification through tblGroupMachines, then rebuilds Groups from those rows, and only that
' path fills Groups.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class clsGroupList
	Public ReadOnly Property Groups As Collections.Generic.SortedList(Of Integer, clsGroupBase)
		Get
			Return _colGroups
		End Get
	End Property
	''' <summary>
	''' The same table object is reused: each load clears its rows and fills it again, so bound
	''' controls keep their reference unless GroupList is replaced.
	''' </summary>
	Private _dtGroupList As New DataTable("GroupList")
	Private _colGroups As New Collections.Generic.SortedList(Of Integer, clsGroupBase)
	Public Property GroupList As DataTable
		Get
			Return _dtGroupList
		End Get
		Set(value As DataTable)
			_dtGroupList = value
		End Set
	End Property
	Public Sub New()
		MyBase.New()
		LoadList()
	End Sub

	Public Function Load() As Boolean
		Return LoadList()
	End Function

	Public Function Load(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
		Return LoadListforSpec(tblSpezifikationTypHerstellerID)
	End Function

	''' <summary>
	''' Leaves _colGroups untouched, so Groups still holds the result of an earlier Load(ID).
	''' </summary>
	Private Function LoadList() As Boolean
		Dim bReturn As Boolean = False
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupList'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return bReturn
			End If
			Dim sSQL As String = "SELECT * from tblGroup order by Name"
			Using SQLCommand As New SqlCommand(sSQL, Conn)
				Using da As New SqlDataAdapter(SQLCommand)
					'Sicherstellen, dass alles sauber ist
					_dtGroupList.Clear()
					' und dann das gewünschte Suchergebnis laden
					da.Fill(_dtGroupList)
					bReturn = True
				End Using
			End Using
			Conn.Close()
		End Using
		Return bReturn
	End Function
	Private Function LoadListforSpec(tblSpezifikationTypHerstellerID As Integer) As Boolean
		Dim bReturn As Boolean = False
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupList'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return bReturn
			End If
			Dim sSQL As String = "SELECT gr.* from tblGroup as gr inner join tblGroupMachines as gm on gr.tblGroupID=gm.GroupID where gm.SpezifikationTypHersteller=@ID"
			Using SQLCommand As New SqlCommand(sSQL, Conn)
				With SQLCommand
					.Parameters.Add("ID", SqlDbType.Int)
					.Parameters("ID").Value = tblSpezifikationTypHerstellerID
				End With
				Using da As New SqlDataAdapter(SQLCommand)
					'Sicherstellen, dass alles sauber ist
					_dtGroupList.Clear()
					' und dann das gewünschte Suchergebnis laden
					da.Fill(_dtGroupList)
					LoadCollection()
					bReturn = True
				End Using
			End Using
			Conn.Close()
		End Using
		Return bReturn
	End Function
	''' <summary>
	''' Loads each row's group again by ID through clsGroupBase, which opens one connection per row,
	''' and skips any group whose load returns False. A group linked twice to the same specification
	''' appears twice in the join, and SortedList.Add then throws on the duplicate key.
	''' </summary>
	Private Sub LoadCollection()

		_colGroups.Clear()
		For Each row As DataRow In _dtGroupList.Rows
			Dim newGroupBase As New clsGroupBase
			If newGroupBase.Load(CInt(row("tblGroupID"))) Then
				_colGroups.Add(CInt(row("tblGroupID")), newGroupBase)
			End If
		Next
	End Sub
	Public Sub Clear()
		ClearMe()
	End Sub
	''' <summary>
	''' Empties only the table; Groups keeps its entries until the next Load(ID).
	''' </summary>
	Private Sub ClearMe()
		_dtGroupList.Clear()
	End Sub
End Class
