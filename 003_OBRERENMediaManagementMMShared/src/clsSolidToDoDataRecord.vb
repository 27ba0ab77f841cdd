' Represents one row of tblSolidToDo, identified by its ID and MNR, and runs each insert, update,
' lookup and delete as its own parameterized SQL command on a fresh connection. Shared members
' create entries and test for existing entries or suggestion links without an instance. Instance
' members act on the row whose ID is held in _itblSolidToDoID, which the constructor or a Load
' overload sets. LoadFromDatabase then fills _strMNR, or resets both fields through ClearMe when
' the row is missing. SetComment, Update and SetStatus reload afterwards so the fields mirror the
' database, and Delete removes suggestion links before the row itself.
Imports System.Windows.Forms

Public Class clsSolidToDoDataRecord
    ''' <summary>
    ''' -1 marks the no-row state: ClearMe resets to it, and GetIDforMNR returns it for an unknown
    ''' MNR.
    ''' </summary>
    Private _itblSolidToDoID As Integer = -1
    ''' <summary>
    ''' Set only by LoadFromDatabase; Delete depends on it to decide whether suggestion links need
    ''' removing.
    ''' </summary>
    Private _strMNR As String = ""

    Public ReadOnly Property tblSolidToDoID As Integer
        Get
            Return _itblSolidToDoID
        End Get
    End Property

    ''' <summary>
    ''' Leaves the ID at -1; call a Load overload before using instance methods.
    ''' </summary>
    Sub New()
        'Do Nothing
    End Sub

    ''' <summary>
    ''' Loads at once; if no row has this ID, ClearMe resets it, so tblSolidToDoID reads -1
    ''' afterwards instead of the value passed in.
    ''' </summary>
    Sub New(tblSolidToDoID As Integer)
        _itblSolidToDoID = tblSolidToDoID
        LoadFromDatabase()
    End Sub

#Region "Create..."
    ''' <summary>
    ''' Stamps Date with the local current time. PlmIdentity -1 means the value was not supplied, so
    ''' the column is left out of the insert rather than written as -1. No check against existing
    ''' MNRs is made here; call CeckExists first when that matters. Database errors surface as
    ''' exceptions.
    ''' </summary>
    Public Shared Function AddNew(ByVal KTXT As String, ByVal MNR As String, ByVal DocNumber As String, Optional PlmIdentity As Integer = -1) As Boolean
        Dim blnsuccess As Boolean = False
        Dim intID As Integer = -1

        Dim strSQL As String = "Insert into tblSolidToDo (MNR,KTXT,DocNumber,Date) Values (@MNR,@KTXT,@DocNumber,@Date)"

        AddNew = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The SQL text and the extra parameter below must be switched under the same
            ' condition, or the command would reference @PlmIdentity without a value.
            If Not PlmIdentity = -1 Then
                strSQL = "Insert into tblSolidToDo (MNR,KTXT,DocNumber,Date,PlmIdentity) Values (@MNR,@KTXT,@DocNumber,@Date,@PlmIdentity)"
            End If

            Using objSQLCommand As New SqlClient.SqlCommand(strSQL, objSQLConnection)
                objSQLCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                objSQLCommand.Parameters.Add("KTXT", SqlDbType.NVarChar)
                objSQLCommand.Parameters.Add("DocNumber", SqlDbType.NVarChar)
                objSQLCommand.Parameters.Add("Date", SqlDbType.DateTime)
                objSQLCommand.Parameters("MNR").Value = MNR
                objSQLCommand.Parameters("KTXT").Value = KTXT
                objSQLCommand.Parameters("DocNumber").Value = DocNumber
                objSQLCommand.Parameters("Date").Value = Now

                If Not PlmIdentity = -1 Then
                    objSQLCommand.Parameters.Add("PlmIdentity", SqlDbType.Int)
                    objSQLCommand.Parameters("PlmIdentity").Value = PlmIdentity
                End If

                objSQLCommand.ExecuteNonQuery()
                ' True means the insert ran; the new row's ID is not read back, so use Load(MNR)
                ' to work with it as an instance.
                blnsuccess = True
            End Using

            objSQLConnection.Close()
        End Using

        AddNew = blnsuccess
    End Function
#End Region

#Region "Check..."
    ''' <summary>
    ''' True when at least one row has this MNR; only HasRows is tested, so neither the count nor
    ''' the ID is read.
    ''' </summary>
    Public Shared Function CeckExists(ByVal MNR As String) As Boolean
        Dim blnSuccess As Boolean = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select tblSolidToDoID from tblSolidToDo where MNR=@MNR", objSQLConnection)
                objSQLCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                objSQLCommand.Parameters("MNR").Value = MNR

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        blnSuccess = True
                    End If
                    objSQLDataReader.Close()
                End Using
            End Using

        End Using

        Return blnSuccess
    End Function
#End Region

#Region "Setting..."
    ''' <summary>
    ''' Overwrites the comment of the loaded row, then reloads. True means the command ran, not that
    ''' a row changed, because the affected-row count is ignored.
    ''' </summary>
    Public Function SetComment(ByVal Comment As String) As Boolean
        Dim blnsuccess As Boolean = False

        SetComment = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Update tblSolidToDo Set Comment=@Comment where tblSolidToDoID=@ID", objSQLConnection)
                objSQLCommand.Parameters.Add("ID", SqlDbType.NVarChar)
                objSQLCommand.Parameters("ID").Value = _itblSolidToDoID
                objSQLCommand.Parameters.Add("Comment", SqlDbType.NVarChar)
                objSQLCommand.Parameters("Comment").Value = Comment
                objSQLCommand.ExecuteNonQuery()
                SetComment = True
            End Using

            objSQLConnection.Close()
        End Using
        ' Runs after the connection has closed; if the row was removed meanwhile, the ID falls
        ' back to -1.
        Me.LoadFromDatabase()
    End Function

#Region "Suggestion..."
    ''' <summary>
    ''' Tests whether one specific to-do row is already linked to one suggestion definition;
    ''' SetSuggestion does no such check, so callers can use this to avoid duplicate links.
    ''' </summary>
    Public Shared Function CeckExistsSuggestion(ByVal tblSolidToDoID As Integer, ByVal tblSuggestionID As Integer) As Boolean
        Dim blnSuccess As Boolean = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select tblSolidToDoSuggestionID from tblSolidToDoSuggestion where FK_tblSuggestionDefinitionID=@ID and FK_tblSolidToDoID=@STID", objSQLConnection)
                objSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                objSQLCommand.Parameters("ID").Value = tblSuggestionID
                objSQLCommand.Parameters.Add("STID", SqlDbType.Int)
                objSQLCommand.Parameters("STID").Value = tblSolidToDoID

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        blnSuccess = True
                    End If
                    objSQLDataReader.Close()
                End Using
            End Using

        End Using

        Return blnSuccess
    End Function
    ''' <summary>
    ''' Overload keyed by MNR returns the suggestion definition ID of the first link found through
    ''' the join, or -1 when the MNR has no entry or no links. With several links, the first one is
    ''' whatever order the database returns, since no ORDER BY is given.
    ''' </summary>
    Public Shared Function CeckExistsSuggestion(ByVal MNR As String) As Integer
        Dim intSuggestionID As Integer = -1
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select SDS.FK_tblSuggestionDefinitionID from tblSolidToDoSuggestion as SDS inner join tblSolidToDo as ST on SDS.FK_tblSolidToDoID=ST.tblSolidToDoID where ST.MNR=@MNR", objSQLConnection)
                objSQLCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                objSQLCommand.Parameters("MNR").Value = MNR

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        objSQLDataReader.Read()
                        ' Only one value is taken, so this answers whether any link exists rather
                        ' than listing them.
                        intSuggestionID = CInt(objSQLDataReader("FK_tblSuggestionDefinitionID"))
                    End If
                    objSQLDataReader.Close()
                End Using
            End Using

        End Using

        Return intSuggestionID
    End Function
    ''' <summary>
    ''' Inserts one link between the loaded row and the given definition ID. It neither checks for
    ''' an existing link nor reloads the instance.
    ''' </summary>
    Public Function SetSuggestion(ByVal tblSuggestionID) As Boolean
        Dim blnsuccess As Boolean = False

        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Insert into tblSolidToDoSuggestion (FK_tblSolidToDoID,FK_tblSuggestionDefinitionID) Values (@FK_tblSolidToDoID,@FK_tblSuggestionID)", objSQLConnection)
                objSQLCommand.Parameters.Add("FK_tblSolidToDoID", SqlDbType.Int)
                ' With the ID still at -1, the link would carry -1 as its foreign key, so load a
                ' row first.
                objSQLCommand.Parameters("FK_tblSolidToDoID").Value = _itblSolidToDoID
                objSQLCommand.Parameters.Add("FK_tblSuggestionID", SqlDbType.Int)
                objSQLCommand.Parameters("FK_tblSuggestionID").Value = tblSuggestionID
                objSQLCommand.ExecuteNonQuery()
                SetSuggestion = True
            End Using

            objSQLConnection.Close()
        End Using
    End Function
