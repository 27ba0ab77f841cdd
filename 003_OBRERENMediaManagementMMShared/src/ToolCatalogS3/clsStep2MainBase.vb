' Holds one row of the tblPCS3Step2 table as a bindable object, and reads, inserts, updates and
' deletes that row over SqlClient. Load fills the fields through their property setters, so each
' loaded value raises PropertyChanged for bound views. Save writes the current fields back using
' the key that Load set. Each database method catches its exceptions instead of throwing: it
' raises ErrorOccurred with a German user message and returns its failure value, while successful
' writes raise DataChanged. The value -1 marks an unset key throughout, and ClearMe restores that
' state before each load and after a delete.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.Serialization
Imports OBREREN.Global.Enums

Namespace ToolCatalogS3
''' <summary>
''' Only the members tagged DataMember are serialized: Name, Category1Id, Created, Modified and Id.
''' The translation, dimensioning and picture data are not part of the contract. Read-only public
''' values are carried by private tagged properties, whose setters the serializer can use when it
''' reads the object back.
''' </summary>
<DataContract(Namespace:="", Name:="Category3")>
Public Class clsStep2MainBase
    Implements INotifyPropertyChanged
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised in place of an exception whenever a database call fails, carrying the class name, the
    ''' method name and a message meant for the user.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' Raised after a successful insert, update or delete so listeners can refresh; it carries no
    ''' detail of what changed.
    ''' </summary>
    Public Event DataChanged()
#Region "Private Fields"
    Private _strName As String = ""
    ''' <summary>
    ''' -1 means no translation row. The field is Protected, so derived classes can set it directly,
    ''' which raises no PropertyChanged.
    ''' </summary>
    Protected _ifktblKategorietranslationID As Integer = -1
    Private _ifk_tblPCS3Step1ID As Integer = -1
    ''' <summary>
    ''' Raw image bytes as stored in the Picture column; Nothing and a zero-length array both mean
    ''' no picture.
    ''' </summary>
    Private _abPicture As Byte()
    Private _dtCreated As Date
    Private _dtModified As Date
    Private _ifk_tblDimensioningID As Integer = -1

    ''' <summary>
    ''' Primary key of the loaded row. It is -1 until a load succeeds and again after Clear or
    ''' Delete, and Save and Delete do nothing while it is -1.
    ''' </summary>
    Private _itblPCS3Step2ID As Integer = -1
#End Region
#Region "Properties"
    ''' <summary>
    ''' Callers pass the public property name, which for the private i_ setters differs from the
    ''' property actually being set, so bindings on the public read-only properties still update.
    ''' </summary>
    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#Region "Bindable View Properties"
    <DataMember>
    Public Property Name() As String
        Get
            Return _strName
        End Get
        Set(ByVal value As String)
            _strName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    Public Property fktblKategorietranslationID As Integer
        Get
            Return _ifktblKategorietranslationID
        End Get
        Set(value As Integer)
            _ifktblKategorietranslationID = value
            NotifyPropertyChanged("fktblKategorietranslationID")
        End Set
    End Property

    Public ReadOnly Property fk_tblPCS3Step1ID As Integer
        Get
            Return _ifk_tblPCS3Step1ID
        End Get
    End Property

    ''' <summary>
    ''' Lets the serializer and LoadFromDatabase set the step-1 key while the public property stays
    ''' read-only.
    ''' </summary>
    <DataMember(Name:="Category1Id")>
    Private Property i_fk_tblPCS3Step1ID As Integer
        Get
            Return _ifk_tblPCS3Step1ID
        End Get
        Set(value As Integer)
            _ifk_tblPCS3Step1ID = value
            NotifyPropertyChanged("fk_tblPCS3Step1ID")
        End Set
    End Property

    ''' <summary>
    ''' Builds a new Image from the bytes on each read, so two reads give two separate objects.
    ''' Nothing and empty arrays both return Nothing instead of reaching FromStream.
    ''' </summary>
    Public ReadOnly Property Picture() As Drawing.Image
        Get
            If IsNothing(_abPicture) = True Then Return Nothing
            If _abPicture.Length = 0 Then Return Nothing
            ' The stream must stay open for the lifetime of the returned Image.
            Return Drawing.Image.FromStream(New IO.MemoryStream(_abPicture))
        End Get
    End Property

    Public Property abPicture() As Byte()
        Get
            Return _abPicture
        End Get
        Set(ByVal value As Byte())
            _abPicture = value
            ' Notifies under Picture rather than abPicture, because bindings show the decoded
            ' image.
            NotifyPropertyChanged("Picture")
        End Set
    End Property

    Public ReadOnly Property Created As Date
        Get
            Return _dtCreated
        End Get
    End Property

    <DataMember(Name:="Created")>
    Private Property i_Created As Date
        Get
            Return _dtCreated
        End Get
        Set(ByVal value As Date)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
    End Property

    Public ReadOnly Property Modified As Date
        Get
            Return _dtModified
        End Get
    End Property

    <DataMember(Name:="Modified")>
    Private Property i_Modified As Date
        Get
            Return _dtModified
        End Get
        Set(ByVal value As Date)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
    End Property

    Public ReadOnly Property fk_tblDimensioningID As Integer
        Get
            Return _ifk_tblDimensioningID
        End Get
    End Property

    ''' <summary>
    ''' Carries no DataMember, unlike the other private setters, so only LoadFromDatabase and
    ''' ClearMe set this key.
    ''' </summary>
    Private Property i_fk_tblDimensioningID As Integer
        Get
            Return _ifk_tblDimensioningID
        End Get
        Set(value As Integer)
            _ifk_tblDimensioningID = value
            NotifyPropertyChanged("fk_tblDimensioningID")
        End Set
    End Property

    Public ReadOnly Property tblPCS3Step2ID As Integer
        Get
            Return _itblPCS3Step2ID
        End Get
    End Property

    <DataMember(Name:="Id")>
    Private Property i_tblPCS3Step2ID As Integer
        Get
            Return _itblPCS3Step2ID
        End Get
        Set(value As Integer)
            _itblPCS3Step2ID = value
            NotifyPropertyChanged("tblPCS3Step2ID")
        End Set
    End Property

#End Region 'Bindable View Properties
#End Region 'Properties

#Region "Init"
    Public Overridable Function Load() As Boolean

    End Function

    ''' <summary>
    ''' Overridable entry point; a derived class can extend loading and still reach the private
    ''' database routine through the base call.
    ''' </summary>
    Public Overridable Function Load(tblPCS3Step2ID As Integer) As Boolean
        Return LoadFromDatabase(tblPCS3Step2ID)
    End Function

    ''' <summary>
    ''' Returns True only when a row with the given key was found and read without error. On any
    ''' failure the fields keep the defaults set by ClearMe, so a failed load never leaves data from
    ''' an earlier record.
    ''' </summary>
    Private Function LoadFromDatabase(ByVal tblPCS3Step2ID As Integer) As Boolean
        LoadFromDatabase = False
        ' Clearing first also resets the key to -1, so a Save after a failed load does nothing.
        ClearMe()
        Try
            ' The Application Name suffix tags the connection so it can be told apart on the
            ' server.
            Using oConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep2MainBase'")
                oConnection.Open()
                If Not oConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbNewLine &
                                                                                            "Es konnte keine Verbindung aufgebaut werden." & vbNewLine &
                                                                                            "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                Using oCommand As New SqlCommand("SELECT * from tblPCS3Step2 where tblPCS3Step2ID=@ID", oConnection)
                    With oCommand
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = tblPCS3Step2ID
                    End With
                    Using oDataReader As SqlDataReader = oCommand.ExecuteReader
                        With oDataReader
                            ' A missing key is reported rather than ignored. For example, Load(42)
                            ' with no such row raises a message naming ID 42 and returns False.
                            If Not .HasRows Then
                                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCS3Step2ID & " gefunden"))
                                LoadFromDatabase = False
                                Exit Function
                            End If
                            ' Only the first row of the result is read.
                            .Read()

                            ' Each column is copied only when it is not NULL, so a NULL keeps the
                            ' cleared default (-1, empty text or Nothing). Values convert
                            ' implicitly to the property types, and each setter raises
                            ' PropertyChanged.
                            If Not IsDBNull(.Item("fk_tblKategorieTranslationID")) Then fktblKategorietranslationID = .Item("fk_tblKategorieTranslationID")
                            If Not IsDBNull(.Item("tblPCS3Step2ID")) Then i_tblPCS3Step2ID = .Item("tblPCS3Step2ID")
                            If Not IsDBNull(.Item("fk_tblDimensioningID")) Then i_fk_tblDimensioningID = .Item("fk_tblDimensioningID")
                            If Not IsDBNull(.Item("fk_tblPCS3Step1ID")) Then i_fk_tblPCS3Step1ID = .Item("fk_tblPCS3Step1ID")
                            If Not IsDBNull(.Item("Name")) Then Name = .Item("Name")
                            If Not IsDBNull(.Item("Picture")) Then abPicture = .Item("Picture")
                            If Not IsDBNull(.Item("Created")) Then i_Created = .Item("Created")
                            If Not IsDBNull(.Item("Modified")) Then i_Modified = .Item("Modified")

                            .Close()
                        End With
                    End Using
                End Using
                oConnection.Close()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try
        ' Reached only when the Try block completes; every earlier Exit Function leaves the result
        ' False.
        LoadFromDatabase = True
    End Function
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Inserts a new row and returns its identity, or -1 on failure. It does not copy that row into
    ''' this instance, so call Load with the returned ID to work with it.
    ''' </summary>
    Public Function AddNew(ByVal Name As String, ByVal tblPCS3Step1ID As Integer, ByVal tblKategorieTranslationID As Integer, ByVal tblDimensioningID As Integer) As Integer
        AddNew = -1
        ' An empty name skips the database entirely. Nothing compares equal to an empty string in
        ' Visual Basic, so passing Nothing also returns -1.
        If Name = "" Then Exit Function
        Try
            Using oConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                oConnection.Open()
                If Not oConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", "Speichern fehlgeschlagen." & vbNewLine &
                                                                                            "Es konnte keine Verbindung aufgebaut werden." & vbNewLine &
                                                                                            "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                ' SCOPE_IDENTITY in the same batch returns the key generated by this insert, not
                ' one produced by triggers or other sessions. The picture column is not part of
                ' the insert.
                Using oCommand As New SqlCommand("Insert into tblPCS3Step2 (Name,fk_tblKategorieTranslationID,fk_tblPCS3Step1ID, fk_tblDimensioningID) Values (@Name,@KTID,@PCS3S1ID,@DimensioningID);SELECT SCOPE_IDENTITY()", oConnection)
                    With oCommand
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters("Name").Value = Name
                        .Parameters.Add("PCS3S1ID", SqlDbType.Int).Value = tblPCS3Step1ID
                        .Parameters.Add("KTID", SqlDbType.Int).Value = tblKategorieTranslationID
                        .Parameters.Add("DimensioningID", SqlDbType.Int).Value = tblDimensioningID
                    End With
                    ' ExecuteScalar returns the identity as a Decimal, which is converted
                    ' implicitly to the Integer result.
                    AddNew = oCommand.ExecuteScalar
                End Using
                oConnection.Close()
                RaiseEvent DataChanged()
            End Using
        Catch ex As SqlException
            ' SQL Server error 2601 is a duplicate key in a unique index, and is shown to the user
            ' as a name that already exists.
            If ex.Number = 2601 Then
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", ex, "Speichern fehlgeschlagen." & vbNewLine &
                                                                                        "Ein Datensatz mit identischem Namen existiert bereits."))
            Else
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End If
            ' Jumps to the end of the function with the result still -1.
            GoTo Auto
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            GoTo Auto
        End Try
