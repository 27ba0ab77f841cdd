' Represents one row of tblPCToolSubCategory as a bindable, data-contract-serializable object, and
' reads, inserts, updates and deletes that row through ADO.NET. Each database method opens its own
' SqlConnection from the catalog connection string. Failures are reported by raising ErrorOccurred
' with a German user message instead of throwing, and successful writes are signalled with
' DataChanged. Loading first resets every field to its default, then copies non-null columns
' through the property setters so each change raises PropertyChanged. A second class pairs a
' loaded record with its category translation for serialization.
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing
Imports OBREREN.Global.ToolBox
Imports System.Runtime.Serialization


Namespace ToolCatalog


    ''' <summary>
    ''' Serialized output uses the contract name Category3 with an empty namespace, and the wrapper
    ''' class below declares the same name.
    ''' </summary>
    <DataContract([Namespace]:="", Name:="Category3")>
    Public Class clsStep3MainBase
        Implements INotifyPropertyChanged

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' The database methods raise this instead of letting exceptions escape, so callers must
        ''' handle it to learn why a method returned False or -1.
        ''' </summary>
        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorHandling.ErrorArgs)
        ''' <summary>
        ''' Raised after a successful insert or delete, and after a successful update unless Save
        ''' was called with JustSave set to True.
        ''' </summary>
        Public Event DataChanged()

        Private Sub NotifyPropertyChanged(ByVal info As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End Sub

        Sub New()

        End Sub

        Private _strName As String = ""
        <DataMember()>
        Public Property Name As String
            Get
                Return _strName
            End Get
            Set(value As String)
                _strName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        ''' <summary>
        ''' -1 means no translation row is linked, and the wrapper class checks for that value
        ''' before loading translations. This property has no DataMember, so it is not serialized.
        ''' </summary>
        Protected _ifktblKategorietranslationID As Integer = -1
        Public Property fktblKategorietranslationID As Integer
            Get
                Return _ifktblKategorietranslationID
            End Get
            Set(value As Integer)

                _ifktblKategorietranslationID = value
                NotifyPropertyChanged("fktblKategorietranslationID")
            End Set
        End Property

        Private _ifk_tblPCToolCategoryID As Integer = -1
        ''' <summary>
        ''' Public callers can only read this value; it is written through the private i_ property
        ''' below, which is used by loading, clearing and deserialization.
        ''' </summary>
        Public ReadOnly Property fk_tblPCToolCategoryID As Integer
            Get
                Return _ifk_tblPCToolCategoryID

            End Get
        End Property

        ''' <summary>
        ''' The serializer writes through this private setter under the name Category2Id, so a
        ''' deserialized object gets its parent category without a public setter. The change is
        ''' announced under the public property name so bindings refresh.
        ''' </summary>
        <DataMember(Name:="Category2Id")> Private Property i_fk_tblPCToolCategoryID As Integer
            Get
                Return _ifk_tblPCToolCategoryID
            End Get
            Set(value As Integer)
                _ifk_tblPCToolCategoryID = value
                NotifyPropertyChanged("fk_tblPCToolCategoryID")
            End Set
        End Property

        Private _abPicture() As Byte
        ''' <summary>
        ''' Decodes the stored bytes into a new Image on every read. A null array and a zero-length
        ''' array both give Nothing, which matters because clearing leaves a zero-length array
        ''' rather than Nothing.
        ''' </summary>
        Public ReadOnly Property Picture As Image
            Get
                If IsNothing(_abPicture) Then
                    Return Nothing
                Else
                    If _abPicture.Length = 0 Then
                        Return Nothing
                    Else
                        ' The MemoryStream is left undisposed because GDI+ reads from the stream
                        ' for as long as the image is in use.
                        Return Image.FromStream(New MemoryStream(_abPicture))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' The setter announces the derived Picture property, so bound image controls decode the
        ''' new bytes. The raw array has no DataMember and is not serialized.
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
        ''' Created and Modified are filled only by loading or deserialization; none of the write
        ''' methods in this class sends them to the database.
        ''' </summary>
        Private _dtCreated As Date
        Public ReadOnly Property Created As Date
            Get
                Return _dtCreated
            End Get
        End Property
        <DataMember(Name:="Created")> Private Property i_Created As Date
            Get
                Return _dtCreated
            End Get
            Set(value As Date)
                _dtCreated = value
                NotifyPropertyChanged("Created")
            End Set
        End Property

        Private _dtModified As Date
        Public ReadOnly Property Modified As Date
            Get
                Return _dtModified
            End Get
        End Property
        <DataMember(Name:="Modified")> Private Property i_Modified As Date
            Get
                Return _dtModified
            End Get
            Set(value As Date)
                _dtModified = value
                NotifyPropertyChanged("Modified")
            End Set
        End Property

        Private _ifk_tblDimensioningID As Integer = -1
        Public ReadOnly Property fk_tblDimensioningID As Integer
            Get
                Return _ifk_tblDimensioningID
            End Get
        End Property
        ''' <summary>
        ''' Unlike the other private setters, this one has no DataMember, so the dimensioning ID is
        ''' not serialized and is set only by loading and clearing.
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

        Private _itblPCToolSubCategoryID As Integer = -1
        Public ReadOnly Property tblPCToolSubCategoryID As Integer
            Get
                Return _itblPCToolSubCategoryID
            End Get
        End Property
        ''' <summary>
        ''' Serialized as Id. The value -1 marks an object with no database row, and both Save and
        ''' Delete return without touching the database while it is -1.
        ''' </summary>
        <DataMember(Name:="Id")> Private Property i_tblPCToolSubCategoryID As Integer
            Get
                Return _itblPCToolSubCategoryID
            End Get
            Set(value As Integer)
                _itblPCToolSubCategoryID = value
                NotifyPropertyChanged("tblPCToolSubCategoryID")
            End Set
        End Property


        ''' <summary>
        ''' The body is empty, so this overload returns the default False unless a derived class
        ''' overrides it.
        ''' </summary>
        Public Overridable Function Load() As Boolean
        End Function

        Public Overridable Function Load(tblPCToolSubCategoryID As Integer) As Boolean
            Return LoadFromDatabase(tblPCToolSubCategoryID)
        End Function


        ''' <summary>
        ''' Returns True only when a row was read without error. Every early exit returns the
        ''' initial False.
        ''' </summary>
        Private Function LoadFromDatabase(tblPCToolSubCategoryID As Integer) As Boolean
            Dim fResult As Boolean = False

            ' Clearing first means a failed load leaves the defaults (-1 IDs, empty name) instead
            ' of the previous record's values. It also means a NULL column keeps its default.
            Call ClearMe()

            Try
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep3MainBase'")
                    cn.Open()
                    ' An unopened connection returns False through Exit Function, because fResult
                    ' is still False.
                    If cn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    End If

                    Using cmd As New SqlCommand("SELECT * from tblPCToolSubCategory where tblPCToolSubCategoryID=@ID", cn)
                        With cmd
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = tblPCToolSubCategoryID
                        End With
                        Using dr As SqlDataReader = cmd.ExecuteReader
                            With dr

                                ' Returning inside the Using blocks still disposes the reader and
                                ' the connection.
                                If Not .HasRows Then
                                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCToolSubCategoryID & " gefunden"))
                                    Return False
                                End If

                                ' Only the first returned row is read.
                                .Read()

                                ' Assigning through the properties rather than the fields raises
                                ' PropertyChanged for each column that is loaded.
                                If Not IsDBNull(dr.Item("fk_tblKategorieTranslationID")) Then
                                    fktblKategorietranslationID = CInt(dr.Item("fk_tblKategorieTranslationID"))
                                End If

                                If Not IsDBNull(dr.Item("tblPCToolSubCategoryID")) Then
                                    i_tblPCToolSubCategoryID = CInt(dr.Item("tblPCToolSubCategoryID"))
                                End If

                                If Not IsDBNull(dr.Item("fk_tblDimensioningID")) Then
                                    i_fk_tblDimensioningID = CInt(dr.Item("fk_tblDimensioningID"))
                                End If

                                If Not IsDBNull(dr.Item("fk_tblPCToolCategoryID")) Then
                                    i_fk_tblPCToolCategoryID = CInt(dr.Item("fk_tblPCToolCategoryID"))
                                End If

                                If Not IsDBNull(dr.Item("Name")) Then
                                    Name = CStr(dr.Item("Name"))
                                End If

                                If Not IsDBNull(dr.Item("Picture")) Then
                                    abPicture = CType(dr.Item("Picture"), Byte())
                                End If

                                If Not IsDBNull(dr.Item("Created")) Then
                                    i_Created = CDate(dr.Item("Created"))
                                End If

                                If Not IsDBNull(dr.Item("Modified")) Then
                                    i_Modified = CDate(dr.Item("Modified"))
                                End If

                                .Close()

                            End With
                        End Using
                    End Using

                    cn.Close()

                End Using

            Catch Ex As Exception
                ' The exception is reported through the event, and the method returns False
                ' because fResult was never set.
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "LoadFromDatabase", Ex, "Laden fehlgeschlagen."))
                Exit Function
            End Try

            fResult = True
            Return fResult

        End Function

        ''' <summary>
        ''' Inserts a new row and returns its identity, or -1 when Name is empty or any step fails.
        ''' This instance's fields are left unchanged, so callers must Load the returned ID to work
        ''' with the new row. The picture and the timestamps are not inserted.
        ''' </summary>
        Public Function AddNew(Name As String, tblPCToolCategoryID As Integer, tblKategorieTranslationID As Integer, tblDimensioningID As Integer) As Integer

            Dim iResult As Integer = -1

            If Name = "" Then Return iResult

            Try
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    cn.Open()
                    If cn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", "Speichern fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return iResult
                    End If
                    ' Running SELECT SCOPE_IDENTITY() in the same batch returns the identity
                    ' generated by this insert in this scope.
                    Using cmd As New SqlCommand("Insert into tblPCToolSubCategory (Name,fk_tblKategorieTranslationID,fk_tblPCToolCategoryID, fk_tblDimensioningID) Values (@Name,@KTID,@PCTCID,@DimensioningID);SELECT SCOPE_IDENTITY()", cn)
                        With cmd
                            .Parameters.Add("Name", SqlDbType.NVarChar)
                            .Parameters("Name").Value = Name
                            .Parameters.Add("PCTCID", SqlDbType.Int).Value = tblPCToolCategoryID
                            .Parameters.Add("KTID", SqlDbType.Int).Value = tblKategorieTranslationID
                            .Parameters.Add("DimensioningID", SqlDbType.Int).Value = tblDimensioningID
                        End With
                        ' ExecuteScalar returns the identity as a Decimal, and VB converts it
                        ' implicitly to Integer; for example, 42D becomes 42.
                        iResult = cmd.ExecuteScalar
                    End Using

                    cn.Close()
                    RaiseEvent DataChanged()
                End Using
            Catch sqlex As SqlException
                ' A duplicate-key error gets the message saying a record with the same name
                ' already exists; every other SqlException gets the generic save-failed message.
                If sqlex.Number = 2601 Then ' Doppelter Eintrag
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", sqlex, "Speichern fehlgeschlagen." & vbCrLf & "Ein Datensatz mit identischem Namen existiert bereits."))
                Else
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", sqlex, "Speichern fehlgeschlagen."))
                End If
            Catch Ex As Exception
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "AddNew", Ex, "Speichern fehlgeschlagen."))
            End Try

            Return iResult

        End Function


        ''' <summary>
        ''' Returns the number of rows deleted. That is 1 when the row existed and 0 when no row had
        ''' this ID. It is -1 when no ID is loaded or the delete fails.
        ''' </summary>
        Public Function Delete() As Integer
            Dim iResult As Integer = -1

            If _itblPCToolSubCategoryID = -1 Then Return iResult

            Try
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    cn.Open()
                    If cn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", "Löschen fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Return iResult
                    End If

                    Using cmd As New SqlCommand("delete from tblPCToolSubCategory where tblPCToolSubCategoryID=@ID", cn)
                        With cmd
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = _itblPCToolSubCategoryID
                        End With
                        iResult = cmd.ExecuteNonQuery
                    End Using

                    cn.Close()
                    RaiseEvent DataChanged()

                    ' Clearing resets the ID to -1, so a second Delete call returns -1 at once
                    ' without contacting the database. The reset happens even when no row was
                    ' deleted.
                    Call ClearMe()

                End Using
            Catch sqlex As SqlException
                ' A constraint conflict gets the message that the record is still linked to
                ' another record; every other SqlException gets the generic delete-failed message.
                If sqlex.Number = 547 Then ' Fk-Verletzung
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", sqlex, "Löschen fehlgeschlagen." & vbCrLf & "Der Datensatz kann nicht gelöscht werden," & vbCrLf & "da er noch in Verbindung mit einem anderen Datensatz steht."))
                Else
                    RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", sqlex, "Löschen fehlgeschlagen."))
                End If

            Catch Ex As Exception
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "Delete", Ex, "Löschen fehlgeschlagen."))
            End Try

            Return iResult

        End Function

        ''' <summary>
        ''' Writes the name, translation, category, dimensioning and picture of the loaded row back
        ''' by ID. Returns False when no ID is set, when the connection does not open, or when the
        ''' update throws. The affected-row count is not checked, so an update that matches no row
        ''' still returns True.
        ''' </summary>
        Private Function SaveToDatabase(JustSave As Boolean) As Boolean
            Dim fReturn As Boolean = False

            If _itblPCToolSubCategoryID = -1 Then
                Exit Function
            End If

            Try
                Using cn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsVendorBase'")
                    cn.Open()
                    If cn.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                        Exit Function
                    End If

                    Using cmd As New SqlCommand("Update tblPCToolSubCategory Set Name=@Name,fk_tblKategorieTranslationID=@KTID, fk_tblPCToolCategoryID=@PCTCID, Picture=@Picture,fk_tblDimensioningID=@DIMID where tblPCToolSubCategoryID=@ID", cn)
                        With cmd
                            .Parameters.Add("ID", SqlDbType.Int)
                            .Parameters("ID").Value = _itblPCToolSubCategoryID
                            .Parameters.Add("Name", SqlDbType.NVarChar)
                            .Parameters("Name").Value = _strName
                            .Parameters.Add("KTID", SqlDbType.Int).Value = _ifktblKategorietranslationID
                            .Parameters.Add("PCTCID", SqlDbType.Int).Value = _ifk_tblPCToolCategoryID
                            .Parameters.Add("DIMID", SqlDbType.Int).Value = _ifk_tblDimensioningID
                            ' If substitutes DBNull only when the array is Nothing. A picture left
                            ' zero-length by ClearMe, or by a load where the column was NULL, is
                            ' therefore written as an empty binary value.
                            .Parameters.Add("Picture", SqlDbType.VarBinary).Value = If(CObj(_abPicture), DBNull.Value)
                        End With
                        cmd.ExecuteNonQuery()
                    End Using
                    cn.Close()
                    ' Passing JustSave as True writes the row without notifying DataChanged
                    ' listeners.
                    If Not JustSave Then RaiseEvent DataChanged()
                End Using
            Catch Ex As Exception
                RaiseEvent ErrorOccurred(New ErrorHandling.ErrorArgs("clsStep3MainBase", "SaveToDatabase", Ex, "Update fehlgeschlagen."))
                Exit Function
            End Try

            fReturn = True
            Return fReturn

        End Function

        ''' <summary>
        ''' Overridable entry point that forwards to the private save with the same JustSave flag.
        ''' </summary>
        Public Overridable Function Save(Optional JustSave As Boolean = False) As Boolean
            Return SaveToDatabase(JustSave)

        End Function

        ''' <summary>
        ''' Overridable public entry to ClearMe; it only resets the in-memory fields and never
        ''' touches the database.
        ''' </summary>
        Public Overridable Sub Clear()
            Call ClearMe()
        End Sub

        ''' <summary>
        ''' Resets every field through its setter so bound views see each change. DataChanged is not
        ''' raised, because nothing in the database changed.
        ''' </summary>
        Private Sub ClearMe()
            Name = ""
            ' Array.Resize receives the property by reference, and VB copies the resized array
            ' back through the setter. This leaves a zero-length array, for which Picture returns
            ' Nothing.
            Array.Resize(abPicture, 0)
            ' Assigning Nothing to a Date stores Date.MinValue.
            i_Created = Nothing
            i_Modified = Nothing
            i_fk_tblDimensioningID = -1
            fktblKategorietranslationID = -1
            i_tblPCToolSubCategoryID = -1
            i_fk_tblPCToolCategoryID = -1

        End Sub

    End Class

    ''' <summary>
    ''' Bundles one record with its category translation and serializes it under the same Category3
    ''' contract name as the record itself.
    ''' </summary>
    <DataContract([Namespace]:="", Name:="Category3")>
    Public Class clsStep3MainBaseWS

#Region "Member declaration and constructor"

        ''' <summary>
        ''' Both members are created eagerly, so the properties below never return Nothing even when
        ''' no ID was loaded.
        ''' </summary>
        Private _Step3MainBase As New clsStep3MainBase
        Private _DBTranslationBase As New clsDBTranslationBase("tblKategorieTranslation")

        Public Event ErrorOccurred(ByVal ErrorArgs As ErrorHandling.ErrorArgs)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Passing -1 skips loading. If the record load fails, clearing leaves the translation ID
        ''' at -1, so no translation load is attempted.
        ''' </summary>
        Public Sub New(tblPCToolSubCategoryID As Integer)

            If tblPCToolSubCategoryID <> -1 Then
                _Step3MainBase.Load(tblPCToolSubCategoryID)
            End If

            If _Step3MainBase.fktblKategorietranslationID <> -1 Then
                _DBTranslationBase.Load(_Step3MainBase.fktblKategorietranslationID)
            End If

        End Sub


        ''' <summary>
        ''' Same sequence as the constructor, reusing the existing main record instance.
        ''' </summary>
        Public Sub Load(tblPCToolSubCategoryID As Integer)

            ' With -1 the previously loaded record is kept, and its translation is then loaded
            ' again.
            If tblPCToolSubCategoryID <> -1 Then
                _Step3MainBase.Load(tblPCToolSubCategoryID)
            End If

            ' A new translation object replaces the old one, so a record without a translation
            ' does not keep the previous record's translation.
            _DBTranslationBase = New clsDBTranslationBase("tblKategorieTranslation")

            If _Step3MainBase.fktblKategorietranslationID <> -1 Then
                _DBTranslationBase.Load(_Step3MainBase.fktblKategorietranslationID)
            End If

        End Sub

#End Region

        ''' <summary>
        ''' The getter returns the wrapper's own record instance, so edits and Save calls made
        ''' through it act on the record this wrapper holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMember(Name:="Data")> Public Property data As clsStep3MainBase
            Get
                Return _Step3MainBase
            End Get
            Set(value As clsStep3MainBase)

            End Set
        End Property

        ''' <summary>
        ''' Returns the current translation object, which Load replaces; a reference taken before a
        ''' later Load keeps the old translation.
        ''' </summary>
        <System.Runtime.Serialization.DataMember(Name:="Translation")> Public Property KategorieTranslations() As clsDBTranslationBase
            Get
                Return Me._DBTranslationBase
            End Get
            Set(value As clsDBTranslationBase)

            End Set
        End Property

    End Class


End Namespace