#End Region
#End Region

#Region "Changes..."
    ''' <summary>
    ''' Only Date is refreshed to the current time, then the row is reloaded; no other column is
    ''' written.
    ''' </summary>
    Public Function Update() As Boolean
        Dim blnsuccess As Boolean = False

        Update = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Update tblSolidToDo Set Date=@Date where tblSolidToDoID=@ID", objSQLConnection)
                objSQLCommand.Parameters.Add("ID", SqlDbType.NVarChar)
                objSQLCommand.Parameters("ID").Value = _itblSolidToDoID
                objSQLCommand.Parameters.Add("Date", SqlDbType.DateTime)
                objSQLCommand.Parameters("Date").Value = Now

                objSQLCommand.ExecuteNonQuery()
                Update = True
            End Using

            objSQLConnection.Close()
        End Using

        Me.LoadFromDatabase()
    End Function
    ''' <summary>
    ''' Stores the enum as its integer value. True means the command ran; whether a row matched the
    ''' ID is not checked.
    ''' </summary>
    Public Function SetStatus(ByVal Status As SolidToDoStatusCode) As Boolean
        SetStatus = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            '' Update Document state
            Using objSQLCommand As New SqlClient.SqlCommand("Update tblSolidToDo Set Status=@Status where tblSolidToDoID=@ID", objSQLConnection)
                objSQLCommand.Parameters.Add("Status", SqlDbType.Int)
                objSQLCommand.Parameters("Status").Value = Status

                objSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                objSQLCommand.Parameters("ID").Value = _itblSolidToDoID

                objSQLCommand.ExecuteNonQuery()

                SetStatus = True
            End Using
            objSQLConnection.Close()
        End Using
        Me.LoadFromDatabase()
    End Function

    ''' <summary>
    ''' Deletes the links, then the row, on one connection, and then ClearMe resets the ID to -1 and
    ''' MNR to empty. The instance must be loaded again before reuse.
    ''' </summary>
    Public Function Delete() As Boolean
        Dim intSuggestionID As Integer = -1
        Delete = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The lookup opens its own second connection while this one stays open, and it is
            ' keyed by the cached _strMNR, which a prior load must have set. The delete that
            ' follows is keyed by ID and removes every link of the row at once.
            intSuggestionID = CeckExistsSuggestion(_strMNR)
            If Not intSuggestionID = -1 Then
                Using objSQLCommand As New SqlClient.SqlCommand("Delete from tblSolidToDoSuggestion where FK_tblSolidToDoID=@ID", objSQLConnection)
                    objSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                    objSQLCommand.Parameters("ID").Value = _itblSolidToDoID

                    objSQLCommand.ExecuteNonQuery()
                End Using
            End If

            ' Links are removed before the row so none remain referencing the deleted ID.
            Using objSQLCommand As New SqlClient.SqlCommand("Delete from tblSolidToDo where tblSolidToDoID=@ID", objSQLConnection)
                objSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                objSQLCommand.Parameters("ID").Value = _itblSolidToDoID

                objSQLCommand.ExecuteNonQuery()
                Delete = True
            End Using

            objSQLConnection.Close()
        End Using
        Me.ClearMe()
    End Function

