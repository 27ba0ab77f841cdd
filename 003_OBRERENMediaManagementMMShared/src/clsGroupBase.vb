' Holds one tblGroup row in memory and keeps it in step with the SQL catalog database, raising
' PropertyChanged from every property setter so bound controls stay current. Load and Load(ID)
' both go through LoadFromDatabase, which fills the fields from the row and takes its tblGroupID
' as the instance's ID. Save then writes all fields back to the row with that ID. Add inserts a
' fresh row with default values without touching this instance. RemoveMachine deletes a machine
' link of the loaded group, reloads the group and raises Reload, so it needs an earlier Load,
' since ID -1 marks an instance with no row.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.Global.Enums.Definitions.Enums
Imports System.Data.SqlClient
''' <summary>
''' Klasse zur Aufnahme der Gruppen Details
''' </summary>
Public Class clsGroupBase
	Implements INotifyPropertyChanged

#Region "Private"
	''' <summary>
	''' -1 means no database row has been loaded; Load(), RemoveMachine and Save all act on this
	''' value, and within this class only LoadFromDatabase and ClearMe change it. Being Protected,
	''' derived classes can set it as well.
	''' </summary>
	Protected _iGroupID As Integer = -1
	Private _strName As String = ""
	Private _strBeschreibung As String = ""
	Private _strStatischX As String = ""
	Private _strAGWX As String = ""
	Private _strStatischSTS As String = ""
	Private _strAGWSTS As String = ""
	Private _strRevolverSize As String = ""
	''' <summary>
	''' -1 is the "unset" turret type, the same value Add writes to the RevolverTyp column and
	''' ClearMe restores.
	''' </summary>
	Private _RevolverTyp As Turrets = -1
	''' <summary>
	''' The same fixed default date is written by Add and restored by ClearMe, so a new instance and
	''' a newly added row start with equal dates.
	''' </summary>
	Private _BlacklistDate As Date = New Date(2004, 1, 1)
	Private _LastActualisationDate As Date = New Date(2004, 1, 1)
#End Region
#Region "Events"
	''' <summary>
	''' Raised by RemoveMachine after the group has been reloaded, so listeners can refresh from
	''' current values.
	''' </summary>
	Public Shadows Event Reload()
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Each setter passes its own property name, which lets bindings match the notification to the
	''' changed property.
	''' </summary>
	Private Sub NotifyPropertyChanged(Info As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(Info))
	End Sub


