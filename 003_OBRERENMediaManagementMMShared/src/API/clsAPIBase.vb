Imports System.Data.SqlClient
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace API
    ''' <summary>
    ''' clsAPIBase holds one tblApi row in its fields, and its DB methods read or write that row
    ''' over a fresh SqlConnection per call, so no connection is held between calls.
    ''' </summary>
    Public Class clsAPIBase
#Region "Attributes"
        Protected _strUserName As String = ""
        Protected _strPassword As String = ""
        Protected _bolDirectAuthentication As Boolean = False
        Protected _strUrlBasePath As String = ""
        ''' <summary>
        ''' -1 means no row is loaded; Load, Delete and Clear all rely on this sentinel, and Update
        ''' sends it to the database as the row ID when nothing is loaded.
        ''' </summary>
        Protected _itblApiID As Integer = -1

#End Region

#Region "Events"
        ''' <summary>
        ''' Every DB method catches its own exceptions and reports them here instead of throwing, so
        ''' callers see only the return value unless they handle this event.
        ''' </summary>
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)
        ''' <summary>
        ''' Raised only after an Add insert finishes, or after an Update or Delete that affected
        ''' exactly one row; early returns skip it.
        ''' </summary>
        Public Event DataChanged()
#End Region

#Region "Properties"
        Property UserName() As String
            Set(ByVal value As String)
                _strUserName = value
            End Set
            Get
                Return _strUserName
            End Get
        End Property
        Property Password() As String
            Set(ByVal value As String)
                _strPassword = value
            End Set
            Get
                Return _strPassword
            End Get
        End Property
        Property DirectAuthentication() As Boolean
            Set(ByVal value As Boolean)
                _bolDirectAuthentication = value
            End Set
            Get
                Return _bolDirectAuthentication
            End Get
        End Property
        Property UrlBasePath() As String
            Set(ByVal value As String)
                _strUrlBasePath = value
            End Set
            Get
                Return _strUrlBasePath
            End Get
        End Property
        ''' <summary>
        ''' Setting this directly lets Update or Delete target a row without calling Load first.
        ''' </summary>
        Property tblApiID() As Integer
            Set(ByVal value As Integer)
                _itblApiID = value
            End Set
            Get
                Return _itblApiID
            End Get
        End Property
#End Region

#Region "DB"
        ''' <summary>
        ''' Returns 0 when any text argument is empty, -1 when the connection or the insert fails,
        ''' and otherwise the new row's identity; the instance fields are not touched, so call Load
        ''' with the result to work with the new row.
        ''' </summary>
        Public Function Add(ByVal username As String, ByVal password As String, ByVal directauthentication As Boolean, ByVal urlbasepath As String) As Integer
            Dim iResult As Integer = -1
            ' Or evaluates every operand; for example, an empty username gives 0 at once without
            ' opening a connection.
            If username = "" Or password = "" Or IsNothing(directauthentication) Or urlbasepath = "" Then
                iResult = 0
            Else
                Try
                    ' The connection string comes from the shared settings object, and Using
                    ' disposes the connection even when an early Return or an exception leaves the
                    ' block.
                    Using _SQLCon = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                        _SQLCon.Open()
                        ' An unopened connection is reported through ErrorOccurred with a friendly
                        ' text and returns -1, skipping DataChanged.
                        If Not _SQLCon.State = ConnectionState.Open Then
                            Dim objErrorArgs As New ErrorArgs("clsAPIBase", "Add", ErrorArgsDefinitions.FriendlyErrorText.UnableToOpenSQLConnection)
                            RaiseEvent ErrorOccurred(objErrorArgs)
                            Return iResult
                        Else
                            ' The batch inserts the row and then selects scope_identity(), so the
                            ' only value the command returns is the identity created by this
                            ' insert.
                            Using objSqlCmmd As New SqlCommand("INSERT INTO tblApi " & _
                            "(UserName,Password,DirectAuthentication,UrlBasePath) VALUES " & _
                            "(@username,@password,@directauthentication,@urlbasepath); Select scope_identity();", _SQLCon)
                                With objSqlCmmd.Parameters
                                    .Add("username", SqlDbType.NVarChar).Value = username
                                    .Add("password", SqlDbType.NVarChar).Value = password
                                    .Add("directauthentication", SqlDbType.NVarChar).Value = directauthentication
                                    .Add("urlbasepath", SqlDbType.NVarChar).Value = urlbasepath
                                End With
                                ' ExecuteScalar takes the first column of the first row, which is
                                ' the scope_identity() value, and CInt turns it into the returned
                                ' ID.
                                iResult = CInt(objSqlCmmd.ExecuteScalar)
                            End Using
                        End If
                        _SQLCon.Close()
                    End Using
                    RaiseEvent DataChanged()
                Catch objEx As Exception
                    ' Failures in Open, the SQL or the CInt conversion end here, and the caller
                    ' gets -1.
                    Dim objErrorArgs As New ErrorArgs
                    With objErrorArgs
                        .ClassName = "clsAPIBase"
                        .FunctionName = "Add"
                        .SystemException = objEx
                    End With
                    RaiseEvent ErrorOccurred(objErrorArgs)
                End Try
            End If
            Return iResult
        End Function
        ''' <summary>
        ''' Removes the row named by _itblApiID and returns True only if exactly one row was
        ''' deleted.
        ''' </summary>
        Public Function Delete() As Boolean
            ' No row loaded, so there is nothing to delete, and the database is not contacted.
            If _itblApiID = -1 Then Return False
            Try
                Using _SQLCon = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    _SQLCon.Open()
                    If Not _SQLCon.State = ConnectionState.Open Then
                        Dim objErrorArgs As New ErrorArgs("clsAPIBase", "Delete", ErrorArgsDefinitions.FriendlyErrorText.UnableToOpenSQLConnection)
                        RaiseEvent ErrorOccurred(objErrorArgs)
                        Return False
                    Else
                        Using objSqlCmmd As New SqlCommand("DELETE FROM tblApi where tblApiID=@ID", _SQLCon)
                            objSqlCmmd.Parameters.Add("ID", SqlDbType.Int).Value = _itblApiID
                            ' Zero rows affected, for example when the row was already removed,
                            ' returns False without raising DataChanged or clearing the fields.
                            If Not objSqlCmmd.ExecuteNonQuery() = 1 Then
                                Return False
                            End If
                        End Using
                    End If
                    _SQLCon.Close()
                End Using
                RaiseEvent DataChanged()
                ' Clearing resets _itblApiID to -1, so a second Delete on the same object returns
                ' False right away.
                Clear()
                Return True
            Catch objEx As Exception
                Dim objErrorArgs As New ErrorArgs
                With objErrorArgs
                    .ClassName = "clsAPIBase"
                    .FunctionName = "Delete"
                    .SystemException = objEx
                End With
                RaiseEvent ErrorOccurred(objErrorArgs)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Fills the fields from the row with the given ID and reports whether a row was found.
        ''' </summary>
        Public Function Load(ByVal tblAPIID As Integer) As Boolean
            ' Clearing first means that a missing row or a failure leaves default values, not data
            ' from an earlier Load.
            Clear()
            Try
                Using _SQLCon = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    _SQLCon.Open()
                    If Not _SQLCon.State = ConnectionState.Open Then
                        Dim objErrorArgs As New ErrorArgs("clsAPIBase", "Load", ErrorArgsDefinitions.FriendlyErrorText.UnableToOpenSQLConnection)
                        RaiseEvent ErrorOccurred(objErrorArgs)
                        Return False
                    Else
                        Using objSqlCmmd As New SqlCommand("Select * From tblApi  Where tblApiID=@ID", _SQLCon)
                            objSqlCmmd.Parameters.Add("ID", SqlDbType.Int).Value = tblAPIID
                            Using myreader = objSqlCmmd.ExecuteReader()
                                ' When the query finds no row, HasRows is False and the fields
                                ' keep the values Clear set.
                                myreader.Read()
                                If myreader.HasRows Then
                                    ' Each column is converted to the field's type; a DBNull in
                                    ' any of these columns throws and is reported through
                                    ' ErrorOccurred.
                                    _itblApiID = CInt(myreader("tblApiID"))
                                    _strUserName = CStr(myreader("UserName"))
                                    _strPassword = CStr(myreader("Password"))
                                    _bolDirectAuthentication = CBool(myreader("DirectAuthentication"))
                                    _strUrlBasePath = CStr(myreader("UrlBasePath"))
                                End If
                                myreader.Close()
                            End Using
                        End Using
                    End If
                    _SQLCon.Close()
                End Using
                ' For example, Load(42) with no row 42 leaves _itblApiID at -1 and returns False.
                Return _itblApiID <> -1
            Catch objEx As Exception
                Dim objErrorArgs As New ErrorArgs
                With objErrorArgs
                    .ClassName = "clsAPIBase"
                    .FunctionName = "Load"
                    .SystemException = objEx
                End With
                RaiseEvent ErrorOccurred(objErrorArgs)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Writes the current property values back to the row named by _itblApiID, so that ID must
        ''' point at an existing row.
        ''' </summary>
        Public Function Update() As Boolean
            Try
                Using _SQLCon = New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                    _SQLCon.Open()
                    If Not _SQLCon.State = ConnectionState.Open Then
                        Dim objErrorArgs As New ErrorArgs("clsAPIBase", "Update", ErrorArgsDefinitions.FriendlyErrorText.UnableToOpenSQLConnection)
                        RaiseEvent ErrorOccurred(objErrorArgs)
                        Return False
                    Else
                        Using objSqlCmmd As New SqlCommand("Update tblApi " & _
                        "Set UserName=@username," & _
                        "Password=@password," & _
                        "DirectAuthentication=@directauthentication," & _
                        "UrlBasePath=@urlbasepath where tblApiID=@id", _SQLCon)
                            With objSqlCmmd.Parameters
                                ' Values come through the public properties, so changes made to
                                ' them after Load are what get saved.
                                .Add("username", SqlDbType.NVarChar).Value = UserName
                                .Add("password", SqlDbType.NVarChar).Value = Password
                                .Add("directauthentication", SqlDbType.NVarChar).Value = DirectAuthentication
                                .Add("urlbasepath", SqlDbType.NVarChar).Value = UrlBasePath
                                .Add("id", SqlDbType.Int).Value = _itblApiID
                            End With
                            ' If no row has that ID, including the -1 sentinel, zero rows are
                            ' affected and the method returns False without DataChanged.
                            If Not objSqlCmmd.ExecuteNonQuery() = 1 Then Return False
                        End Using
                    End If
                    _SQLCon.Close()
                End Using
                RaiseEvent DataChanged()
                Return True
            Catch objEx As Exception
                Dim objErrorArgs As New ErrorArgs
                With objErrorArgs
                    .ClassName = "clsAPIBase"
                    .FunctionName = "Update"
                    .SystemException = objEx
                End With
                RaiseEvent ErrorOccurred(objErrorArgs)
                Return False
            End Try
        End Function
#End Region

#Region "Methods"
        ''' <summary>
        ''' Restores the same defaults as the field initializers; Load calls it before reading and
        ''' Delete after a successful delete.
        ''' </summary>
        Public Sub Clear()
            _strUserName = ""
            _strPassword = ""
            _bolDirectAuthentication = False
            _strUrlBasePath = ""
            _itblApiID = -1
        End Sub
#End Region

    End Class
End Namespace
