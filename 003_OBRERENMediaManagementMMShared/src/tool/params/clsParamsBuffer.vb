' Reads and writes rows of the tblParamsBuffer SQL table, where each row pairs an MNR with a
' parameter value string and an optional dimensioning link, then applies those buffered strings
' through clsParams. One instance holds the fields of a single row. Load fills them, Update and
' Delete act on the held ID, and AddNew, SearchMNR and the LoadList overloads work from their
' arguments instead. Every database method opens its own connection from the application settings
' and reports failures through ErrorOccurred instead of throwing, returning False, -1 or 0.
' Datenuebernahme needs a prior LoadList, because it walks only the rows that LoadList flagged
' with Chk.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports namHM = OBREREN.MediaManagement.MMShared.tool.obrerenHandling
Imports namMM = OBREREN.MediaManagement.MMShared.tool.MM
Imports OBREREN.Global.ToolBox.DialogExtension
Imports namPL = OBREREN.Cad.Profile.Logic.Document.DrawingDoc.Paths

Namespace tool.params

    Public Class clsParamsBuffer
        Implements System.ComponentModel.INotifyPropertyChanged
        ''' <summary>
        ''' Raised by every catch block and every failed connection check, so a caller that ignores
        ''' it sees only the False, -1 or 0 return value.
        ''' </summary>
        Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Raised after AddNew succeeds, after Update changes exactly one row, and after any Delete
        ''' that gets through its connection block, even when that Delete removed no row.
        ''' </summary>
        Public Event DataChanged()

        ''' <summary>
        ''' Passes the public property name, so bound controls refresh. Both the public setters and
        ''' the private i_ setters call it.
        ''' </summary>
        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
        End Sub


        ''' <summary>
        ''' Holds 0 on a new instance and -1 after clear. Delete treats only -1 as "no record".
        ''' </summary>
        Private _itblParamsBufferID As Integer
        Public ReadOnly Property tblParamsBufferID() As Integer
            Get
                Return _itblParamsBufferID
            End Get
        End Property
        ''' <summary>
        ''' A private write-only setter lets Load change the read-only tblParamsBufferID and still
        ''' notify bindings. Each audit field below uses the same i_ pattern.
        ''' </summary>
        Private WriteOnly Property i_tblParamsBufferID() As Integer
            Set(ByVal Value As Integer)
                _itblParamsBufferID = Value
                NotifyPropertyChanged("tblParamsBufferID")
            End Set
        End Property

        Private _strMNR As String
        Public Property MNR() As String
            Get
                Return _strMNR
            End Get
            Set(ByVal Value As String)
                _strMNR = Value
                NotifyPropertyChanged("MNR")
            End Set
        End Property

        Private _strParamsValueString As String
        Public Property ParamsValueString() As String
            Get
                Return _strParamsValueString
            End Get
            Set(ByVal Value As String)
                _strParamsValueString = Value
                NotifyPropertyChanged("ParamsValueString")
            End Set
        End Property

        Private _tblParamsBuffer As dsParams.tblParamsBufferDataTable = New dsParams.tblParamsBufferDataTable
        Public Property tblParamsBuffer() As dsParams.tblParamsBufferDataTable
            Get
                Return _tblParamsBuffer
            End Get
            Set(ByVal Value As dsParams.tblParamsBufferDataTable)
                _tblParamsBuffer = Value
            End Set
        End Property

        Private _ParamsBufferWithChk As dsParams.ParamsBufferWithChkDataTable = New dsParams.ParamsBufferWithChkDataTable
        ''' <summary>
        ''' Assigning a different table replaces the one that LoadList fills and Datenuebernahme
        ''' reads. No PropertyChanged is raised here.
        ''' </summary>
        Public Property ParamsBufferWithChk() As dsParams.ParamsBufferWithChkDataTable
            Get
                Return _ParamsBufferWithChk
            End Get
            Set(ByVal Value As dsParams.ParamsBufferWithChkDataTable)
                _ParamsBufferWithChk = Value
            End Set
        End Property
        ''' <summary>
        ''' -1 means no dimensioning link, and Update stores it as NULL. The setter raises no
        ''' PropertyChanged, and Load writes the field directly.
        ''' </summary>
        Private _fk_tblDimensioningID As Integer = -1
        Public Property fk_tblDimensioningID As Integer
            Get
                Return _fk_tblDimensioningID
            End Get
            Set(value As Integer)
                _fk_tblDimensioningID = value
            End Set
        End Property


        ''' <summary>
        ''' clear never resets the audit fields, and Load only writes the ones that are non-null.
        ''' After a Load of an unknown ID they still show the previous record's values.
        ''' </summary>
        Dim _dtCreated As Date
        Public ReadOnly Property Created() As Date
            Get
                Return _dtCreated
            End Get
        End Property
        Private WriteOnly Property i_Created() As Date
            Set(ByVal Value As Date)
                _dtCreated = Value
                NotifyPropertyChanged("Created")
            End Set
        End Property

        Dim _dtModified As Date
        Public ReadOnly Property Modified() As Date
            Get
                Return _dtModified
            End Get
        End Property
        Private WriteOnly Property i_Modified() As Date
            Set(ByVal Value As Date)
                _dtModified = Value
                NotifyPropertyChanged("Modified")
            End Set
        End Property

        Dim _strCreatedBy As String
        Public ReadOnly Property CreatedBy() As String
            Get
                Return _strCreatedBy
            End Get
        End Property
        Private WriteOnly Property i_CreatedBy() As String
            Set(ByVal Value As String)
                _strCreatedBy = Value
                NotifyPropertyChanged("CreatedBy")
            End Set
        End Property

        Dim _strModifiedBy As String
        Public ReadOnly Property ModifiedBy() As String
            Get
                Return _strModifiedBy
            End Get
        End Property
        Private WriteOnly Property i_ModifiedBy() As String
            Set(ByVal Value As String)
                _strModifiedBy = Value
                NotifyPropertyChanged("ModifiedBy")
            End Set
        End Property
        Dim _strCreatedHost As String
        Public ReadOnly Property CreatedHost() As String
            Get
                Return _strCreatedHost
            End Get
        End Property
        Private WriteOnly Property i_CreatedHost() As String
            Set(ByVal Value As String)
                _strCreatedHost = Value
                NotifyPropertyChanged("CreatedHost")
            End Set
        End Property
        Dim _strModifiedHost As String
        Public ReadOnly Property ModifiedHost() As String
            Get
                Return _strModifiedHost
            End Get
        End Property
        Private WriteOnly Property i_ModifiedHost() As String
            Set(ByVal Value As String)
                _strModifiedHost = Value
                NotifyPropertyChanged("ModifiedHost")
            End Set
        End Property

        Public Function Load(ByVal iID As Integer) As Boolean
            Return LoadFromDataBase(iID)
        End Function

        ''' <summary>
        ''' Clears the held fields first, then copies the single matching row into them. The result
        ''' is False on a failed connection or an exception, and True otherwise, including when no
        ''' row has the ID. Callers tell a miss by tblParamsBufferID still being -1 from clear.
        ''' </summary>
        Protected Function LoadFromDataBase(ByVal iID As Integer) As Boolean
            clear()
            Try
                ' Each call opens a new connection from the catalog connection string in the
                ' application settings. The Using block closes it even when an exception is
                ' thrown.
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) 'Connection open 
                    sqlConn.Open()
                    ' A failing Open throws and lands in the catch below. This check covers a
                    ' connection that returns without being open.
                    If sqlConn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, "Laden fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return False
                    End If
                    Using com As New SqlClient.SqlCommand("Select * From tblParamsBuffer Where tblParamsBufferID=@ID", sqlConn)
                        com.Parameters.Add("ID", SqlDbType.Int).Value = iID
                        Using reader As SqlDataReader = com.ExecuteReader
                            With reader
                                ' Read moves to the first row, and HasRows then tells whether the
                                ' query returned one. An unknown ID therefore skips every
                                ' assignment.
                                .Read()
                                If .HasRows Then
                                    ' A null fk_tblDimensioningID column leaves the property at
                                    ' -1 after Load.
                                    If Not IsDBNull(.Item("tblParamsBufferID")) Then i_tblParamsBufferID = .Item("tblParamsBufferID")
                                    If Not IsDBNull(.Item("fk_tblDimensioningID")) Then _fk_tblDimensioningID = .Item("fk_tblDimensioningID")
                                    ' These go through the public setters, so MNR and
                                    ' ParamsValueString raise PropertyChanged during a load as
                                    ' well.
                                    If Not IsDBNull(.Item("MNR")) Then MNR = .Item("MNR")
                                    If Not IsDBNull(.Item("ParamsValueString")) Then ParamsValueString = .Item("ParamsValueString")
                                    If Not IsDBNull(.Item("Created")) Then i_Created = .Item("Created")
                                    If Not IsDBNull(.Item("Modified")) Then i_Modified = .Item("Modified")
                                    If Not IsDBNull(.Item("ModifiedBy")) Then i_ModifiedBy = .Item("ModifiedBy")
                                    If Not IsDBNull(.Item("CreatedBy")) Then i_CreatedBy = .Item("CreatedBy")
                                    If Not IsDBNull(.Item("ModifiedHost")) Then i_ModifiedHost = .Item("ModifiedHost")
                                    If Not IsDBNull(.Item("CreatedHost")) Then i_CreatedHost = .Item("CreatedHost")
                                End If
                                .Close()
                            End With
                        End Using
                    End Using
                    sqlConn.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Laden fehlgeschlagen."))
                ' Returning Nothing from a Boolean function yields False.
                Return Nothing
            End Try
            Return True
        End Function


        ''' <summary>
        ''' Inserts a new row from the arguments without touching the held fields. It returns the
        ''' identity that SQL Server assigned, read back by SCOPE_IDENTITY in the same batch, or -1
        ''' on any failure. Example: if the insert gets ID 57, the method returns 57 and the
        ''' instance still holds its old values. A tblDimensioningID of -1 is inserted as -1,
        ''' whereas Update would write NULL.
        ''' </summary>
        Public Function AddNew(ByVal MNR As String, ByVal ParamsValueString As String, ByVal tblDimensioningID As Integer) As Integer
            Try
                Dim res As Integer = -1
                Using sqlConn As New SQLConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) ' Connection open
                    sqlConn.Open()
                    If sqlConn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, "Speichern fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return -1
                    End If
                    Using com As New SQLCommand("INSERT INTO tblParamsBuffer (MNR,ParamsValueString,fk_tblDimensioningID) VALUES (@MNR,@ParamsVstr,@DimID);SELECT SCOPE_IDENTITY()", sqlConn)
                        With com.Parameters
                            .Add("MNR", SqlDbType.VarChar).Value = MNR
                            .Add("ParamsVstr", SqlDbType.VarChar).Value = ParamsValueString
                            .Add("DimID", SqlDbType.Int).Value = tblDimensioningID
                        End With
                        ' SCOPE_IDENTITY returns a numeric value, so CInt turns it into the
                        ' Integer result.
                        res = CInt(com.ExecuteScalar)
                    End Using
                    sqlConn.Close()
                End Using
                RaiseEvent DataChanged()
                Return res
            Catch ex As SQLException
                ' Error number 2601 gets the message that a record with identical values already
                ' exists. Every other SQL error gets the generic save message.
                If ex.Number = 2601 Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Speichern fehlgeschlagen." & vbCrLf & "Ein Datensatz mit einem oder mehreren identischen Werten existiert bereits."))
                    Return -1
                Else
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Speichern fehlgeschlagen."))
                    Return -1
                End If
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Speichern fehlgeschlagen."))
                Return -1
            End Try
        End Function

        ''' <summary>Datensatz löschen</summary>
        Public Function Delete() As Boolean
            ' Deletes the row with the held ID. An ID of -1 (after clear or a missed Load) returns
            ' False at once, but a never-loaded instance holds 0 and does send the query. When
            ' exactly one row is deleted, clear runs, so a second Delete returns False without a
            ' query.
            Try
                If _itblParamsBufferID = -1 Then Return False
                Dim res As Boolean = False
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) ' Connection open
                    sqlConn.Open()
                    If sqlConn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, "Löschen fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return False
                    End If
                    Using com As New SqlClient.SqlCommand("DELETE FROM tblParamsBuffer WHERE tblParamsBufferID=@ID", sqlConn)
                        With com
                            .Parameters.Add("ID", SqlDbType.Int).Value = _itblParamsBufferID
                            If .ExecuteNonQuery = 1 Then
                                res = True
                                'Es wird nur das eine dann zu löschende Sach geladen.
                                clear()
                            End If
                        End With
                    End Using
                    sqlConn.Close()
                End Using
                RaiseEvent DataChanged()
                Return res
            Catch ex As SqlClient.SqlException
                ' Error number 547 gets the message that the record is still tied to another
                ' record. Every other SQL error gets the generic delete message.
                If ex.Number = 547 Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Löschen fehlgeschlagen." & vbCrLf & "Der Datensatz kann nicht gelöscht werden," & vbCrLf & "da er noch in Verbindung mit einem anderen Datensatz steht."))
                    Return False
                Else
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Löschen fehlgeschlagen."))
                    Return False
                End If
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Löschen fehlgeschlagen."))
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Writes MNR, ParamsValueString and the dimensioning link back to the row with the held
        ''' ID; the audit columns are left as they are. It returns True only when exactly one row
        ''' changed. The ID is not checked first, so an ID with no row updates zero rows and returns
        ''' False without raising ErrorOccurred.
        ''' </summary>
        Public Function Update() As Boolean
            Try
                Dim blnResult As Boolean = False
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) ' Connection open
                    sqlConn.Open()
                    If sqlConn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, "Aktualisierung fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return False
                    End If

                    Using com As New SqlClient.SqlCommand("UPDATE tblParamsBuffer SET MNR=@MNR,ParamsValueString=@ParamsValueString,fk_tblDimensioningID=@dID WHERE tblParamsBufferID=@ID", sqlConn)
                        With com.Parameters
                            .Add("ID", SqlDbType.Int).Value = _itblParamsBufferID

                            .Add("MNR", SqlDbType.VarChar).Value = _strMNR
                            .Add("ParamsValueString", SqlDbType.VarChar).Value = _strParamsValueString
                            ' -1 is written as NULL. Right after Load this is the case when the
                            ' stored link is null, unless fk_tblDimensioningID was set.
                            If _fk_tblDimensioningID = -1 Then
                                .Add("dID", SqlDbType.Int).Value = DBNull.Value
                            Else
                                .Add("dID", SqlDbType.Int).Value = _fk_tblDimensioningID
                            End If
                        End With

                        If com.ExecuteNonQuery = 1 Then blnResult = True
                    End Using
                    sqlConn.Close()
                End Using
                If blnResult Then RaiseEvent DataChanged()
                Return blnResult
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Aktualisierung fehlgeschlagen."))
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns the ID of a row with this MNR. With no match, ExecuteScalar yields Nothing,
        ''' which converts to 0, so 0 means either no match or a failure. -1 is never returned,
        ''' because the start value is always overwritten or the method returns 0 first. If several
        ''' rows share the MNR, the query has no ORDER BY, so the SQL does not fix which ID comes
        ''' back.
        ''' </summary>
        Public Function SearchMNR(ByVal MNR As String) As Integer
            Dim IDl As Integer = -1
            Try
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) 'Connection open 
                    sqlConn.Open()
                    If sqlConn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, "Search fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return 0
                    End If
                    Using com As New SqlClient.SqlCommand("Select tblParamsBufferID From tblParamsBuffer Where MNR=@MNR", sqlConn)
                        com.Parameters.Add("MNR", SqlDbType.VarChar).Value = MNR
                        IDl = com.ExecuteScalar
                    End Using
                    sqlConn.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex, "Search fehlgeschlagen."))
                Return 0
            End Try
            Return IDl
        End Function

        ''' <summary>
        ''' Refills ParamsBufferWithChk with every buffered row plus a Chk column. Datenuebernahme
        ''' acts only on the rows where Chk is set, so it depends on this (or the MNR overload)
        ''' having run. Failure returns False.
        ''' </summary>
        Public Function LoadList() As Boolean
            ' Both tables are emptied before the query. After a failed load, ParamsBufferWithChk
            ' is therefore empty rather than holding the previous result.
            _tblParamsBuffer.Rows.Clear()
            _ParamsBufferWithChk.Rows.Clear()
            ' Chk comes from an IN subquery against tblDocument. Example: a buffered MNR that
            ' exists in tblDocument gets Chk 1 and sorts above one that does not, which gets 0.
            Dim SelectStatment As String = "select	 CASE
														WHEN p.MNR in (SELECT MNR from tblDocument )  THEN 1
														ELSE 0
														END as Chk
													,p.*
										 from tblParamsBuffer as p
										 ORDER BY Chk DESC"
            Try
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) 'Connection open 
                    Using com As New SqlClient.SqlCommand()
                        com.CommandText = SelectStatment
                        sqlConn.Open()
                        If sqlConn.State <> ConnectionState.Open Then
                            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsBuffer", "LoadList", OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.ERR_DB_CON_FAILED))
                            Return False
                        End If
                        ' The command gets its connection only after Open succeeded.
                        ' SqlDataAdapter.Fill uses an already open connection and leaves it open
                        ' for the Using block to close.
                        com.Connection = sqlConn
                        Using da As New SqlClient.SqlDataAdapter(com)
                            da.Fill(_ParamsBufferWithChk)
                        End Using
                    End Using
                    sqlConn.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsBuffer", "LoadList", ex, "Fehler beim Laden der Datenbank."))
                ' Exit Function returns the default False.
                Exit Function
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Same as the parameterless LoadList, but limited to rows whose MNR equals the argument. A
        ''' following Datenuebernahme then processes only that MNR.
        ''' </summary>
        Public Function LoadList(MNR As String) As Boolean
            _tblParamsBuffer.Rows.Clear()
            _ParamsBufferWithChk.Rows.Clear()
            Dim SelectStatment As String = "select	 CASE
														WHEN p.MNR in (SELECT MNR from tblDocument )  THEN 1
														ELSE 0
														END as Chk
													,p.*
										 from tblParamsBuffer as p
										 WHERE p.MNR=@MNR
										 ORDER BY Chk DESC"
            Try
                Using sqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection) 'Connection open 
                    Using com As New SqlClient.SqlCommand()
                        com.CommandText = SelectStatment
                        com.Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                        sqlConn.Open()
                        If sqlConn.State <> ConnectionState.Open Then
                            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsBuffer", "LoadList", OBREREN.Global.ToolBox.ErrorHandling.ErrorArgsDefinitions.FriendlyErrorText.ERR_DB_CON_FAILED))
                            Return False
                        End If
                        com.Connection = sqlConn
                        Using da As New SqlClient.SqlDataAdapter(com)
                            da.Fill(_ParamsBufferWithChk)
                        End Using
                    End Using
                    sqlConn.Close()
                End Using
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsBuffer", "LoadList", ex, "Fehler beim Laden der Datenbank."))
                Exit Function
            End Try
            Return True
        End Function
        ''' <summary>
        ''' For each buffered row flagged Chk, it loads a clsParams by the row's MNR, sets its
        ''' tblDimensioningID from the row and hands it the ParamsValueString through SetParams.
        ''' When both succeed, it deletes the buffered row. It returns False when no row is flagged
        ''' or when a non-SQL exception stops the loop, and True otherwise, even if some rows
        ''' failed.
        ''' </summary>
        Public Function Datenuebernahme() As Boolean
            ' Example: if LoadList found 10 rows and 3 of them have Chk set, LongCount gives 3 and
            ' the loop runs three times. With 0 the method returns False before doing any work.
            If _ParamsBufferWithChk.LongCount(Function(e) e.Chk = True) < 1 Then
                Return False
            End If
            ' The two lists stay parallel: entry i of the row list belongs to message i. The
            ' dialog below relies on this to show them side by side.
            Dim loadAlldWithErrorParamsBuffer As New List(Of dsParams.ParamsBufferWithChkRow)
            Dim loadAlldWithErrorMNR As New List(Of String)
            Try
                ' One clsParams instance is reused for all rows. Each pass reloads it by MNR
                ' before changing it.
                Dim par As New clsParams
                For Each res As dsParams.ParamsBufferWithChkRow In _ParamsBufferWithChk.Where(Function(e) e.Chk = True)
                    Try
                        If Not par.Load(res.MNR, "", "") Then
                            loadAlldWithErrorParamsBuffer.Add(res)
                            loadAlldWithErrorMNR.Add("Laden fehlgeschlagen.")
                            Continue For
                        End If
                        ' The link from the buffered row is placed on the loaded parameters before
                        ' the value string is applied.
                        par.ParamsData.tblDimensioningID = res.fk_tblDimensioningID
                        If Not par.SetParams(res.ParamsValueString) Then
                            loadAlldWithErrorParamsBuffer.Add(res)
                            loadAlldWithErrorMNR.Add("Setzen der Params fehlgeschlagen.")
                            Continue For
                        End If
                        ' Loads this instance with the buffered row so that Delete, which works on
                        ' the held ID, removes exactly that row; this overwrites whatever record
                        ' the instance held. Load and Delete report their failures through
                        ' ErrorOccurred, so those rows don't enter the error lists and stay in the
                        ' buffer.
                        If LoadFromDataBase(res.tblParamsBufferID) Then
                            Delete()
                        End If
                    Catch ex As SqlException
                        loadAlldWithErrorParamsBuffer.Add(res)
                        loadAlldWithErrorMNR.Add(ex.Message)
                    End Try
                Next
            Catch ex As Exception
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsParamsBuffer", "Datenuebernahme", ex, "Fehler beim Laden der Datenbank."))
                Return False
            End Try

            'PlugIn um zu sehen warum nicht gespeichert werden konnte.
            If loadAlldWithErrorParamsBuffer.Count > 0 Then
                Dim VE As New Form
                VE.Size = New System.Drawing.Size(1200, 600)
                VE.StartPosition = FormStartPosition.CenterScreen
                Dim tlP As New TableLayoutPanel()
                ' Both column styles must be added before the indexed assignments below, because
                ' ColumnStyles(0) and ColumnStyles(1) must already exist.
                tlP.ColumnStyles.Add(New ColumnStyle(SizeType.Percent))
                tlP.ColumnStyles.Add(New ColumnStyle(SizeType.Percent))
                tlP.RowStyles.Add(New RowStyle(SizeType.Percent))
                tlP.ColumnCount = 2
                tlP.RowCount = 1
                tlP.ColumnStyles(0).SizeType = SizeType.Percent
                ' The two widths split the form 30 to 70 percent between the MNR list and the
                ' message list.
                tlP.ColumnStyles(0).Width = 30
                tlP.ColumnStyles(1).SizeType = SizeType.Percent
                tlP.ColumnStyles(1).Width = 70
                Debug.Print(CStr(tlP.Controls.Count))
                Dim lb1 As New ListBox()
                lb1.DataSource = loadAlldWithErrorParamsBuffer
                ' DisplayMember makes the list box show each row's MNR property instead of the row
                ' object's ToString text.
                lb1.DisplayMember = "MNR"
                Dim lb2 As New ListBox()
                lb2.DataSource = loadAlldWithErrorMNR
                lb1.Dock = DockStyle.Fill
                lb2.Dock = DockStyle.Fill
                tlP.Controls.Add(lb1, 0, 0)
                tlP.Controls.Add(lb2, 1, 0)
                VE.Controls.Add(tlP)
                tlP.Dock = DockStyle.Fill
                ' ShowDialog blocks until the user closes the form. A form shown modally is not
                ' disposed on close, hence the explicit Dispose.
                VE.ShowDialog()
                VE.Dispose()
            End If
            Return True
        End Function


        ''' <summary>
        ''' Resets the ID, MNR, value string and dimensioning link without raising PropertyChanged,
        ''' and leaves the audit fields as they are. Bound controls keep showing the old values
        ''' until the next notification.
        ''' </summary>
        Private Sub clear()
            _itblParamsBufferID = -1
            _strMNR = ""
            _strParamsValueString = ""
            _fk_tblDimensioningID = -1
        End Sub
    End Class
End Namespace