#End Region
#Region "Properties"

	Property BlacklistDate As Date
		Get
			Return _BlacklistDate
		End Get
		Set(value As Date)
			_BlacklistDate = value
			NotifyPropertyChanged("BlacklistDate")
		End Set
	End Property
	Property LastActualisationDate As Date
		Get
			Return _LastActualisationDate
		End Get
		Set(value As Date)
			_LastActualisationDate = value
			NotifyPropertyChanged("LastActualisationDate")
		End Set
	End Property
	Public Property Name As String
		Get
			Return _strName
		End Get
		Set(value As String)
			_strName = value
			NotifyPropertyChanged("Name")
		End Set
	End Property
	Public Property RevolverSize As String
		Get
			Return _strRevolverSize
		End Get
		Set(value As String)
			_strRevolverSize = value
			NotifyPropertyChanged("RevolverSize")
		End Set
	End Property
	Public Property StatischX As String
		Get
			Return _strStatischX
		End Get
		Set(value As String)
			_strStatischX = value
			NotifyPropertyChanged("StatischX")
		End Set
	End Property
	Public Property AGWX As String
		Get
			Return _strAGWX
		End Get
		Set(value As String)
			_strAGWX = value
			NotifyPropertyChanged("AGWX")
		End Set
	End Property
	Public Property StatischSTS As String
		Get
			Return _strStatischSTS
		End Get
		Set(value As String)
			_strStatischSTS = value
			NotifyPropertyChanged("StatischSTS")
		End Set
	End Property
	Public Property AGWSTS As String
		Get
			Return _strAGWSTS
		End Get
		Set(value As String)
			_strAGWSTS = value
			NotifyPropertyChanged("AGWSTS")
		End Set
	End Property
	Public Property Beschreibung As String
		Get
			Return _strBeschreibung
		End Get
		Set(value As String)
			_strBeschreibung = value
			NotifyPropertyChanged("Beschreibung")
		End Set
	End Property
	Public Property RevolverTyp As Enums.Turrets
		Get
			Return _RevolverTyp
		End Get
		Set(value As Enums.Turrets)
			_RevolverTyp = value
			NotifyPropertyChanged("RevolverTyp")
		End Set
	End Property

	''' <summary>
	'''ID
	''' </summary>
	Public ReadOnly Property GroupID As Integer
		Get
			Return _iGroupID
		End Get
	End Property

#End Region
#Region "Standard-Routinen der Datenklasse"
	Public Sub New()
	End Sub
	''' <summary>
	''' Inserts a tblGroup row named GroupName with empty strings, RevolverTyp -1 and the default
	''' blacklist date. It returns True when ExecuteNonQuery reports at least one affected row. This
	''' instance's fields and ID stay unchanged, so the new group must be loaded separately before
	''' it can be edited or saved.
	''' </summary>
	Public Function Add(GroupName As String) As Boolean
		Dim bReturn As Boolean = False
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupBase'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return bReturn
			End If
			Using m_tcmdSQLCommand As New SqlCommand("insert into tblGroup (Name,BlacklistDate,StatischX,AGWX,StatischSTS,AGWSTS,RevolverSize,RevolverTyp) Values (@Name,@BlacklistDate,@StatischX,@AGWX,@StatischSTS,@AGWSTS,@RevolverSize,@RevolverTyp)", Conn)
				With m_tcmdSQLCommand
					.Parameters.Add("Name", SqlDbType.NVarChar).Value = GroupName
					.Parameters.Add("StatischX", SqlDbType.NVarChar).Value = ""
					.Parameters.Add("AGWX", SqlDbType.NVarChar).Value = ""
					.Parameters.Add("StatischSTS", SqlDbType.NVarChar).Value = ""
					.Parameters.Add("AGWSTS", SqlDbType.NVarChar).Value = ""
					.Parameters.Add("RevolverSize", SqlDbType.NVarChar).Value = ""
					.Parameters.Add("RevolverTyp", SqlDbType.Int).Value = -1
					.Parameters.Add("BlacklistDate", SqlDbType.Date).Value = New Date(2004, 1, 1)
					.Parameters.Add("LastMachineActualisation", SqlDbType.NVarChar).Value = _LastActualisationDate
				End With
				Dim i As Integer = m_tcmdSQLCommand.ExecuteNonQuery
				bReturn = i > 0
			End Using
			' Schließen der Datenbank-Verbindung
			Conn.Close()
		End Using
		Return bReturn
	End Function

	''' <summary>
	''' Deletes the link between this group and the given machine specification from
	''' tblGroupMachines, then refreshes. It returns False only when no group ID is set or the
	''' connection is not open; otherwise it returns True whether or not a link row existed.
	''' </summary>
	Public Function RemoveMachine(tblSpezifikationTypHerstellerID As Integer) As Boolean
		Dim MachineSpec As New clsMachineSpec("de")
		Dim bReturn As Boolean = False
		' Without a loaded ID the delete would target GroupID -1, so the method stops before
		' opening a connection.
		If _iGroupID = -1 Then
			'groupid not set so group should not exist!
			Return bReturn
		End If
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupBase'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return bReturn
			End If
			Using m_tcmdSQLCommand As New SqlCommand("delete from tblGroupMachines where SpezifikationTypHersteller=@SpezifikationSet and GroupID=@GroupID", Conn)
				With m_tcmdSQLCommand
					.Parameters.Add("GroupID", SqlDbType.Int)
					.Parameters("GroupID").Value = _iGroupID
					.Parameters.Add("SpezifikationSet", SqlDbType.Int)
					.Parameters("SpezifikationSet").Value = tblSpezifikationTypHerstellerID
				End With
				m_tcmdSQLCommand.ExecuteNonQuery()
			End Using
			Conn.Close()
		End Using
		' Reloads this group's fields before Reload fires, so handlers already see the current
		' database state.
		Load()
		RaiseEvent Reload()
		' The machine specification is loaded into its own instance after the delete. If its group
		' collection is then empty, the user is told that the machine no longer belongs to any
		' group.
		If MachineSpec.Load(tblSpezifikationTypHerstellerID) Then
			If MachineSpec.Groups.Groups.Count = 0 Then
				MessageBox.Show("Maschine " & MachineSpec.FriendlyName & " gehört keiner Gruppe mehr an. Bitte prüfen!")
			End If
		End If
		Return True
	End Function

	''' <summary>
	''' Laden anhand der geladeenen ID
	''' </summary>
	Public Overridable Function Load() As Boolean
		If _iGroupID <> -1 Then
			Return LoadFromDatabase(_iGroupID)
		Else
			'GruppenID nicht gesetzt, und Variablen auch nicht? geht nicht!
		End If
	End Function

	''' <summary>
	''' Daten laden
	''' </summary>
	''' <param name="GroupIDLoad">Gewünschte ID</param>
	Public Overridable Function Load(GroupIDLoad As Integer) As Boolean
		Return LoadFromDatabase(GroupIDLoad)
	End Function

	''' <summary>
	''' Reads the tblGroup row whose tblGroupID equals IDLoad and copies it into the instance.
	''' String and turret columns go through the property setters and raise PropertyChanged. The ID
	''' and both dates are written straight to the fields and raise nothing. A missing row shows a
	''' message and returns False, leaving all fields as they were.
	''' </summary>
	Private Function LoadFromDatabase(IDLoad As Object) As Boolean
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupBase'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return False
			End If
			Using ComToView As New SqlCommand("SELECT * from tblGroup where tblGroupID=@GID", Conn)
				With ComToView
					.Parameters.Add("GID", SqlDbType.Int)
					.Parameters("GID").Value = IDLoad
				End With
				Using SQLRead As SqlDataReader = ComToView.ExecuteReader
					With SQLRead
						If .HasRows = False Then
							MessageBox.Show("Kein Quelldatensatz für ID " & IDLoad & " gefunden", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
							Return False
						End If
						.Read()
						Name = .Item("Name").ToString
						Beschreibung = .Item("Beschreibung").ToString
						' Taking the row's ID here is what lets a later Save, Load() or
						' RemoveMachine target the same row.
						_iGroupID = .Item("tblGroupID")
						RevolverTyp = CInt(.Item("RevolverTyp"))
						AGWSTS = .Item("AGWSTS")
						AGWX = .Item("AGWX")
						StatischSTS = .Item("StatischSTS")
						StatischX = .Item("StatischX")
						' A NULL date column keeps the date the instance already held, such as the
						' default from construction or ClearMe.
						If Not IsDBNull(.Item("BlacklistDate")) Then
							_BlacklistDate = .Item("BlacklistDate")
						End If

						If Not IsDBNull(.Item("LastMachineActualisation")) Then
							_LastActualisationDate = .Item("LastMachineActualisation")
						End If
						RevolverSize = .Item("RevolverSize")
						.Close()
					End With
				End Using
			End Using
			' Schließen der Datenbank-Verbindung
			Conn.Close()
			Return True
		End Using

	End Function

	''' <summary>
	''' Updates every column of the row whose tblGroupID is the current ID from the fields. It
	''' returns True once the statement executes; the affected row count is not part of the result,
	''' so an unloaded instance with ID -1 also reports True.
	''' </summary>
	Public Function Save() As Boolean
		Dim bReturn As Boolean = False
		Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";" & "Application Name='MMShared - clsGroupBase'")
			Conn.Open()
			If Conn.State <> ConnectionState.Open Then
				MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Return bReturn
			End If
			Using m_tcmdSQLCommand As New SqlCommand("Update tblGroup Set Name=@Name,Beschreibung=@Beschreibung,AGWSTS=@AGWSTS,AGWX=@AGWX,StatischSTS=@StatischSTS,StatischX=@StatischX,BlacklistDate=@BlacklistDate,RevolverSize=@RevolverSize,RevolverTyp=@RevolverTyp,LastMachineActualisation=@LastMachineActualisation where tblGroupID=@GID", Conn)
				' Hinzunahme aller benötigten Parameter
				With m_tcmdSQLCommand
					.Parameters.Add("GID", SqlDbType.Int).Value = _iGroupID
					.Parameters.Add("Name", SqlDbType.NVarChar).Value = _strName
					.Parameters.Add("Beschreibung", SqlDbType.NVarChar).Value = _strBeschreibung
					.Parameters.Add("AGWSTS", SqlDbType.NVarChar).Value = _strAGWSTS
					.Parameters.Add("AGWX", SqlDbType.NVarChar).Value = _strAGWX
					.Parameters.Add("StatischSTS", SqlDbType.NVarChar).Value = _strStatischSTS
					.Parameters.Add("StatischX", SqlDbType.NVarChar).Value = _strStatischX
					.Parameters.Add("BlacklistDate", SqlDbType.DateTime).Value = _BlacklistDate
					.Parameters.Add("LastMachineActualisation", SqlDbType.DateTime).Value = _LastActualisationDate
					.Parameters.Add("RevolverSize", SqlDbType.NVarChar).Value = _strRevolverSize
					.Parameters.Add("RevolverTyp", SqlDbType.Int).Value = _RevolverTyp
				End With
				' und UPDATE-SQL-Statement absetzen
				Dim i As Integer = m_tcmdSQLCommand.ExecuteNonQuery
				bReturn = True
			End Using
			Conn.Close()
		End Using
		Return bReturn
	End Function


	''' <summary>
	''' Instanz zurücksetzen
	''' </summary>
	Public Overridable Sub Clear()
		ClearMe()
	End Sub
	''' <summary>
	''' Writes the fields directly rather than through the properties, so a reset raises no
	''' PropertyChanged. The values match the field initializers, including ID -1.
	''' </summary>
	Private Sub ClearMe()
		_iGroupID = -1
		_strName = ""
		_strBeschreibung = ""
		_strStatischX = ""
		_strAGWX = ""
		_strStatischSTS = ""
		_strAGWSTS = ""
		_strRevolverSize = ""
		_RevolverTyp = -1
		_BlacklistDate = New Date(2004, 1, 1)
		_LastActualisationDate = New Date(2004, 1, 1)

	End Sub
#End Region

End Class