Auto:
    End Function

    ''' <summary>
    ''' Deletes the loaded row and returns the number of rows removed, or -1 when nothing is loaded
    ''' or the call fails. After a successful call the instance is cleared, so a second Delete
    ''' returns -1 without touching the database.
    ''' </summary>
    Public Function Delete() As Integer
        Delete = -1
        If _itblPCS3Step2ID = -1 Then Exit Function
        Try
            Using oConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                oConnection.Open()
                If Not oConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", "Löschen fehlgeschlagen." & vbNewLine &
                                                                                            "Es konnte keine Verbindung aufgebaut werden." & vbNewLine &
                                                                                            "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using oCommand As New SqlCommand("delete from tblPCS3Step2 where tblPCS3Step2ID=@ID", oConnection)
                    With oCommand
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCS3Step2ID
                    End With
                    ' If the row was already removed elsewhere, this returns 0, and the method
                    ' still raises DataChanged and clears the instance.
                    Delete = oCommand.ExecuteNonQuery
                End Using
                oConnection.Close()
                RaiseEvent DataChanged()
                ClearMe()
            End Using
        Catch ex As SqlException
            ' Error 547 is a constraint conflict, shown to the user as the row still being
            ' referenced by another record.
            If ex.Number = 547 Then
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", ex, "Löschen fehlgeschlagen." & vbNewLine &
                                                                                        "Der Datensatz kann nicht gelöscht werden," & vbNewLine &
                                                                                        "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End If
            GoTo Auto
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
            GoTo Auto
        End Try
Auto:
    End Function

    ''' <summary>
    ''' Writes the name, keys and picture of the loaded row back by its ID; Created and Modified are
    ''' not written here. Returns False when no row is loaded or the update fails.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean
        SaveToDatabase = False
        If _itblPCS3Step2ID = -1 Then Exit Function
        Try
            Using oConnection As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                oConnection.Open()
                If Not oConnection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbNewLine &
                                                                                            "Es konnte keine Verbindung aufgebaut werden." & vbNewLine &
                                                                                            "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                Using oCommand As New SqlCommand("Update tblPCS3Step2 Set Name=@Name,fk_tblKategorieTranslationID=@KTID, fk_tblPCS3Step1ID=@PCS3S1ID, Picture=@Picture,fk_tblDimensioningID=@DIMID where tblPCS3Step2ID=@ID", oConnection)
                    With oCommand
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCS3Step2ID
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters("Name").Value = _strName
                        .Parameters.Add("KTID", SqlDbType.Int).Value = _ifktblKategorietranslationID
                        .Parameters.Add("PCS3S1ID", SqlDbType.Int).Value = _ifk_tblPCS3Step1ID
                        .Parameters.Add("DIMID", SqlDbType.Int).Value = _ifk_tblDimensioningID
                        ' A Nothing picture is sent as DBNull, so the column becomes NULL. The
                        ' CObj cast lets the If operator combine a byte array and DBNull.
                        .Parameters.Add("Picture", SqlDbType.VarBinary).Value = If(CObj(_abPicture), DBNull.Value)
                    End With
                    oCommand.ExecuteNonQuery()
                End Using
                oConnection.Close()
                ' Raised even when the update matched no row, since the affected-row count is not
                ' checked.
                RaiseEvent DataChanged()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep2MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
            GoTo Auto
        End Try
        ' Skipped by GoTo Auto when an exception was caught, so the result stays False.
        SaveToDatabase = True
Auto:
    End Function

    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function

    ''' <summary>
    ''' Overridable so derived classes can reset their own state along with the base fields.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Resets every field through its setter, so each reset raises PropertyChanged. Dates return to
    ''' the default Date value and keys return to -1.
    ''' </summary>
    Private Sub ClearMe()
        Name = ""
        abPicture = Nothing
        i_Created = Nothing
        i_Modified = Nothing
        i_fk_tblDimensioningID = -1
        fktblKategorietranslationID = -1
        i_tblPCS3Step2ID = -1
        i_fk_tblPCS3Step1ID = -1
    End Sub
#End Region

End Class
End Namespace
