' Reads, creates, edits, copies and deletes rows of the SQL Server table tblSTSAllocation through
' one object that holds a single row in memory. Load fills the object's fields from a row. Update,
' UpdateSTSField, UpdateDescriptionField, Delete and DeleteForeignKeys then act on the row whose
' ID Load stored, while Add and Copy insert new rows. Every method opens its own short-lived
' connection and catches its own exceptions. Failures are reported through the ErrorOccurred event
' rather than thrown, and a successful write raises DataChanged. Property setters raise
' PropertyChanged, so a bound view follows each value that Load assigns.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.Enums

Namespace tool.translations
    ''' <summary>
    ''' Each instance holds one tblSTSAllocation row. Integer link fields use -1 for "no link",
    ''' which maps to NULL on the way to the database, and string fields use an empty string after
    ''' Clear.
    ''' </summary>
    Public Class clsToolTranslationSTSBase
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Wird ausgelöst, wenn die Tabelle aktualisiert wurde
        ''' </summary>
        Public Event DataChanged()

        ''' <summary>
        ''' Wird ausgelöst, wenn ein Fehler Aktion aufgetreten ist
        ''' </summary>
        Public Event ErrorOccurred(ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

        ''' <summary>
        ''' PropertyChanged is raised for each setter call, including the ones Load makes for every
        ''' non-NULL column. Clear writes the backing fields directly, so resetting the object
        ''' raises no PropertyChanged at all.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        'Haupt ID
        Private _tblSTSAllocationID As Integer

        ''' <summary>
        ''' This is the key of the held row. Delete, Update and the single-field update methods use
        ''' it as their target. It holds -1 after Clear or after a Load that found no row, and it
        ''' holds 0 on a new instance before Clear or Load has run.
        ''' </summary>
        Public ReadOnly Property tblSTSAllocationID As Integer
            Get
                Return _tblSTSAllocationID
            End Get
        End Property

        ''' <summary>
        ''' This private setter exists so that Load can assign the key and still raise
        ''' PropertyChanged under the public name "tblSTSAllocationID", while callers only get read
        ''' access.
        ''' </summary>
        Private Property i_tblSTSAllocationID As Integer
            Get
                Return _tblSTSAllocationID
            End Get
            Set(value As Integer)
                _tblSTSAllocationID = value
                NotifyPropertyChanged("tblSTSAllocationID")
            End Set
        End Property

        Private _FK_tblDocumentTranslationID As Integer

        ''' <summary>
        ''' This holds the document translation link. A value of -1 means no link: Load leaves -1
        ''' when the column is NULL, and Update turns -1 back into NULL. The other three FK
        ''' properties below follow the same rule.
        ''' </summary>
        Public Property FK_tblDocumentTranslationID As Integer
            Get
                Return _FK_tblDocumentTranslationID
            End Get
            Set(value As Integer)
                _FK_tblDocumentTranslationID = value
                NotifyPropertyChanged("FK_tblDocumentTranslationID")
            End Set
        End Property

        Private _FK_tblCommentTranslationID As Integer

        Public Property FK_tblCommentTranslationID As Integer
            Get
                Return _FK_tblCommentTranslationID
            End Get
            Set(value As Integer)
                _FK_tblCommentTranslationID = value
                NotifyPropertyChanged("FK_tblCommentTranslationID")
            End Set
        End Property

        Private _FK_tblDescription3TranslationID As Integer

        Public Property FK_tblDescription3TranslationID As Integer
            Get
                Return _FK_tblDescription3TranslationID
            End Get
            Set(value As Integer)
                _FK_tblDescription3TranslationID = value
                NotifyPropertyChanged("FK_tblDescription3TranslationID")
            End Set
        End Property

        Private _FK_tblDocument2TranslationID As Integer

        Public Property FK_tblDocument2TranslationID As Integer
            Get
                Return _FK_tblDocument2TranslationID
            End Get
            Set(value As Integer)
                _FK_tblDocument2TranslationID = value
                NotifyPropertyChanged("FK_tblDocument2TranslationID")
            End Set
        End Property

        Private _Description As String

        ''' <summary>
        ''' Description is read-only to callers. It is changed in the database through
        ''' UpdateDescriptionField or Add, and it is reloaded into this object by Load.
        ''' </summary>
        Public ReadOnly Property Description As String
            Get
                Return _Description
            End Get
        End Property

        ''' <summary>
        ''' This is the private path Load uses to set Description with notification. The
        ''' notification carries the public name "Description" rather than "i_Description", so
        ''' bindings to the read-only property refresh.
        ''' </summary>
        Private Property i_Description As String
            Get
                Return _Description
            End Get
            Set(value As String)
                _Description = value
                NotifyPropertyChanged("Description")
            End Set
        End Property

        Private _strSTS1 As String

        ''' <summary>
        ''' STS1 through STS20 are twenty parallel text slots. Each one maps one-to-one to the
        ''' column and SQL parameter of the same name in Load, Update, Copy and UpdateSTSField.
        ''' Adding or renaming a slot means changing all four places and Clear.
        ''' </summary>
        Public Property STS1 As String
            Get
                Return _strSTS1
            End Get
            Set(value As String)
                _strSTS1 = value
                NotifyPropertyChanged("STS1")
            End Set
        End Property

        Private _strSTS2 As String

        Public Property STS2 As String
            Get
                Return _strSTS2
            End Get
            Set(value As String)
                _strSTS2 = value
                NotifyPropertyChanged("STS2")
            End Set
        End Property

        Private _strSTS3 As String

        Public Property STS3 As String
            Get
                Return _strSTS3
            End Get
            Set(value As String)
                _strSTS3 = value
                NotifyPropertyChanged("STS3")
            End Set
        End Property

        Private _strSTS4 As String

        Public Property STS4 As String
            Get
                Return _strSTS4
            End Get
            Set(value As String)
                _strSTS4 = value
                NotifyPropertyChanged("STS4")
            End Set
        End Property

        Private _strSTS5 As String

        Public Property STS5 As String
            Get
                Return _strSTS5
            End Get
            Set(value As String)
                _strSTS5 = value
                NotifyPropertyChanged("STS5")
            End Set
        End Property

        Private _strSTS6 As String

        Public Property STS6 As String
            Get
                Return _strSTS6
            End Get
            Set(value As String)
                _strSTS6 = value
                NotifyPropertyChanged("STS6")
            End Set
        End Property

        Private _strSTS7 As String

        Public Property STS7 As String
            Get
                Return _strSTS7
            End Get
            Set(value As String)
                _strSTS7 = value
                NotifyPropertyChanged("STS7")
            End Set
        End Property

        Private _strSTS8 As String

        Public Property STS8 As String
            Get
                Return _strSTS8
            End Get
            Set(value As String)
                _strSTS8 = value
                NotifyPropertyChanged("STS8")
            End Set
        End Property

        Private _strSTS9 As String

        Public Property STS9 As String
            Get
                Return _strSTS9
            End Get
            Set(value As String)
                _strSTS9 = value
                NotifyPropertyChanged("STS9")
            End Set
        End Property

        Private _strSTS10 As String

        Public Property STS10 As String
            Get
                Return _strSTS10
            End Get
            Set(value As String)
                _strSTS10 = value
                NotifyPropertyChanged("STS10")
            End Set
        End Property

        Private _strSTS11 As String

        Public Property STS11 As String
            Get
                Return _strSTS11
            End Get
            Set(value As String)
                _strSTS11 = value
                NotifyPropertyChanged("STS11")
            End Set
        End Property

        Private _strSTS12 As String

        Public Property STS12 As String
            Get
                Return _strSTS12
            End Get
            Set(value As String)
                _strSTS12 = value
                NotifyPropertyChanged("STS12")
            End Set
        End Property

        Private _strSTS13 As String

        Public Property STS13 As String
            Get
                Return _strSTS13
            End Get
            Set(value As String)
                _strSTS13 = value
                NotifyPropertyChanged("STS13")
            End Set
        End Property

        Private _strSTS14 As String

        Public Property STS14 As String
            Get
                Return _strSTS14
            End Get
            Set(value As String)
                _strSTS14 = value
                NotifyPropertyChanged("STS14")
            End Set
        End Property

        Private _strSTS15 As String

        Public Property STS15 As String
            Get
                Return _strSTS15
            End Get
            Set(value As String)
                _strSTS15 = value
                NotifyPropertyChanged("STS15")
            End Set
        End Property

        Private _strSTS16 As String

        Public Property STS16 As String
            Get
                Return _strSTS16
            End Get
            Set(value As String)
                _strSTS16 = value
                NotifyPropertyChanged("STS16")
            End Set
        End Property

        Private _strSTS17 As String

        Public Property STS17 As String
            Get
                Return _strSTS17
            End Get
            Set(value As String)
                _strSTS17 = value
                NotifyPropertyChanged("STS17")
            End Set
        End Property

        Private _strSTS18 As String

        Public Property STS18 As String
            Get
                Return _strSTS18
            End Get
            Set(value As String)
                _strSTS18 = value
                NotifyPropertyChanged("STS18")
            End Set
        End Property

        Private _strSTS19 As String

        Public Property STS19 As String
            Get
                Return _strSTS19
            End Get
            Set(value As String)
                _strSTS19 = value
                NotifyPropertyChanged("STS19")
            End Set
        End Property

        Private _strSTS20 As String

        Public Property STS20 As String
            Get
                Return _strSTS20
            End Get
            Set(value As String)
                _strSTS20 = value
                NotifyPropertyChanged("STS20")
            End Set
        End Property

        ''' <summary>
        ''' All setters route through this one raise. The string passed in must match the public
        ''' property name, or bound controls will not refresh.
        ''' </summary>
        Private Sub NotifyPropertyChanged(info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

        ''' <summary>
        ''' This picks which single link column DeleteForeignKeys sets to NULL. The members number 0
        ''' to 3 in declaration order, and member names are used exactly as declared, including
        ''' FK_tblDescriptioin3TranslationID, which selects the FK_tblDescription3TranslationID
        ''' column.
        ''' </summary>
        Public Enum ForeignKeys As Short
            FK_tblDocumentTranslationID
            FK_tblCommentTranslationID
            FK_tblDocument2TranslationID
            FK_tblDescriptioin3TranslationID
        End Enum

        ''' <summary>
        ''' Lädt eine STS Zuordnung
        ''' </summary>
        ''' <param name="tblSTSAllocationID">ID der zu ladenden STS Zuordnung</param>
        ''' <returns>True wenn erfolgreich, False bei Fehler</returns>
        Public Function Load(tblSTSAllocationID As Integer) As Boolean
            ' The result stays False unless the whole Try block completes. The early exit on a
            ' closed connection also returns False.
            Dim blnReturn As Boolean = False

            ' Resetting first means a missing row or a NULL column leaves the defaults (-1 or ""),
            ' not values from the previously loaded row. For example, Load(7) followed by Load(8),
            ' where row 8 has STS3 NULL, leaves STS3 as "" and not row 7's text.
            Clear()

            Try
                ' The connection string comes from the application settings. The Application Name
                ' suffix labels this connection on the SQL Server side so it can be told apart
                ' from other clients. The Using block disposes the connection even when an
                ' exception leaves the method.
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    ' When the connection did not reach the Open state, a friendly error is raised
                    ' and the method returns False without querying.
                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "Load", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    ' The ID is passed as a typed Int parameter rather than concatenated into the
                    ' SQL text. At most one row is read, since only the first Read call is made.
                    Using Cmd As New SqlCommand("SELECT * FROM tblSTSAllocation WHERE tblSTSAllocationID=@ID", SQLConn)
                        Cmd.Parameters.Add("ID", SqlDbType.Int).Value = tblSTSAllocationID

                        Using reader = Cmd.ExecuteReader
                            ' The return value of Read is ignored here, and HasRows below decides
                            ' instead. On an empty result, Read simply returns False and no column
                            ' is touched.
                            reader.Read()

                            ' When no row matches, every field keeps the values Clear gave it, yet
                            ' the method still returns True. For example, Load(999) on an empty
                            ' table returns True with tblSTSAllocationID = -1, so callers must
                            ' check the ID to tell "found" from "not found".
                            If reader.HasRows Then
                                ' The key column is assumed non-NULL and is assigned without an
                                ' IsDBNull check, through the private setter so that notification
                                ' fires.
                                i_tblSTSAllocationID = reader("tblSTSAllocationID")
                                ' Each nullable column is assigned only when it is not DBNull.
                                ' Otherwise the -1 or "" from Clear stays, which keeps the NULL to
                                ' -1 to NULL round trip with Update intact.
                                If Not IsDBNull(reader("FK_tblDocumentTranslationID")) Then FK_tblDocumentTranslationID = reader("FK_tblDocumentTranslationID")
                                If Not IsDBNull(reader("FK_tblCommentTranslationID")) Then FK_tblCommentTranslationID = reader("FK_tblCommentTranslationID")
                                If Not IsDBNull(reader("FK_tblDocument2TranslationID")) Then FK_tblDocument2TranslationID = reader("FK_tblDocument2TranslationID")
                                If Not IsDBNull(reader("FK_tblDescription3TranslationID")) Then FK_tblDescription3TranslationID = reader("FK_tblDescription3TranslationID")
                                ' Description goes through the private i_Description setter
                                ' because the public property has no setter.
                                If Not IsDBNull(reader("Description")) Then i_Description = reader("Description")
                                ' The STS values are assigned through the public setters, so each
                                ' non-NULL slot raises its own PropertyChanged during Load.
                                If Not IsDBNull(reader("STS1")) Then Me.STS1 = reader("STS1")
                                If Not IsDBNull(reader("STS2")) Then Me.STS2 = reader("STS2")
                                If Not IsDBNull(reader("STS3")) Then Me.STS3 = reader("STS3")
                                If Not IsDBNull(reader("STS4")) Then Me.STS4 = reader("STS4")
                                If Not IsDBNull(reader("STS5")) Then Me.STS5 = reader("STS5")
                                If Not IsDBNull(reader("STS6")) Then Me.STS6 = reader("STS6")
                                If Not IsDBNull(reader("STS7")) Then Me.STS7 = reader("STS7")
                                If Not IsDBNull(reader("STS8")) Then Me.STS8 = reader("STS8")
                                If Not IsDBNull(reader("STS9")) Then Me.STS9 = reader("STS9")
                                If Not IsDBNull(reader("STS10")) Then Me.STS10 = reader("STS10")
                                If Not IsDBNull(reader("STS11")) Then Me.STS11 = reader("STS11")
                                If Not IsDBNull(reader("STS12")) Then Me.STS12 = reader("STS12")
                                If Not IsDBNull(reader("STS13")) Then Me.STS13 = reader("STS13")
                                If Not IsDBNull(reader("STS14")) Then Me.STS14 = reader("STS14")
                                If Not IsDBNull(reader("STS15")) Then Me.STS15 = reader("STS15")
                                If Not IsDBNull(reader("STS16")) Then Me.STS16 = reader("STS16")
                                If Not IsDBNull(reader("STS17")) Then Me.STS17 = reader("STS17")
                                If Not IsDBNull(reader("STS18")) Then Me.STS18 = reader("STS18")
                                If Not IsDBNull(reader("STS19")) Then Me.STS19 = reader("STS19")
                                If Not IsDBNull(reader("STS20")) Then Me.STS20 = reader("STS20")
                            End If

                            reader.Close()
                        End Using
                    End Using

                    SQLConn.Close()
                End Using

                ' Success here means only that no exception occurred and the query ran. It does
                ' not mean that a row was found.
                blnReturn = True
            Catch ex As Exception
                ' Any exception, from the connection, the query or a column conversion, is wrapped
                ' with this class and method name and raised as ErrorOccurred. The method then
                ' returns False instead of throwing.
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "Load"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Fügt eine neue STS Zuordnung hinzu
        ''' </summary>
        ''' <param name="Description">Beschreibung des WVZs</param>
        ''' <returns>ID des neuen WVZs</returns>
        Public Function Add(Description As String) As Integer
            ' The value -1 is returned when the connection is not open or an exception occurs.
            ' Otherwise the new row's ID is returned.
            Dim intReturn As Integer = -1

            Try
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "Add", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Return intReturn
                    End If

                    ' Both statements run in one batch on the same connection. SCOPE_IDENTITY()
                    ' therefore returns the identity value created by this INSERT. Only
                    ' Description is set; every other column takes its database default.
                    Using Cmd As New SqlCommand("Insert into tblSTSAllocation (Description) Values (@Description);SELECT SCOPE_IDENTITY()", SQLConn)
                        Cmd.Parameters.Add("Description", SqlDbType.NVarChar).Value = Description

                        ' ExecuteScalar returns SCOPE_IDENTITY()'s numeric value as Object, and it
                        ' is converted to Integer on assignment. Add does not load the new row
                        ' into this object, so call Load with the returned ID before using Update
                        ' or Delete on it.
                        intReturn = Cmd.ExecuteScalar
                    End Using

                    SQLConn.Close()
                End Using

                ' DataChanged is raised only after the insert and the connection close both
                ' complete without an exception.
                RaiseEvent DataChanged()
            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "Add"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return intReturn
        End Function

        ''' <summary>
        ''' Löscht den geladenen Datensatz
        ''' </summary>
        ''' <returns>True wenn erfolgreich, False bei Fehler</returns>
        Public Function Delete() As Boolean
            ' The result stays False when nothing is loaded, when the connection fails, or when
            ' the DELETE did not remove exactly one row.
            Dim blnReturn As Boolean = False

            ' This guard skips the database when nothing is loaded (ID -1 from Clear) and returns
            ' False.
            If _tblSTSAllocationID = -1 Then Exit Function

            Try
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "Delete", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    Using cmd As New SqlCommand("DELETE FROM tblSTSAllocation where tblSTSAllocationID=@ID", SQLConn)
                        cmd.Parameters.Add("ID", SqlDbType.Int).Value = _tblSTSAllocationID

                        ' Success requires exactly one affected row. A count of 0, for a row
                        ' already removed elsewhere, leaves the result False and keeps the fields
                        ' as they are.
                        If cmd.ExecuteNonQuery = 1 Then
                            blnReturn = True
                            ' The object is reset only after a confirmed delete. This makes the ID
                            ' -1 so that later Update and Delete calls stop at their guards.
                            Clear()
                        End If
                    End Using

                    SQLConn.Close()
                End Using

                ' DataChanged is raised whenever no exception occurs, even when zero rows were
                ' deleted.
                RaiseEvent DataChanged()
            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "Delete"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Aktualisiert die geladene STS Zuordnung
        ''' </summary>
        ''' <returns>True wenn erfolgreich, False bei Fehler</returns>
        Public Function Update() As Boolean
            ' The result is False unless the UPDATE reports affected rows.
            Dim blnReturn As Boolean = False

            ' Any negative ID, such as the -1 that Clear sets, means no row is loaded, and the
            ' method returns False without connecting.
            If _tblSTSAllocationID < 0 Then Exit Function

            Try
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "Update", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    ' One statement writes every column of the held row at once, links,
                    ' Description and all twenty STS slots together. Unsaved changes made through
                    ' the public setters reach the database only here.
                    Using Cmd As New SqlCommand("Update tblSTSAllocation Set FK_tblDocumentTranslationID=@DocID,FK_tblCommentTranslationID=@ComID,
                                                        Description=@Description,STS1=@STS1,STS2=@STS2,STS3=@STS3,STS4=@STS4,STS5=@STS5,STS6=@STS6,STS7=@STS7,
                                                        STS8=@STS8,STS9=@STS9,STS10=@STS10,STS11=@STS11,STS12=@STS12,STS13=@STS13,STS14=@STS14,STS15=@STS15,STS16=@STS16,STS17=@STS17,
                                                        STS18=@STS18,STS19=@STS19,STS20=@STS20,FK_tblDescription3TranslationID=@Descr3ID,FK_tblDocument2TranslationID=@Doc2ID WHERE tblSTSAllocationID=@ID", SQLConn)

                        With Cmd.Parameters
                            ' The WHERE key comes from the field set by Load, not from any
                            ' parameter of this method.
                            .Add("ID", SqlDbType.Int).Value = _tblSTSAllocationID

                            ' A link held as -1 is sent as NULL, which mirrors Load reading NULL
                            ' as -1. For example, a row loaded with a NULL comment link has
                            ' _FK_tblCommentTranslationID = -1, and that value is written back as
                            ' NULL. Any other value, including 0, is written unchanged.
                            If _FK_tblDocumentTranslationID = -1 Then
                                .Add("DocID", SqlDbType.Int).Value = DBNull.Value
                            Else
                                .Add("DocID", SqlDbType.Int).Value = _FK_tblDocumentTranslationID
                            End If

                            If _FK_tblCommentTranslationID = -1 Then
                                .Add("ComID", SqlDbType.Int).Value = DBNull.Value
                            Else
                                .Add("ComID", SqlDbType.Int).Value = _FK_tblCommentTranslationID
                            End If

                            If _FK_tblDescription3TranslationID = -1 Then
                                .Add("Descr3ID", SqlDbType.Int).Value = DBNull.Value
                            Else
                                .Add("Descr3ID", SqlDbType.Int).Value = _FK_tblDescription3TranslationID
                            End If

                            If _FK_tblDocument2TranslationID = -1 Then
                                .Add("Doc2ID", SqlDbType.Int).Value = DBNull.Value
                            Else
                                .Add("Doc2ID", SqlDbType.Int).Value = _FK_tblDocument2TranslationID
                            End If

                            ' Description and the STS slots are sent as NVarChar from the backing
                            ' fields. After a Load, a column that was NULL holds "" from Clear and
                            ' is written back as an empty string, not NULL.
                            .Add("Description", SqlDbType.NVarChar).Value = _Description
                            .Add("STS1", SqlDbType.NVarChar).Value = _strSTS1
                            .Add("STS2", SqlDbType.NVarChar).Value = _strSTS2
                            .Add("STS3", SqlDbType.NVarChar).Value = _strSTS3
                            .Add("STS4", SqlDbType.NVarChar).Value = _strSTS4
                            .Add("STS5", SqlDbType.NVarChar).Value = _strSTS5
                            .Add("STS6", SqlDbType.NVarChar).Value = _strSTS6
                            .Add("STS7", SqlDbType.NVarChar).Value = _strSTS7
                            .Add("STS8", SqlDbType.NVarChar).Value = _strSTS8
                            .Add("STS9", SqlDbType.NVarChar).Value = _strSTS9
                            .Add("STS10", SqlDbType.NVarChar).Value = _strSTS10
                            .Add("STS11", SqlDbType.NVarChar).Value = _strSTS11
                            .Add("STS12", SqlDbType.NVarChar).Value = _strSTS12
                            .Add("STS13", SqlDbType.NVarChar).Value = _strSTS13
                            .Add("STS14", SqlDbType.NVarChar).Value = _strSTS14
                            .Add("STS15", SqlDbType.NVarChar).Value = _strSTS15
                            .Add("STS16", SqlDbType.NVarChar).Value = _strSTS16
                            .Add("STS17", SqlDbType.NVarChar).Value = _strSTS17
                            .Add("STS18", SqlDbType.NVarChar).Value = _strSTS18
                            .Add("STS19", SqlDbType.NVarChar).Value = _strSTS19
                            .Add("STS20", SqlDbType.NVarChar).Value = _strSTS20
                        End With

                        ' The affected-row count is converted to Boolean on assignment: 1 (or any
                        ' non-zero count) gives True and 0 gives False. For example, when the row
                        ' was deleted by someone else after Load, the count is 0 and the method
                        ' returns False with no exception.
                        blnReturn = Cmd.ExecuteNonQuery
                    End Using

                    SQLConn.Close()
                End Using

                ' DataChanged is raised after any completed UPDATE, including one that matched no
                ' row.
                RaiseEvent DataChanged()
            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "Update"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Funktion ändert eine STS-Spalte
        ''' </summary>
        ''' <param name="UpdateValue">neuer Wert</param>
        ''' <param name="SearchTyp">enum welches Textfild geändert werden soll</param>
        ''' <returns>True wenn erfolgreich</returns>
        Public Function UpdateSTSField(UpdateValue As String, SearchTyp As OBREREN.Global.Enums.Definitions.Enums.STSFields) As Boolean
            ' The result is True only when the single-column UPDATE affected at least one row.
            Dim blnReturn As Boolean = False

            ' The same guard as Update applies: a negative ID means nothing is loaded, and the
            ' method returns False.
            If _tblSTSAllocationID < 0 Then Exit Function

            Try

                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "UpdateSTSField", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    ' The command is created without text, because the SQL depends on which slot
                    ' SearchTyp selects. The text is assigned after the Select Case below.
                    Using Cmd As New SqlCommand
                        Cmd.Connection = SQLConn

                        Dim SQL As String = ""

                        With Cmd.Parameters
                            .Add("ID", SqlDbType.Int).Value = _tblSTSAllocationID

                            ' Each case pairs one column with a parameter of the same name, so
                            ' only that slot changes in the database. The in-memory STS property
                            ' is not updated here; its field keeps the old value until the next
                            ' Load.
                            Select Case SearchTyp
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS1
                                    SQL = "UPDATE tblSTSAllocation SET STS1=@STS1 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS1", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS2
                                    SQL = "UPDATE tblSTSAllocation SET STS2=@STS2 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS2", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS3
                                    SQL = "UPDATE tblSTSAllocation SET STS3=@STS3 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS3", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS4
                                    SQL = "UPDATE tblSTSAllocation SET STS4=@STS4 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS4", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS5
                                    SQL = "UPDATE tblSTSAllocation SET STS5=@STS5 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS5", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS6
                                    SQL = "UPDATE tblSTSAllocation SET STS6=@STS6 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS6", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS7
                                    SQL = "UPDATE tblSTSAllocation SET STS7=@STS7 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS7", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS8
                                    SQL = "UPDATE tblSTSAllocation SET STS8=@STS8 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS8", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS9
                                    SQL = "UPDATE tblSTSAllocation SET STS9=@STS9 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS9", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS10
                                    SQL = "UPDATE tblSTSAllocation SET STS10=@STS10 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS10", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS11
                                    SQL = "UPDATE tblSTSAllocation SET STS11=@STS11 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS11", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS12
                                    SQL = "UPDATE tblSTSAllocation SET STS12=@STS12 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS12", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS13
                                    SQL = "UPDATE tblSTSAllocation SET STS13=@STS13 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS13", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS14
                                    SQL = "UPDATE tblSTSAllocation SET STS14=@STS14 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS14", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS15
                                    SQL = "UPDATE tblSTSAllocation SET STS15=@STS15 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS15", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS16
                                    SQL = "UPDATE tblSTSAllocation SET STS16=@STS16 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS16", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS17
                                    SQL = "UPDATE tblSTSAllocation SET STS17=@STS17 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS17", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS18
                                    SQL = "UPDATE tblSTSAllocation SET STS18=@STS18 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS18", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS19
                                    SQL = "UPDATE tblSTSAllocation SET STS19=@STS19 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS19", SqlDbType.NVarChar).Value = UpdateValue
                                Case OBREREN.Global.Enums.Definitions.Enums.STSFields.STS20
                                    SQL = "UPDATE tblSTSAllocation SET STS20=@STS20 WHERE tblSTSAllocationID=@ID"
                                    .Add("STS20", SqlDbType.NVarChar).Value = UpdateValue
                            End Select
                        End With

                        ' A SearchTyp value that matches none of the cases leaves SQL empty.
                        ' ExecuteNonQuery then throws, and the exception is reported through
                        ' ErrorOccurred with a False result.
                        Cmd.CommandText = SQL
                        ' A count greater than 0 means the held row still existed and received the
                        ' new text.
                        If Cmd.ExecuteNonQuery > 0 Then blnReturn = True

                    End Using
                    SQLConn.Close()
                End Using

                ' DataChanged is raised after the statement completes, whether or not a row
                ' changed.
                RaiseEvent DataChanged()

            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "UpdateSTSField"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Funktion updated das Feld Description in tblSTSAllocation table
        ''' </summary>
        ''' <param name="UpdateValue">Neuer Wert für Description</param>
        ''' <returns>True wenn erfolgreich</returns>
        Public Function UpdateDescriptionField(UpdateValue As String) As Boolean
            Dim blnReturn As Boolean = False

            ' A negative ID means nothing is loaded. The method returns False without touching the
            ' database.
            If _tblSTSAllocationID < 0 Then Exit Function

            Try

                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "UpdateDescriptionField", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    Using Cmd As New SqlCommand
                        Cmd.Connection = SQLConn

                        Dim SQL As String = ""

                        With Cmd.Parameters
                            .Add("ID", SqlDbType.Int).Value = _tblSTSAllocationID

                            ' Only the Description column of the held row changes. The read-only
                            ' Description property keeps its old value until Load runs again.
                            SQL = "UPDATE tblSTSAllocation SET Description=@Descr WHERE tblSTSAllocationID=@ID"
                            .Add("Descr", SqlDbType.NVarChar).Value = UpdateValue
                        End With

                        Cmd.CommandText = SQL
                        ' A count greater than 0 means the held row received the new text. A count
                        ' of 0 means the row was not found.
                        If Cmd.ExecuteNonQuery > 0 Then blnReturn = True

                    End Using
                    SQLConn.Close()
                End Using

                ' DataChanged is raised after the statement completes, whether or not a row
                ' changed.
                RaiseEvent DataChanged()

            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "UpdateDescriptionField"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Erstellt eine Kopie des geladenen WVZs
        ''' </summary>
        ''' <param name="Description">Beschreibung des Wortvariantenzuordnung</param>
        ''' <returns>True wenn erfolgreich, False bei Fehler</returns>
        Public Function Copy(Description As String, Advanced As Boolean) As Boolean
            ' The result is True when the insert affected at least one row. The new row's ID is
            ' not returned, so a caller that needs it must look it up separately.
            Dim blnReturn As Boolean = False

            ' No loaded-row check is made. The copy takes whatever the fields hold, so after Clear
            ' it inserts empty STS text and NULL links under the given description.
            Try
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "Copy", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    ' This inserts a new row built from the in-memory fields, not from re-reading
                    ' the source row. Edits made through the setters but not yet saved with Update
                    ' are therefore part of the copy.
                    Using Cmd As New SqlCommand("Insert into tblSTSAllocation (Description,STS1,STS2,STS3,STS4,STS5,STS6,STS7,STS8,STS9,STS10,STS11,STS12,STS13,STS14,STS15,STS16,STS17,STS18,STS19,STS20,
                                              FK_tblDocumentTranslationID,FK_tblCommentTranslationID,FK_tblDescription3TranslationID,FK_tblDocument2TranslationID) Values 
                                              (@Description,@STS1,@STS2,@STS3,@STS4,@STS5,@STS6,@STS7,@STS8,@STS9,@STS10,@STS11,@STS12,@STS13,@STS14,@STS15,@STS16,@STS17,@STS18,@STS19,@STS20,
                                              @DocID,@ComID,@Descr3ID,@Doc2ID)", SQLConn)

                        With Cmd.Parameters
                            ' The new row gets the Description argument, not the loaded
                            ' _Description, so the copy can be named separately from its source.
                            .Add("Description", SqlDbType.NVarChar).Value = Description
                            ' The STS slots are always copied in full, whatever the value of
                            ' Advanced.
                            .Add("STS1", SqlDbType.NVarChar).Value = _strSTS1
                            .Add("STS2", SqlDbType.NVarChar).Value = _strSTS2
                            .Add("STS3", SqlDbType.NVarChar).Value = _strSTS3
                            .Add("STS4", SqlDbType.NVarChar).Value = _strSTS4
                            .Add("STS5", SqlDbType.NVarChar).Value = _strSTS5
                            .Add("STS6", SqlDbType.NVarChar).Value = _strSTS6
                            .Add("STS7", SqlDbType.NVarChar).Value = _strSTS7
                            .Add("STS8", SqlDbType.NVarChar).Value = _strSTS8
                            .Add("STS9", SqlDbType.NVarChar).Value = _strSTS9
                            .Add("STS10", SqlDbType.NVarChar).Value = _strSTS10
                            .Add("STS11", SqlDbType.NVarChar).Value = _strSTS11
                            .Add("STS12", SqlDbType.NVarChar).Value = _strSTS12
                            .Add("STS13", SqlDbType.NVarChar).Value = _strSTS13
                            .Add("STS14", SqlDbType.NVarChar).Value = _strSTS14
                            .Add("STS15", SqlDbType.NVarChar).Value = _strSTS15
                            .Add("STS16", SqlDbType.NVarChar).Value = _strSTS16
                            .Add("STS17", SqlDbType.NVarChar).Value = _strSTS17
                            .Add("STS18", SqlDbType.NVarChar).Value = _strSTS18
                            .Add("STS19", SqlDbType.NVarChar).Value = _strSTS19
                            .Add("STS20", SqlDbType.NVarChar).Value = _strSTS20
                            ' The document link is always copied. The comment, description and
                            ' second-document links stay NULL unless Advanced is True. A link held
                            ' as -1 (NULL when loaded) is written as NULL, as Update does.
                            .Add("DocID", SqlDbType.Int).Value = If(_FK_tblDocumentTranslationID = -1, DBNull.Value, CObj(_FK_tblDocumentTranslationID))
                            ' All three remaining links start as NULL. The Advanced branch below
                            ' may overwrite their values, which is why they are added first and
                            ' then changed through Item.
                            .Add("ComID", SqlDbType.Int).Value = DBNull.Value
                            .Add("Descr3ID", SqlDbType.Int).Value = DBNull.Value
                            .Add("Doc2ID", SqlDbType.Int).Value = DBNull.Value

                            ' With Advanced True, each of the three links carries over under the
                            ' same -1 to NULL rule. For example, a held comment link of 12 becomes
                            ' 12 in the copy, and a held -1 becomes NULL.
                            If Advanced = True Then
                                .Item("ComID").Value = If(_FK_tblCommentTranslationID = -1, DBNull.Value, CObj(_FK_tblCommentTranslationID))
                                .Item("Descr3ID").Value = If(_FK_tblDescription3TranslationID = -1, DBNull.Value, CObj(_FK_tblDescription3TranslationID))
                                .Item("Doc2ID").Value = If(_FK_tblDocument2TranslationID = -1, DBNull.Value, CObj(_FK_tblDocument2TranslationID))
                            End If
                        End With

                        ' Any positive count marks success. An exception skips this line and
                        ' returns False through the Catch.
                        If Cmd.ExecuteNonQuery > 0 Then blnReturn = True

                        ' DataChanged is raised inside the command block, right after the insert
                        ' runs, even when the insert reports 0 rows.
                        RaiseEvent DataChanged()
                    End Using

                    SQLConn.Close()
                End Using
            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "Copy"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Löscht eine Foreignkey aus der Tabelle
        ''' </summary>
        ''' <returns>True wenn erfolgreich, False bei Fehler</returns>
        Public Function DeleteForeignKeys(FieldToDelete As ForeignKeys) As Boolean
            ' The result stays False when nothing is loaded, when the connection fails, or when no
            ' row matched.
            Dim blnReturn As Boolean = False

            ' Only the exact -1 from Clear stops this method here. Other values go on to the
            ' UPDATE.
            If _tblSTSAllocationID = -1 Then Exit Function

            Try
                Using SQLConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolTranslationSTSBase'")
                    SQLConn.Open()

                    If Not SQLConn.State = ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorArgs("clsToolTranslationSTSBase", "DeleteForeignKeys", ErrorArgsDefinitions.FriendlyErrorText.SQLConnectionFaild))
                        Exit Function
                    End If

                    Using Cmd As New SqlCommand
                        Cmd.Connection = SQLConn

                        With Cmd.Parameters
                            .Add("ID", SqlDbType.Int).Value = _tblSTSAllocationID

                            ' Each case sets just one link column of the held row to NULL and
                            ' leaves the others alone. The matching in-memory field is not reset
                            ' to -1, so a later Update writes its old value back unless the object
                            ' is reloaded.
                            Select Case FieldToDelete
                                Case ForeignKeys.FK_tblDocumentTranslationID
                                    Cmd.CommandText = "Update tblSTSAllocation Set FK_tblDocumentTranslationID=@DocID WHERE tblSTSAllocationID=@ID"
                                    ' The value is always DBNull. The parameter exists only so
                                    ' that the statement text matches the shape used by Update.
                                    .Add("DocID", SqlDbType.Int).Value = DBNull.Value

                                Case ForeignKeys.FK_tblCommentTranslationID
                                    Cmd.CommandText = "Update tblSTSAllocation Set FK_tblCommentTranslationID=@ComID WHERE tblSTSAllocationID=@ID"
                                    .Add("ComID", SqlDbType.Int).Value = DBNull.Value

                                Case ForeignKeys.FK_tblDocument2TranslationID
                                    Cmd.CommandText = "Update tblSTSAllocation Set FK_tblDocument2TranslationID=@Doc2ID WHERE tblSTSAllocationID=@ID"
                                    .Add("Doc2ID", SqlDbType.Int).Value = DBNull.Value

                                Case ForeignKeys.FK_tblDescriptioin3TranslationID
                                    Cmd.CommandText = "Update tblSTSAllocation Set FK_tblDescription3TranslationID=@Descr3ID WHERE tblSTSAllocationID=@ID"
                                    .Add("Descr3ID", SqlDbType.Int).Value = DBNull.Value
                            End Select
                        End With

                        ' A count greater than 0 means the held row existed and its link was
                        ' cleared.
                        If Cmd.ExecuteNonQuery > 0 Then blnReturn = True

                    End Using

                    SQLConn.Close()
                End Using

                ' DataChanged is raised after the statement completes, whether or not a row
                ' changed.
                RaiseEvent DataChanged()
            Catch ex As Exception
                Dim Err As New ErrorArgs
                Err.ClassName = "clsToolTranslationSTSBase"
                Err.FunctionName = "DeleteForeignKeys"
                Err.SystemException = ex
                RaiseEvent ErrorOccurred(Err)
            End Try

            Return blnReturn
        End Function

        ''' <summary>
        ''' Löscht die geladenen WVZ aus der Information
        ''' </summary>
        Public Sub Clear()
            ' Clear is called at the start of Load and after a confirmed Delete. The ID -1 it sets
            ' is what the guards in Delete, Update, UpdateSTSField, UpdateDescriptionField and
            ' DeleteForeignKeys check for "nothing loaded".
            _tblSTSAllocationID = -1
            ' An empty string, not Nothing, keeps Update and Copy sending a real NVarChar value
            ' for an unset Description.
            _Description = ""

            ' Each link is set to -1, which Update and Copy turn into NULL and which Load keeps
            ' when the column is NULL.
            _FK_tblCommentTranslationID = -1
            _FK_tblDescription3TranslationID = -1
            _FK_tblDocument2TranslationID = -1
            _FK_tblDocumentTranslationID = -1

            ' All twenty STS slots are reset to "", so a column that is NULL on the next Load
            ' reads as empty text and not as leftover text from an earlier row.
            _strSTS1 = ""
            _strSTS2 = ""
            _strSTS3 = ""
            _strSTS4 = ""
            _strSTS5 = ""
            _strSTS6 = ""
            _strSTS7 = ""
            _strSTS8 = ""
            _strSTS9 = ""
            _strSTS10 = ""
            _strSTS11 = ""
            _strSTS12 = ""
            _strSTS13 = ""
            _strSTS14 = ""
            _strSTS15 = ""
            _strSTS16 = ""
            _strSTS17 = ""
            _strSTS18 = ""
            _strSTS19 = ""
            _strSTS20 = ""
        End Sub
    End Class
End Namespace