#End Region

#Region "Load..."
    ''' <summary>
    ''' Returns False and leaves the ID at -1 when no row has the given ID.
    ''' </summary>
    Public Function Load(ByVal tblSolidToDoID As Integer) As Boolean
        _itblSolidToDoID = tblSolidToDoID
        Return Me.LoadFromDatabase()
    End Function
    Public Function Load(ByVal MNR As String) As Boolean
        ' An unknown MNR yields -1 here, so the following load finds nothing and returns False.
        _itblSolidToDoID = Me.GetIDforMNR(MNR)
        Return Me.LoadFromDatabase()
    End Function
    ''' <summary>
    ''' Returns the first matching ID, or -1 when no row has this MNR or the connection did not
    ''' open.
    ''' </summary>
    Private Function GetIDforMNR(ByVal MNR As String) As Integer
        Dim intID As Integer = -1
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select tblSolidToDoID from tblSolidToDo where MNR=@MNR", objSQLConnection)
                objSQLCommand.Parameters.Add("MNR", SqlDbType.NVarChar)
                objSQLCommand.Parameters("MNR").Value = MNR

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        objSQLDataReader.Read()
                        intID = CInt(objSQLDataReader("tblSolidToDoID"))
                    End If
                    objSQLDataReader.Close()
                End Using
            End Using

        End Using

        Return intID
    End Function

    ''' <summary>
    ''' Reads only ID and MNR; comment, status, date and the other columns stay in the database and
    ''' are not cached on the instance.
    ''' </summary>
    Private Function LoadFromDatabase() As Boolean
        Dim blnSuccess As Boolean = False
        Using objSQLConnection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSolidToDoDataRecord'")
            objSQLConnection.Open()
            If Not objSQLConnection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using objSQLCommand As New SqlClient.SqlCommand("Select tblSolidToDoID,MNR from tblSolidToDo where tblSolidToDoID=@ID", objSQLConnection)
                objSQLCommand.Parameters.Add("ID", SqlDbType.Int)
                objSQLCommand.Parameters("ID").Value = _itblSolidToDoID

                Using objSQLDataReader As SqlClient.SqlDataReader = objSQLCommand.ExecuteReader
                    If objSQLDataReader.HasRows Then
                        objSQLDataReader.Read()
                        _strMNR = CStr(objSQLDataReader("MNR"))

                        blnSuccess = True
                    Else
                        ' A missing row resets both fields, so callers can detect failure by
                        ' tblSolidToDoID being -1 as well as by the False result.
                        ClearMe()
                    End If
                    objSQLDataReader.Close()

                End Using
            End Using

        End Using

        Return blnSuccess
    End Function
#End Region

#Region "Clear Object..."
    ''' <summary>
    ''' Resets the instance to the no-row state without touching the database.
    ''' </summary>
    Public Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _itblSolidToDoID = -1
        _strMNR = ""

    End Sub
#End Region
End Class
