' Holds one row of the tblPCS3Step1 table as a bindable object and moves it to and from the
' catalog SQL database. Load(id) reads the row into the backing fields through the property
' setters, so each loaded value raises PropertyChanged. Save writes the editable columns back by
' ID, and Delete removes the row and resets the object. AddNew inserts a separate row and only
' returns its identity, leaving this instance untouched, so callers load that ID to work on the
' new record. Save and Delete both need a loaded ID other than -1, and failures are reported
' through ErrorOccurred rather than thrown, while successful writes raise DataChanged.
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports OBREREN.Global.Enums
Imports System.IO

Namespace ToolCatalogS3
''' <summary>
''' Repräsentiert ein Hauptkategorie Objekt in der Datenbank
''' </summary>
<DataContract(Name:="Category1", Namespace:="")>
Public Class clsStep1MainBase
    Implements INotifyPropertyChanged


#Region "Constructors"
    ''' <summary>
    ''' Erzeugt ein Objekt
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Wird bei Propertychanged ausgelöst
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler _
    Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Informiert über Vorhandensein eines Fehlers
    ''' </summary>
    Public Event [ErrorOccurred](ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
    ''' <summary>
    ''' Informiert, dass die Daten geändert haben und neu geladen werden müssen
    ''' </summary>
    Public Event DataChanged()
    ''' <summary>
    ''' Raises PropertyChanged with the given name; the private i_ setters pass the name of their
    ''' public read-only counterpart, so bindings see changes under the public property names.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
#End Region

#Region "Properties"
    Private _strName As String = ""
    ''' <summary>
    ''' -1 means no translation record is linked; clsStep1MainBaseWS skips loading translations
    ''' while the key holds this value.
    ''' </summary>
    Protected _ifktblKategorietranslationID As Integer = -1
    ''' <summary>
    ''' -1 marks an object without a database row, and Save and Delete do nothing while it holds
    ''' this value. The field is serialized as Id, while the translation key, the picture bytes and
    ''' the schema type carry no DataMember and are left out of the contract.
    ''' </summary>
    <DataMember(Name:="Id")>
    Private _itblPCS3Step1ID As Integer = -1
    ''' <summary>
    ''' Raw image bytes as stored in the Picture column; the Picture property decodes them on
    ''' demand.
    ''' </summary>
    Private _abPicture() As Byte
    <DataMember(Name:="Created")>
    Private _dtCreated As Date
    <DataMember(Name:="Modified")>
    Private _dtModified As Date
    ''' <summary>
    ''' Read from an integer column and converted to the enum on load; ClearMe resets it to WSW.
    ''' </summary>
    Private _iSchemaTyp As clsDefinition.CatalogSchema
    <DataMember()>
    Public Property Name As String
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

    ''' <summary>
    ''' Read-only to callers; only LoadFromDatabase and ClearMe change the ID, through
    ''' i_tblPCS3Step1ID.
    ''' </summary>
    Public ReadOnly Property tblPCS3Step1ID As Integer
        Get
            Return _itblPCS3Step1ID
        End Get
    End Property
    Private Property i_tblPCS3Step1ID As Integer
        Get
            Return _itblPCS3Step1ID
        End Get
        Set(value As Integer)
            _itblPCS3Step1ID = value
            NotifyPropertyChanged("tblPCS3Step1ID")
        End Set
    End Property
    ''' <summary>
    ''' Decodes a new Image from abPicture on every read and returns Nothing for a missing or
    ''' zero-length array; changes to the picture go through abPicture.
    ''' </summary>
    Public Property Picture As Image
        Get
            If IsNothing(_abPicture) = True Then
                Return Nothing
            End If
            If _abPicture.Length = 0 Then
                Return Nothing
            End If
            ' The stream stays open for the lifetime of the returned image.
            Return Image.FromStream(New MemoryStream(_abPicture))
        End Get
        Set(value As Image)
            'Wird seperat über das Byte array bearbeitet
        End Set
    End Property
    ''' <summary>
    ''' Raises the change for Picture rather than abPicture, so bindings to the decoded image
    ''' refresh when the bytes are replaced.
    ''' </summary>
    Public Property abPicture As Byte()
        Get
            Return _abPicture
        End Get
        Set(value As Byte())
            _abPicture = value
            NotifyPropertyChanged("Picture")
        End Set
    End Property
    ''' <summary>
    ''' Created and Modified are filled only by LoadFromDatabase and reset by ClearMe;
    ''' SaveToDatabase does not write them.
    ''' </summary>
    Public ReadOnly Property Created As Date
        Get
            Return _dtCreated
        End Get
    End Property
    Private Property i_Created As Date
        Get
            Return _dtCreated
        End Get
        Set(value As Date)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
    End Property
    Public ReadOnly Property Modified As Date
        Get
            Return _dtModified
        End Get
    End Property
    Private Property i_Modified As Date
        Get
            Return _dtModified
        End Get
        Set(value As Date)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
    End Property

    ''' <summary>
    ''' Gibt den Schematype als Enumeration zurück
    ''' </summary>
    Public ReadOnly Property SchemaTyp As clsDefinition.CatalogSchema
        Get
            Return _iSchemaTyp
        End Get
    End Property

    Private Property i_SchemaTyp As clsDefinition.CatalogSchema
        Get
            Return _iSchemaTyp
        End Get
        Set(value As clsDefinition.CatalogSchema)
            _iSchemaTyp = value
            NotifyPropertyChanged("SchemaTyp")
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Lädt ein Objekt aus der Hauptdatenbank
    ''' </summary>
    ''' <returns>Erfolg</returns>
    Public Overridable Function Load() As Boolean

    End Function

    ''' <summary>
    ''' Lädt ein Objekt aus der Hauptdatenbank
    ''' </summary>
    ''' <param name="tblPCS3Step1ID">ID des Datensatzes</param>
    ''' <returns>Erfolg</returns>
    Public Overridable Function Load(ByVal tblPCS3Step1ID As Integer) As Boolean
        ' Delegates to the private LoadFromDatabase, so overriding classes can extend loading
        ' while the reading logic stays in this class.
        Return LoadFromDatabase(tblPCS3Step1ID)
    End Function

    ''' <summary>
    ''' Loads data from Database procedure
    ''' </summary>
    ''' <param name="tblPCS3Step1ID">ID des Datensatzes</param>
    ''' <returns>Erfolg</returns>
    Private Function LoadFromDatabase(ByVal tblPCS3Step1ID As Integer) As Boolean
        Dim bReturn As Boolean = False
        ' Clearing first means columns that are DBNull keep the defaults instead of values from a
        ' previously loaded row, and a lookup that finds no row leaves the object cleared with ID
        ' -1.
        ClearMe()
        Try
            Using SqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - PropertyCatalog.clsStep1MainBase'")
                SqlConn.Open()
                If SqlConn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", "Keine Verbindung zur SQL Datenbank möglich."))
                    Return bReturn
                End If
                ' The ID is passed as a parameter, and only the first returned row is read.
                Using SqlCmd = New SqlClient.SqlCommand("SELECT * from tblPCS3Step1 where tblPCS3Step1ID=@ID", SqlConn)
                    With SqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters.Item("ID").Value = tblPCS3Step1ID
                    End With
                    Using dr As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                        With dr
                            ' A missing row is reported as an error and returns False, with the
                            ' object still in its cleared state.
                            If .HasRows = False Then
                                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCS3Step1ID & " gefunden"))
                                Return False
                            End If
                            .Read()
                            ' Each non-null column goes through its property setter and raises one
                            ' PropertyChanged; the implicit conversions expect integer, string,
                            ' byte array and date values in these columns.
                            If IsDBNull(.Item("fk_tblKategorieTranslationID")) = False Then fktblKategorietranslationID = .Item("fk_tblKategorieTranslationID")
                            If IsDBNull(.Item("tblPCS3Step1ID")) = False Then i_tblPCS3Step1ID = .Item("tblPCS3Step1ID")
                            If IsDBNull(.Item("Name")) = False Then Name = .Item("Name")
                            If IsDBNull(.Item("Picture")) = False Then abPicture = .Item("Picture")
                            If IsDBNull(.Item("Created")) = False Then i_Created = .Item("Created")
                            If IsDBNull(.Item("Modified")) = False Then i_Modified = .Item("Modified")
                            If IsDBNull(.Item("SchemaType")) = False Then i_SchemaTyp = .Item("SchemaType")
                            .Close()
                        End With
                    End Using
                End Using
                SqlConn.Close()
            End Using
        Catch ex As Exception
            ' Any exception, including a failed conversion, is reported and turned into False;
            ' fields assigned before the failure keep their new values.
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "LoadFromDatabase", ex))
            Return bReturn
        End Try
        bReturn = True
        Return bReturn
    End Function

    ''' <summary>
    ''' Fügt einen Datensatz hinzu
    ''' </summary>
    ''' <returns>ID des neuen Datensatzes oder -1</returns>
    Public Function AddNew(ByVal Name As String, ByVal tblKategorieTranslationID As Integer, ByVal SchemaType As Integer) As Integer
        ' Returns -1 when Name is empty, when the connection does not open or when the insert
        ' fails; the picture is not part of the insert.
        Dim iReturn As Integer = -1
        If Name = "" Then Return iReturn
        Try
            Using SqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                SqlConn.Open()
                If SqlConn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", "Speichern fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Try
                End If
                ' SCOPE_IDENTITY returns the identity created by this insert in the same batch;
                ' ExecuteScalar yields it as a Decimal, which is converted to Integer on
                ' assignment and becomes the result.
                Using SqlCmd = New SqlClient.SqlCommand("Insert into tblPCS3Step1 (Name,fk_tblKategorieTranslationID,SchemaType) Values (@Name,@KTID,@ST);SELECT SCOPE_IDENTITY()", SqlConn)
                    With SqlCmd
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters.Item("Name").Value = Name
                        .Parameters.Add("KTID", SqlDbType.Int).Value = tblKategorieTranslationID
                        .Parameters.Add("ST", SqlDbType.Int).Value = SchemaType
                    End With
                    iReturn = SqlCmd.ExecuteScalar
                End Using
                SqlConn.Close()
                ' DataChanged is raised only after the insert has run, so listeners reload their
                ' lists just when a row was added.
                RaiseEvent DataChanged()
            End Using
        Catch ex As SqlClient.SqlException
            ' SQL Server error 2601 is a duplicate key in a unique index, reported here as a name
            ' that already exists.
            If ex.Number = 2601 Then
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen." & vbNewLine & "Ein Datensatz mit identischem Namen existiert bereits."))
            Else
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
        End Try
        Return iReturn
    End Function

    ''' <summary>
    ''' Löscht ein bereits vorhandenes Objekt
    ''' </summary>
    ''' <returns>Anzahl der gelöschen Datensätze</returns>
    Public Function Delete() As Integer
        ' Returns the number of deleted rows, 1 for an existing row or 0 if it is already gone,
        ' and -1 when no ID is loaded or the delete fails.
        Dim iReturn As Integer = -1
        If _itblPCS3Step1ID = -1 Then Return iReturn
        Try
            Using SqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                SqlConn.Open()
                If SqlConn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", "Löschen fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Try
                End If
                Using SqlCmd = New SqlClient.SqlCommand("delete from tblPCS3Step1 where tblPCS3Step1ID=@ID", SqlConn)
                    With SqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters.Item("ID").Value = _itblPCS3Step1ID
                    End With
                    iReturn = SqlCmd.ExecuteNonQuery()
                End Using
                SqlConn.Close()
                RaiseEvent DataChanged()
                ' Resetting after the delete sets the ID back to -1, so a second Delete returns -1
                ' without touching the database.
                ClearMe()
            End Using
        Catch ex As SqlClient.SqlException
            ' SQL Server error 547 is a constraint conflict, raised when other rows still
            ' reference this one.
            If ex.Number = 547 Then
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen." & vbNewLine & "Der Datensatz kann nicht gelöscht werden," & vbNewLine & "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
        End Try
        Return iReturn
    End Function

    ''' <summary>
    ''' Speichert das Ojekt ins SQL
    ''' </summary>
    ''' <returns>Erfolg</returns>
    Private Function SaveToDatabase() As Boolean
        Dim bReturn As Boolean = False
        ' Only a loaded object can be updated; with ID -1 the method returns False without raising
        ' an error.
        If _itblPCS3Step1ID = -1 Then Return bReturn
        Try
            Using SqlConn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsVendorBase'")
                SqlConn.Open()
                If SqlConn.State <> ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Return bReturn
                End If
                Using SqlCmd = New SqlClient.SqlCommand("Update tblPCS3Step1 Set Name=@Name,fk_tblKategorieTranslationID=@KTID,Picture=@Picture,SchemaType=@ST where tblPCS3Step1ID=@ID", SqlConn)
                    With SqlCmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters.Item("ID").Value = _itblPCS3Step1ID
                        .Parameters.Add("Name", SqlDbType.NVarChar)
                        .Parameters.Item("Name").Value = _strName
                        .Parameters.Add("KTID", SqlDbType.Int).Value = _ifktblKategorietranslationID
                        ' A Nothing array is stored as NULL, while a zero-length array is written
                        ' as is; the Picture getter treats both as no image.
                        If IsNothing(_abPicture) = True Then
                            .Parameters.Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                        Else
                            .Parameters.Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                        End If
                        .Parameters.Add("ST", SqlDbType.Int).Value = _iSchemaTyp
                    End With
                    ' The affected row count is not checked, so an ID whose row no longer exists
                    ' still ends in True.
                    SqlCmd.ExecuteNonQuery()
                End Using
                SqlConn.Close()
                RaiseEvent DataChanged()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsStep1MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
            Return bReturn
        End Try
        bReturn = True
        Return bReturn
    End Function

    ''' <summary>
    ''' Speichert das Ojekt ins SQL
    ''' </summary>
    ''' <returns>Erfolg</returns>
    Public Overridable Function Save() As Boolean
        ' Delegates to the private SaveToDatabase so overriding classes can add steps around the
        ' update.
        Return SaveToDatabase()
    End Function
    ''' <summary>
    ''' Setzt alle Werte des Objekts zurück
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Resets every field through its setter, so bound views see the cleared values. Name becomes
    ''' empty, the picture Nothing, both dates the Date minimum at midnight, the schema WSW and both
    ''' IDs -1.
    ''' </summary>
    Private Sub ClearMe()
        Name = ""
        abPicture = Nothing
        i_Created = #12:00:00 AM#
        i_Modified = #12:00:00 AM#
        i_SchemaTyp = clsDefinition.CatalogSchema.WSW
        fktblKategorietranslationID = -1
        i_tblPCS3Step1ID = -1

    End Sub

#End Region
End Class
End Namespace
