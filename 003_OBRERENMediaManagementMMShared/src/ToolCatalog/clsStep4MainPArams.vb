' Keeps one row of the tblPCStep4STS table in memory and moves it to and from SQL Server, exposing
' each column as a bindable property that raises PropertyChanged. Load(id) clears the object,
' reads the row by key, copies each non-NULL column through the property setters, and then loads
' Params through a clsStep3MainBase for the row's sub-category. Save writes every editable field
' back with one UPDATE, AddNew inserts a minimal row and returns its new key, and Delete removes
' the loaded row and clears the object. No method throws to its caller: failures are raised as
' ErrorOccurred and reported as False or -1. Successful writes raise DataChanged.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.Serialization
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.MediaManagement.Params

Namespace ToolCatalog
''' <summary>
''' One instance mirrors at most one database row. An ID of -1 in _itblPCStep4STSID means no row is
''' bound, so Save and Delete do nothing until Load has succeeded.
''' </summary>
Public Class clsStep4MainPArams
    Implements INotifyPropertyChanged
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises PropertyChanged with the given property name. Every setter below calls it after
    ''' storing its value, so a binding sees the new value when it reads the property back.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    ''' <summary>
    ''' Every failure in loading, inserting, updating or deleting is reported here instead of being
    ''' thrown, so callers must handle this event and also check the False or -1 return value.
    ''' </summary>
    Public Event ErrorOccurred(ErrorArgs As ErrorArgs)
    ''' <summary>
    ''' Raised only after an INSERT, UPDATE or DELETE has run without an exception, and before
    ''' Delete clears the object.
    ''' </summary>
    Public Event DataChanged()

    ''' <summary>
    ''' Filled by LoadFromDatabase after the row is read, using the dimensioning ID of the
    ''' clsStep3MainBase that belongs to this row's sub-category. ClearMe does not reset it.
    ''' </summary>
    Private _params As New ParamsShared.clsParamsDefinitionBase
    Private _strName As String = ""
    ''' <summary>
    ''' The integer keys start at -1, which this class treats as "no value": SaveToDatabase writes
    ''' any negative key as NULL, and ClearMe sets them all back to -1.
    ''' </summary>
    Protected _ifk_tblPCToolSubCategoryID As Integer = -1
    ''' <summary>
    ''' Raw image bytes as stored in the Picture column. Nothing means no picture, and Nothing is
    ''' also written back as NULL.
    ''' </summary>
    Private _abPicture As Byte()
    ''' <summary>
    ''' Created and Modified are only read from the database. SaveToDatabase never writes them back.
    ''' </summary>
    Private _dtCreated As DateTime
    Private _dtModified As DateTime
    ''' <summary>
    ''' Primary key of the loaded row, or -1 when none is loaded. Save and Delete check it before
    ''' they touch the database.
    ''' </summary>
    Protected _itblPCStep4STSID As Integer = -1
    ''' <summary>
    ''' The four translation keys are read from the row and written back by Save. A value below 0 is
    ''' saved as NULL.
    ''' </summary>
    Protected _ifk_tblDocumentTranslationID As Integer = -1
    Protected _ifk_tblCommentTranslationID As Integer = -1
    Protected _ifk_tblDocumentTranslation2ID As Integer = -1
    Protected _ifk_tblCommentTranslation2ID As Integer = -1
    ''' <summary>
    ''' Each STSn / STSnText pair maps to two NVARCHAR columns of the same names. They default to ""
    ''' so that Save never sends Nothing for them.
    ''' </summary>
    Private _strSTS1 As String = ""
    Private _strSTS2 As String = ""
    Private _strSTS1Text As String = ""
    Private _strSTS2Text As String = ""
    Private _strSTS3 As String = ""
    Private _strSTS3Text As String = ""
    Private _strSTS4 As String = ""
    Private _strSTS4Text As String = ""
    Private _strSTS5 As String = ""
    Private _strSTS5Text As String = ""
    Private _strSTS6 As String = ""
    Private _strSTS6Text As String = ""
    Private _strSTS7 As String = ""
    Private _strSTS7Text As String = ""
    Private _strSTS8 As String = ""
    Private _strSTS8Text As String = ""
    Private _strSTS9 As String = ""
    Private _strSTS9Text As String = ""
    Private _strSTS10 As String = ""
    Private _strSTS10Text As String = ""
    Private _strSTS11 As String = ""
    Private _strSTS11Text As String = ""
    Private _strSTS12 As String = ""
    Private _strSTS12Text As String = ""
    Private _strSTS13 As String = ""
    Private _strSTS13Text As String = ""
    Private _strSTS14 As String = ""
    Private _strSTS14Text As String = ""
    Private _strSTS15 As String = ""
    Private _strSTS15Text As String = ""
    Private _strSTS16 As String = ""
    Private _strSTS16Text As String = ""
    Private _strSTS17 As String = ""
    Private _strSTS17Text As String = ""
    Private _strSTS18 As String = ""
    Private _strSTS18Text As String = ""
    Private _strSTS19 As String = ""
    Private _strSTS19Text As String = ""
    Private _strSTS20 As String = ""
    Private _strSTS20Text As String = ""

    ''' <summary>
    ''' Read-only reference to the shared definitions object. Its contents change only through
    ''' _params.Load, which LoadFromDatabase calls.
    ''' </summary>
    Public ReadOnly Property Params As ParamsShared.clsParamsDefinitionBase
        Get
            Return _params
        End Get
    End Property


    ''' <summary>
    ''' Written by LoadFromDatabase, ClearMe and callers alike. Save sends it as the Name column.
    ''' </summary>
    Public Property Name As String
        Set(value As String)
            _strName = value
            NotifyPropertyChanged("Name")
        End Set
        Get
            Return _strName
        End Get
    End Property

    ''' <summary>
    ''' Public read-only view. The value can only be changed inside this class through
    ''' i_fk_tblPCToolSubCategoryID, so a new sub-category can only come from a load or be set in
    ''' AddNew.
    ''' </summary>
    Public ReadOnly Property fk_tblPCToolSubCategoryID As Integer
        Get
            Return _ifk_tblPCToolSubCategoryID
        End Get
    End Property
    ''' <summary>
    ''' Private setter that raises the public property name "fk_tblPCToolSubCategoryID", so bindings
    ''' to the read-only property still refresh when a load changes it.
    ''' </summary>
    Private Property i_fk_tblPCToolSubCategoryID As Integer
        Set(value As Integer)
            _ifk_tblPCToolSubCategoryID = value
            NotifyPropertyChanged("fk_tblPCToolSubCategoryID")
        End Set
        Get
            Return _ifk_tblPCToolSubCategoryID
        End Get
    End Property

    ''' <summary>
    ''' Decodes the bytes into a new Image on every get, so each call returns a separate object that
    ''' the caller owns. Nothing or a zero-length array returns Nothing instead of failing in
    ''' Image.FromStream.
    ''' </summary>
    Public ReadOnly Property Picture As Image
        Get
            If IsNothing(_abPicture) Then Return Nothing
            If _abPicture.Length = 0 Then Return Nothing

            ' The stream stays open for the lifetime of the returned image, as GDI+ requires.
            Return Image.FromStream(New IO.MemoryStream(_abPicture))
        End Get
    End Property

    ''' <summary>
    ''' Setting the bytes raises the "Picture" name rather than "abPicture", so a control bound to
    ''' the decoded image reloads it.
    ''' </summary>
    Public Property abPicture() As Byte()
        Get
            Return _abPicture
        End Get
        Set(ByVal value As Byte())
            _abPicture = value
            NotifyPropertyChanged("Picture")
        End Set
    End Property
    ''' <summary>
    ''' Holds the database value, or DateTime.MinValue after ClearMe or when the column was NULL.
    ''' </summary>
    Public ReadOnly Property Created As DateTime
        Get
            Return _dtCreated
        End Get

    End Property
    ''' <summary>
    ''' Private setter, used only by LoadFromDatabase and ClearMe, that raises the public name
    ''' "Created".
    ''' </summary>
    Private Property i_Created As DateTime
        Set(value As DateTime)
            _dtCreated = value
            NotifyPropertyChanged("Created")
        End Set
        Get
            Return _dtCreated
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as Created: read-only to callers, filled from the row, never saved back.
    ''' </summary>
    Public ReadOnly Property Modified As DateTime
        Get
            Return _dtModified
        End Get

    End Property
    ''' <summary>
    ''' Private setter that raises the public name "Modified".
    ''' </summary>
    Private Property i_Modified As DateTime
        Set(value As DateTime)
            _dtModified = value
            NotifyPropertyChanged("Modified")
        End Set
        Get
            Return _dtModified
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 until a Load succeeds, and again after Delete or Clear.
    ''' </summary>
    Public ReadOnly Property tblPCStep4STSID As Integer
        Get
            Return _itblPCStep4STSID
        End Get
    End Property
    ''' <summary>
    ''' The private setter carries the data-member name "Id" and raises the public name
    ''' "tblPCStep4STSID" when a load or ClearMe sets the key.
    ''' </summary>
    <DataMember(Name:="Id")>
    Private Property i_tblPCStep4STSID As Integer
        Set(value As Integer)
            _itblPCStep4STSID = value
            NotifyPropertyChanged("tblPCStep4STSID")
        End Set
        Get
            Return _itblPCStep4STSID
        End Get
    End Property
    ''' <summary>
    ''' Unlike the sub-category key, the translation keys have public setters, so callers can change
    ''' them before calling Save. -1 clears the reference to NULL on save.
    ''' </summary>
    Public Property fk_tblDocumentTranslationID As Integer
        Set(value As Integer)
            _ifk_tblDocumentTranslationID = value
            NotifyPropertyChanged("fk_tblDocumentTranslationID")
        End Set
        Get
            Return _ifk_tblDocumentTranslationID
        End Get
    End Property

    ''' <summary>
    ''' Written back as the CTID parameter of the UPDATE.
    ''' </summary>
    Public Property fk_tblCommentTranslationID As Integer
        Set(value As Integer)
            _ifk_tblCommentTranslationID = value
            NotifyPropertyChanged("fk_tblCommentTranslationID")
        End Set
        Get
            Return _ifk_tblCommentTranslationID
        End Get
    End Property

    ''' <summary>
    ''' Written back as the DOCT2ID parameter of the UPDATE.
    ''' </summary>
    Public Property fk_tblDocumentTranslation2ID As Integer
        Set(value As Integer)
            _ifk_tblDocumentTranslation2ID = value
            NotifyPropertyChanged("fk_tblDocumentTranslation2ID")
        End Set
        Get
            Return _ifk_tblDocumentTranslation2ID
        End Get
    End Property

    ''' <summary>
    ''' Written back as the CT2ID parameter of the UPDATE.
    ''' </summary>
    Public Property fk_tblCommentTranslation2ID As Integer
        Set(value As Integer)
            _ifk_tblCommentTranslation2ID = value
            NotifyPropertyChanged("fk_tblCommentTranslation2ID")
        End Set
        Get
            Return _ifk_tblCommentTranslation2ID
        End Get
    End Property


    ''' <summary>
    ''' STS1 through STS20 and their Text partners all follow the same pattern: store the string and
    ''' raise the property's own name. Each maps one-to-one to a column in both the SELECT and the
    ''' UPDATE.
    ''' </summary>
    Public Property STS1 As String
        Set(value As String)
            _strSTS1 = value
            NotifyPropertyChanged("STS1")
        End Set
        Get
            Return _strSTS1
        End Get
    End Property
    Public Property STS2 As String
        Set(value As String)
            _strSTS2 = value
            NotifyPropertyChanged("STS2")
        End Set
        Get
            Return _strSTS2
        End Get
    End Property
    ''' <summary>
    ''' The Text properties are declared in the same way as their STSn partners. Load, Save and
    ''' ClearMe handle each pair together.
    ''' </summary>
    Public Property STS1Text As String
        Set(value As String)
            _strSTS1Text = value
            NotifyPropertyChanged("STS1Text")
        End Set
        Get
            Return _strSTS1Text
        End Get
    End Property
    Public Property STS2Text As String
        Set(value As String)
            _strSTS2Text = value
            NotifyPropertyChanged("STS2Text")
        End Set
        Get
            Return _strSTS2Text
        End Get
    End Property
    Public Property STS3 As String
        Set(value As String)
            _strSTS3 = value
            NotifyPropertyChanged("STS3")
        End Set
        Get
            Return _strSTS3
        End Get
    End Property
    Public Property STS3Text As String
        Set(value As String)
            _strSTS3Text = value
            NotifyPropertyChanged("STS3Text")
        End Set
        Get
            Return _strSTS3Text
        End Get
    End Property
    Public Property STS4 As String
        Set(value As String)
            _strSTS4 = value
            NotifyPropertyChanged("STS4")
        End Set
        Get
            Return _strSTS4
        End Get
    End Property
    Public Property STS4Text As String
        Set(value As String)
            _strSTS4Text = value
            NotifyPropertyChanged("STS4Text")
        End Set
        Get
            Return _strSTS4Text
        End Get
    End Property
    Public Property STS5 As String
        Set(value As String)
            _strSTS5 = value
            NotifyPropertyChanged("STS5")
        End Set
        Get
            Return _strSTS5
        End Get
    End Property
    Public Property STS5Text As String
        Set(value As String)
            _strSTS5Text = value
            NotifyPropertyChanged("STS5Text")
        End Set
        Get
            Return _strSTS5Text
        End Get
    End Property
    Public Property STS6 As String
        Set(value As String)
            _strSTS6 = value
            NotifyPropertyChanged("STS6")
        End Set
        Get
            Return _strSTS6
        End Get
    End Property
    Public Property STS6Text As String
        Set(value As String)
            _strSTS6Text = value
            NotifyPropertyChanged("STS6Text")
        End Set
        Get
            Return _strSTS6Text
        End Get
    End Property
    Public Property STS7 As String
        Set(value As String)
            _strSTS7 = value
            NotifyPropertyChanged("STS7")
        End Set
        Get
            Return _strSTS7
        End Get
    End Property
    Public Property STS7Text As String
        Set(value As String)
            _strSTS7Text = value
            NotifyPropertyChanged("STS7Text")
        End Set
        Get
            Return _strSTS7Text
        End Get
    End Property
    Public Property STS8 As String
        Set(value As String)
            _strSTS8 = value
            NotifyPropertyChanged("STS8")
        End Set
        Get
            Return _strSTS8
        End Get
    End Property
    Public Property STS8Text As String
        Set(value As String)
            _strSTS8Text = value
            NotifyPropertyChanged("STS8Text")
        End Set
        Get
            Return _strSTS8Text
        End Get
    End Property
    Public Property STS9 As String
        Set(value As String)
            _strSTS9 = value
            NotifyPropertyChanged("STS9")
        End Set
        Get
            Return _strSTS9
        End Get
    End Property
    Public Property STS9Text As String
        Set(value As String)
            _strSTS9Text = value
            NotifyPropertyChanged("STS9Text")
        End Set
        Get
            Return _strSTS9Text
        End Get
    End Property
    Public Property STS10 As String
        Set(value As String)
            _strSTS10 = value
            NotifyPropertyChanged("STS10")
        End Set
        Get
            Return _strSTS10
        End Get
    End Property
    Public Property STS10Text As String
        Set(value As String)
            _strSTS10Text = value
            NotifyPropertyChanged("STS10Text")
        End Set
        Get
            Return _strSTS10Text
        End Get
    End Property
    Public Property STS11 As String
        Set(value As String)
            _strSTS11 = value
            NotifyPropertyChanged("STS11")
        End Set
        Get
            Return _strSTS11
        End Get
    End Property
    Public Property STS11Text As String
        Set(value As String)
            _strSTS11Text = value
            NotifyPropertyChanged("STS11Text")
        End Set
        Get
            Return _strSTS11Text
        End Get
    End Property
    Public Property STS12 As String
        Set(value As String)
            _strSTS12 = value
            NotifyPropertyChanged("STS12")
        End Set
        Get
            Return _strSTS12
        End Get
    End Property
    Public Property STS12Text As String
        Set(value As String)
            _strSTS12Text = value
            NotifyPropertyChanged("STS12Text")
        End Set
        Get
            Return _strSTS12Text
        End Get
    End Property
    Public Property STS13 As String
        Set(value As String)
            _strSTS13 = value
            NotifyPropertyChanged("STS13")
        End Set
        Get
            Return _strSTS13
        End Get
    End Property
    Public Property STS13Text As String
        Set(value As String)
            _strSTS13Text = value
            NotifyPropertyChanged("STS13Text")
        End Set
        Get
            Return _strSTS13Text
        End Get
    End Property
    Public Property STS14 As String
        Set(value As String)
            _strSTS14 = value
            NotifyPropertyChanged("STS14")
        End Set
        Get
            Return _strSTS14
        End Get
    End Property
    Public Property STS14Text As String
        Set(value As String)
            _strSTS14Text = value
            NotifyPropertyChanged("STS14Text")
        End Set
        Get
            Return _strSTS14Text
        End Get
    End Property
    Public Property STS15 As String
        Set(value As String)
            _strSTS15 = value
            NotifyPropertyChanged("STS15")
        End Set
        Get
            Return _strSTS15
        End Get
    End Property
    Public Property STS15Text As String
        Set(value As String)
            _strSTS15Text = value
            NotifyPropertyChanged("STS15Text")
        End Set
        Get
            Return _strSTS15Text
        End Get
    End Property
    Public Property STS16 As String
        Set(value As String)
            _strSTS16 = value
            NotifyPropertyChanged("STS16")
        End Set
        Get
            Return _strSTS16
        End Get
    End Property
    Public Property STS16Text As String
        Set(value As String)
            _strSTS16Text = value
            NotifyPropertyChanged("STS16Text")
        End Set
        Get
            Return _strSTS16Text
        End Get
    End Property
    Public Property STS17 As String
        Set(value As String)
            _strSTS17 = value
            NotifyPropertyChanged("STS17")
        End Set
        Get
            Return _strSTS17
        End Get
    End Property
    Public Property STS17Text As String
        Set(value As String)
            _strSTS17Text = value
            NotifyPropertyChanged("STS17Text")
        End Set
        Get
            Return _strSTS17Text
        End Get
    End Property
    Public Property STS18 As String
        Set(value As String)
            _strSTS18 = value
            NotifyPropertyChanged("STS18")
        End Set
        Get
            Return _strSTS18
        End Get
    End Property
    Public Property STS18Text As String
        Set(value As String)
            _strSTS18Text = value
            NotifyPropertyChanged("STS18Text")
        End Set
        Get
            Return _strSTS18Text
        End Get
    End Property
    Public Property STS19 As String
        Set(value As String)
            _strSTS19 = value
            NotifyPropertyChanged("STS19")
        End Set
        Get
            Return _strSTS19
        End Get
    End Property
    Public Property STS19Text As String
        Set(value As String)
            _strSTS19Text = value
            NotifyPropertyChanged("STS19Text")
        End Set
        Get
            Return _strSTS19Text
        End Get
    End Property
    Public Property STS20 As String
        Set(value As String)
            _strSTS20 = value
            NotifyPropertyChanged("STS20")
        End Set
        Get
            Return _strSTS20
        End Get
    End Property
    Public Property STS20Text As String
        Set(value As String)
            _strSTS20Text = value
            NotifyPropertyChanged("STS20Text")
        End Set
        Get
            Return _strSTS20Text
        End Get
    End Property

    Public Overridable Function Load() As Boolean

    End Function

    ''' <summary>
    ''' Public entry point for loading by key. Derived classes can override it, and this version
    ''' hands straight to the private loader.
    ''' </summary>
    Public Overridable Function Load(ByVal tblPCStep4STSID As Integer) As Boolean
        Return LoadFromDatabase(tblPCStep4STSID)
    End Function
    ''' <summary>
    ''' Returns True only when the row was found, every column was copied and the clsStep3MainBase
    ''' step did not throw. It returns False with ErrorOccurred raised on a closed connection, a
    ''' missing row or any exception, and in those cases the object stays cleared or partly filled.
    ''' </summary>
    Private Function LoadFromDatabase(ByVal tblPCStep4STSID As Integer) As Boolean
        ' Helper that is created before the Try. It is loaded only after the connection is closed,
        ' to find the dimensioning ID for Params.
        Dim Step3 As New clsStep3MainBase
        LoadFromDatabase = False
        ' Clears first because the code below assigns only non-NULL columns. Without this, a NULL
        ' column would keep the value from a previously loaded row instead of returning to "" or
        ' -1.
        ClearMe()
        Try
            ' The settings object supplies the base connection string. Appending Application Name
            ' lets SQL Server show which component opened the session.
            Using cn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='" & "MMShared - PropertyCatalog.clsStep4MainBase" & "'")
                cn.Open()
                ' If Open returns without an open state, the failure is reported and the function
                ' returns False without querying.
                If Not cn.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep3MainBase", "LoadFromDatabase", "Laden fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                ' The key is passed as a typed Int parameter, not concatenated into the SQL text.
                Using cmd As New SqlClient.SqlCommand("SELECT * from tblPCStep4STS where tblPCStep4STSID=@ID", cn)
                    With cmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = tblPCStep4STSID
                    End With
                    Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                        With dr
                            ' No matching key raises ErrorOccurred and returns False. The object
                            ' has already been cleared, so tblPCStep4STSID stays -1.
                            If Not .HasRows Then
                                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "LoadFromDatabase", "Kein Quelldatensatz für ID " & tblPCStep4STSID & " gefunden"))
                                LoadFromDatabase = False
                                Exit Function
                            End If
                            ' Only the first row of the result is read.
                            .Read()
                            ' Set through the private setter so the public ID raises its change
                            ' notification.
                            i_tblPCStep4STSID = CInt(dr.Item("tblPCStep4STSID"))
                            ' Name has no DBNull check, unlike the columns that follow.
                            Name = CStr(dr.Item("Name"))
                            ' Each nullable column is assigned only when it holds a value.
                            ' Otherwise it keeps the default that ClearMe set, for example -1 for
                            ' a key or "" for a string.
                            If Not IsDBNull(dr.Item("Picture")) Then abPicture = CType(dr.Item("Picture"), Byte())
                            ' A NULL Created or Modified leaves the date at DateTime.MinValue, the
                            ' value ClearMe assigns.
                            If Not IsDBNull(dr.Item("Created")) Then i_Created = CType(dr.Item("Created"), DateTime)
                            If Not IsDBNull(dr.Item("Modified")) Then i_Modified = CType(dr.Item("Modified"), DateTime)
                            ' The translation keys go through their public setters, so each one
                            ' raises PropertyChanged as the row is copied in.
                            If Not IsDBNull(dr.Item("fk_tblCommentTranslation2ID")) Then fk_tblCommentTranslation2ID = CInt(dr.Item("fk_tblCommentTranslation2ID"))
                            If Not IsDBNull(dr.Item("fk_tblCommentTranslationID")) Then fk_tblCommentTranslationID = CInt(dr.Item("fk_tblCommentTranslationID"))
                            If Not IsDBNull(dr.Item("fk_tblDocumentTranslation2ID")) Then fk_tblDocumentTranslation2ID = CInt(dr.Item("fk_tblDocumentTranslation2ID"))
                            If Not IsDBNull(dr.Item("fk_tblDocumentTranslationID")) Then fk_tblDocumentTranslationID = CInt(dr.Item("fk_tblDocumentTranslationID"))
                            ' Routed through the private setter because the public property is
                            ' read-only. This value is the one passed to Step3.Load below.
                            If Not IsDBNull(dr.Item("fk_tblPCToolSubCategoryID")) Then i_fk_tblPCToolSubCategoryID = CInt(dr.Item("fk_tblPCToolSubCategoryID"))
                            ' Each STSn and STSnText column is copied only when not NULL.
                            ' Otherwise it stays "".
                            If Not IsDBNull(dr.Item("STS1")) Then STS1 = CStr(dr.Item("STS1"))
                            If Not IsDBNull(dr.Item("STS1Text")) Then STS1Text = CStr(dr.Item("STS1Text"))
                            If Not IsDBNull(dr.Item("STS2")) Then STS2 = CStr(dr.Item("STS2"))
                            If Not IsDBNull(dr.Item("STS2Text")) Then STS2Text = CStr(dr.Item("STS2Text"))
                            If Not IsDBNull(dr.Item("STS3")) Then STS3 = CStr(dr.Item("STS3"))
                            If Not IsDBNull(dr.Item("STS3Text")) Then STS3Text = CStr(dr.Item("STS3Text"))
                            If Not IsDBNull(dr.Item("STS4")) Then STS4 = CStr(dr.Item("STS4"))
                            If Not IsDBNull(dr.Item("STS4Text")) Then STS4Text = CStr(dr.Item("STS4Text"))
                            If Not IsDBNull(dr.Item("STS5")) Then STS5 = CStr(dr.Item("STS5"))
                            If Not IsDBNull(dr.Item("STS5Text")) Then STS5Text = CStr(dr.Item("STS5Text"))
                            If Not IsDBNull(dr.Item("STS6")) Then STS6 = CStr(dr.Item("STS6"))
                            If Not IsDBNull(dr.Item("STS6Text")) Then STS6Text = CStr(dr.Item("STS6Text"))
                            If Not IsDBNull(dr.Item("STS7")) Then STS7 = CStr(dr.Item("STS7"))
                            If Not IsDBNull(dr.Item("STS7Text")) Then STS7Text = CStr(dr.Item("STS7Text"))
                            If Not IsDBNull(dr.Item("STS8")) Then STS8 = CStr(dr.Item("STS8"))
                            If Not IsDBNull(dr.Item("STS8Text")) Then STS8Text = CStr(dr.Item("STS8Text"))
                            If Not IsDBNull(dr.Item("STS9")) Then STS9 = CStr(dr.Item("STS9"))
                            If Not IsDBNull(dr.Item("STS9Text")) Then STS9Text = CStr(dr.Item("STS9Text"))
                            If Not IsDBNull(dr.Item("STS10")) Then STS10 = CStr(dr.Item("STS10"))
                            If Not IsDBNull(dr.Item("STS10Text")) Then STS10Text = CStr(dr.Item("STS10Text"))
                            If Not IsDBNull(dr.Item("STS11")) Then STS11 = CStr(dr.Item("STS11"))
                            If Not IsDBNull(dr.Item("STS11Text")) Then STS11Text = CStr(dr.Item("STS11Text"))
                            If Not IsDBNull(dr.Item("STS12")) Then STS12 = CStr(dr.Item("STS12"))
                            If Not IsDBNull(dr.Item("STS12Text")) Then STS12Text = CStr(dr.Item("STS12Text"))
                            If Not IsDBNull(dr.Item("STS13")) Then STS13 = CStr(dr.Item("STS13"))
                            If Not IsDBNull(dr.Item("STS13Text")) Then STS13Text = CStr(dr.Item("STS13Text"))
                            If Not IsDBNull(dr.Item("STS14")) Then STS14 = CStr(dr.Item("STS14"))
                            If Not IsDBNull(dr.Item("STS14Text")) Then STS14Text = CStr(dr.Item("STS14Text"))
                            If Not IsDBNull(dr.Item("STS15")) Then STS15 = CStr(dr.Item("STS15"))
                            If Not IsDBNull(dr.Item("STS15Text")) Then STS15Text = CStr(dr.Item("STS15Text"))
                            If Not IsDBNull(dr.Item("STS16")) Then STS16 = CStr(dr.Item("STS16"))
                            If Not IsDBNull(dr.Item("STS16Text")) Then STS16Text = CStr(dr.Item("STS16Text"))
                            If Not IsDBNull(dr.Item("STS17")) Then STS17 = CStr(dr.Item("STS17"))
                            If Not IsDBNull(dr.Item("STS17Text")) Then STS17Text = CStr(dr.Item("STS17Text"))
                            If Not IsDBNull(dr.Item("STS18")) Then STS18 = CStr(dr.Item("STS18"))
                            If Not IsDBNull(dr.Item("STS18Text")) Then STS18Text = CStr(dr.Item("STS18Text"))
                            If Not IsDBNull(dr.Item("STS19")) Then STS19 = CStr(dr.Item("STS19"))
                            If Not IsDBNull(dr.Item("STS19Text")) Then STS19Text = CStr(dr.Item("STS19Text"))
                            If Not IsDBNull(dr.Item("STS20")) Then STS20 = CStr(dr.Item("STS20"))
                            If Not IsDBNull(dr.Item("STS20Text")) Then STS20Text = CStr(dr.Item("STS20Text"))

                            ' Closes the reader before the enclosing Using blocks end.
                            dr.Close()
                        End With

                    End Using
                End Using
                cn.Close()
            End Using
            ' Second step of the load: the sub-category key (or -1 if that column was NULL) loads
            ' the clsStep3MainBase, and only if that returns True are the parameter definitions
            ' loaded for its dimensioning ID. If this step returns False, it does not make
            ' LoadFromDatabase return False.
            If Step3.Load(i_fk_tblPCToolSubCategoryID) Then _params.Load(Step3.fk_tblDimensioningID)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "LoadFromDatabase", ex, "Laden fehlgeschlagen."))
            Exit Function
        End Try

        ' Reached only when nothing above exited early or threw.
        LoadFromDatabase = True
    End Function

    ''' <summary>
    ''' Inserts a new row with only a name, a sub-category and a document translation, and returns
    ''' the key the database generated. It does not load the row into this instance, so call Load
    ''' with the returned key to work with it.
    ''' </summary>
    Public Function AddNew(ByVal Name As String, ByVal tblPCToolSubCategoryID As Integer,
                            ByVal fk_tblDocumentTransalationID As Integer) As Integer
        AddNew = -1
        ' An empty name is rejected before any connection is opened, and the function returns -1.
        ' Inside this function, Name means the parameter, not the property.
        If Name = "" Then Exit Function

        Try
            ' Opens its own connection, as every database method in this class does. No connection
            ' is kept between calls.
            Using cn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='" & "MMShared - clsVendorBase" & "'")
                cn.Open()
                ' A connection that does not open raises ErrorOccurred and leaves the return value
                ' at -1.
                If Not cn.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", "Speichern fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                ' SCOPE_IDENTITY() in the same batch returns the identity value made by this
                ' INSERT in this scope, so identity values from other sessions cannot leak into
                ' the result.
                Using cmd As New SqlClient.SqlCommand("Insert into tblPCStep4STS (Name,fk_tblPCToolSubCategoryID,fk_tblDocumentTranslationID) Values (@Name,@PCTSCID,@DOCTID);SELECT SCOPE_IDENTITY()", cn)
                    With cmd
                        ' The caller's values are sent unchanged. Unlike Save, AddNew does not
                        ' turn a negative key into NULL, so -1 reaches the database as -1.
                        .Parameters.Add("Name", SqlDbType.NVarChar).Value = Name
                        .Parameters.Add("PCTSCID", SqlDbType.Int).Value = tblPCToolSubCategoryID
                        .Parameters.Add("DOCTID", SqlDbType.Int).Value = fk_tblDocumentTransalationID
                    End With
                    ' SCOPE_IDENTITY yields a numeric value, and CInt turns it into the Integer
                    ' key returned to the caller. For example, a generated key of 57 makes AddNew
                    ' return 57.
                    AddNew = CInt(cmd.ExecuteScalar)
                End Using
                cn.Close()
                ' Raised only after the insert succeeded, so listeners can refresh their lists.
                RaiseEvent DataChanged()
            End Using
        Catch excSQL As SqlException
            ' SQL Server error 2601 is raised when a row would break a unique index, and here it
            ' is reported with a message about a record with the same name.
            If excSQL.Number = 2601 Then ' Doppelter Schlüssel
                Dim Err As New ErrorArgs("clsStep4MainBase", "AddNew", excSQL, "Speichern fehlgeschlagen." & vbNewLine & _
                                         "Ein Datensatz mit identischem Namen existiert bereits.")
                RaiseEvent ErrorOccurred(Err)
            Else
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", excSQL, "Speichern fehlgeschlagen."))
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "AddNew", ex, "Speichern fehlgeschlagen."))
        End Try
    End Function
    ''' <summary>
    ''' Deletes the currently loaded row and returns the number of rows affected (normally 1). It
    ''' returns -1 when no row is loaded or the delete fails.
    ''' </summary>
    Public Function Delete() As Integer
        Delete = -1
        ' Nothing is loaded, so there is no key to delete by, and the function returns -1 without
        ' connecting.
        If _itblPCStep4STSID = -1 Then Exit Function
        Try
            Using cn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='" & "MMShared - clsVendorBase" & "'")
                cn.Open()
                If Not cn.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", "Löschen fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                Using cmd As New SqlClient.SqlCommand("delete from tblPCStep4STS where tblPCStep4STSID=@ID", cn)
                    With cmd
                        .Parameters.Add("ID", SqlDbType.Int)
                        .Parameters("ID").Value = _itblPCStep4STSID
                    End With
                    ' ExecuteNonQuery returns the count of deleted rows. A key that was already
                    ' deleted elsewhere gives 0 rather than an error.
                    Delete = cmd.ExecuteNonQuery
                End Using
                cn.Close()
                ' Listeners are told first, then the object is cleared. After ClearMe the ID is
                ' -1, so a second Delete exits at once with -1.
                RaiseEvent DataChanged()
                ClearMe()
            End Using
        Catch excSQL As SqlException
            ' SQL Server error 547 means a constraint such as a foreign key blocked the delete,
            ' and it is reported as the record still being referenced by another one. The object
            ' is not cleared in this case.
            If excSQL.Number = 547 Then
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", excSQL, "Löschen fehlgeschlagen." & vbNewLine & _
                                                   "Der Datensatz kann nicht gelöscht werden," & vbNewLine & _
                                                   "da er noch in Verbindung mit einem anderen Datensatz steht."))
            Else
                RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", excSQL, "Löschen fehlgeschlagen."))
            End If
        Catch ex As Exception
            ' Any other exception is reported the same way, and the loaded values stay in place.
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "Delete", ex, "Löschen fehlgeschlagen."))
        End Try
    End Function
    ''' <summary>
    ''' Writes every editable field of the loaded row back in one UPDATE keyed by tblPCStep4STSID.
    ''' Returns True on success, and False with ErrorOccurred raised on a closed connection or any
    ''' exception.
    ''' </summary>
    Private Function SaveToDatabase() As Boolean
        SaveToDatabase = False
        If _itblPCStep4STSID = -1 Then Exit Function ' Aktueller Datensatz kann nicht aktualisiert werden - nicht eindeutig

        Try
            Using cn As New SqlClient.SqlConnection(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='" & "MMShared - clsVendorBase" & "'")
                cn.Open()
                If Not cn.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "SaveToDatabase", "Update fehlgeschlagen." & vbNewLine & "Es konnte keine Verbindung aufgebaut werden." & vbNewLine & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If
                ' The statement sets Name, the sub-category, the picture, the four translation
                ' keys and all 40 STS columns. It leaves Created, Modified and the key itself
                ' untouched.
                Using cmd As New SqlClient.SqlCommand("Update tblPCStep4STS Set Name=@Name,fk_tblPCToolSubCategoryID=@PCTSCID, fk_tblDocumentTranslationID=@DOCTID, Picture=@Picture," & _
                                                      "fk_tblCommentTranslationID=@CTID,fk_tblDocumentTranslation2ID=@DOCT2ID,fk_tblCommentTranslation2ID=@CT2ID," & _
                                                      "STS1=@STS1,STS1Text=@STS1T,STS2=@STS2,STS2Text=@STS2T,STS3=@STS3,STS3Text=@STS3T,STS4=@STS4,STS4Text=@STS4T," & _
                                                      "STS5=@STS5,STS5Text=@STS5T,STS6=@STS6,STS6Text=@STS6T,STS7=@STS7,STS7Text=@STS7T,STS8=@STS8,STS8Text=@STS8T," & _
                                                      "STS9=@STS9,STS9Text=@STS9T,STS10=@STS10,STS10Text=@STS10T,STS11=@STS11,STS11Text=@STS11T,STS12=@STS12,STS12Text=@STS12T," & _
                                                      "STS13=@STS13,STS13Text=@STS13T,STS14=@STS14,STS14Text=@STS14T,STS15=@STS15,STS15Text=@STS15T,STS16=@STS16,STS16Text=@STS16T," & vbNewLine & _
                                                      "                                      STS17=@STS17,STS17Text=@STS17T,STS18=@STS18,STS18Text=@STS18T,STS19=@STS19,STS19Text=@STS19T" & vbNewLine & _
                                                      "                                      ,STS20=@STS20,STS20Text=@STS20T" & vbNewLine & _
                                                      "                                      where tblPCStep4STSID=@ID", cn)
                    With cmd.Parameters
                        ' The key comes from the loaded row, so the UPDATE can only hit the row
                        ' that Load read.
                        .Add("ID", SqlDbType.Int).Value = _itblPCStep4STSID
                        .Add("Name", SqlDbType.NVarChar).Value = _strName
                        ' Negative keys become NULL. For example, a sub-category of -1 is saved as
                        ' NULL while 12 is saved as 12, which matches the -1 that a NULL column
                        ' leaves after a load.
                        If Not _ifk_tblPCToolSubCategoryID < 0 Then
                            .Add("PCTSCID", SqlDbType.Int).Value = _ifk_tblPCToolSubCategoryID
                        Else
                            .Add("PCTSCID", SqlDbType.Int).Value = DBNull.Value
                        End If
                        If Not _ifk_tblDocumentTranslationID < 0 Then
                            .Add("DOCTID", SqlDbType.Int).Value = _ifk_tblDocumentTranslationID
                        Else
                            .Add("DOCTID", SqlDbType.Int).Value = DBNull.Value
                        End If
                        ' A picture of Nothing is saved as NULL. Otherwise the byte array is sent
                        ' as VARBINARY.
                        If Not IsNothing(_abPicture) AndAlso Not _abPicture.Length < 0 Then
                            .Add("Picture", SqlDbType.VarBinary).Value = _abPicture
                        Else
                            .Add("Picture", SqlDbType.VarBinary).Value = DBNull.Value
                        End If
                        If Not _ifk_tblDocumentTranslation2ID < 0 Then
                            .Add("DOCT2ID", SqlDbType.Int).Value = _ifk_tblDocumentTranslation2ID
                        Else
                            .Add("DOCT2ID", SqlDbType.Int).Value = DBNull.Value
                        End If
                        If Not _ifk_tblCommentTranslationID < 0 Then
                            .Add("CTID", SqlDbType.Int).Value = _ifk_tblCommentTranslationID
                        Else
                            .Add("CTID", SqlDbType.Int).Value = DBNull.Value
                        End If
                        If Not _ifk_tblCommentTranslation2ID < 0 Then
                            .Add("CT2ID", SqlDbType.Int).Value = _ifk_tblCommentTranslation2ID
                        Else
                            .Add("CT2ID", SqlDbType.Int).Value = DBNull.Value
                        End If
                        ' The string fields are sent as they are. They start at "" and are never
                        ' set to Nothing by this class, so an empty field is stored as an empty
                        ' string, not NULL.
                        .Add("STS1", SqlDbType.NVarChar).Value = _strSTS1
                        .Add("STS1T", SqlDbType.NVarChar).Value = _strSTS1Text
                        .Add("STS2", SqlDbType.NVarChar).Value = _strSTS2
                        .Add("STS2T", SqlDbType.NVarChar).Value = _strSTS2Text
                        .Add("STS3", SqlDbType.NVarChar).Value = _strSTS3
                        .Add("STS3T", SqlDbType.NVarChar).Value = _strSTS3Text
                        .Add("STS4", SqlDbType.NVarChar).Value = _strSTS4
                        .Add("STS4T", SqlDbType.NVarChar).Value = _strSTS4Text
                        .Add("STS5", SqlDbType.NVarChar).Value = _strSTS5
                        .Add("STS5T", SqlDbType.NVarChar).Value = _strSTS5Text
                        .Add("STS6", SqlDbType.NVarChar).Value = _strSTS6
                        .Add("STS6T", SqlDbType.NVarChar).Value = _strSTS6Text
                        .Add("STS7", SqlDbType.NVarChar).Value = _strSTS7
                        .Add("STS7T", SqlDbType.NVarChar).Value = _strSTS7Text
                        .Add("STS8", SqlDbType.NVarChar).Value = _strSTS8
                        .Add("STS8T", SqlDbType.NVarChar).Value = _strSTS8Text
                        .Add("STS9", SqlDbType.NVarChar).Value = _strSTS9
                        .Add("STS9T", SqlDbType.NVarChar).Value = _strSTS9Text
                        .Add("STS10", SqlDbType.NVarChar).Value = _strSTS10
                        .Add("STS10T", SqlDbType.NVarChar).Value = _strSTS10Text
                        .Add("STS11", SqlDbType.NVarChar).Value = _strSTS11
                        .Add("STS11T", SqlDbType.NVarChar).Value = _strSTS11Text
                        .Add("STS12", SqlDbType.NVarChar).Value = _strSTS12
                        .Add("STS12T", SqlDbType.NVarChar).Value = _strSTS12Text
                        .Add("STS13", SqlDbType.NVarChar).Value = _strSTS13
                        .Add("STS13T", SqlDbType.NVarChar).Value = _strSTS13Text
                        .Add("STS14", SqlDbType.NVarChar).Value = _strSTS14
                        .Add("STS14T", SqlDbType.NVarChar).Value = _strSTS14Text
                        .Add("STS15", SqlDbType.NVarChar).Value = _strSTS15
                        .Add("STS15T", SqlDbType.NVarChar).Value = _strSTS15Text
                        .Add("STS16", SqlDbType.NVarChar).Value = _strSTS16
                        .Add("STS16T", SqlDbType.NVarChar).Value = _strSTS16Text
                        .Add("STS17", SqlDbType.NVarChar).Value = _strSTS17
                        .Add("STS17T", SqlDbType.NVarChar).Value = _strSTS17Text
                        .Add("STS18", SqlDbType.NVarChar).Value = _strSTS18
                        .Add("STS18T", SqlDbType.NVarChar).Value = _strSTS18Text
                        .Add("STS19", SqlDbType.NVarChar).Value = _strSTS19
                        .Add("STS19T", SqlDbType.NVarChar).Value = _strSTS19Text
                        .Add("STS20", SqlDbType.NVarChar).Value = _strSTS20
                        .Add("STS20T", SqlDbType.NVarChar).Value = _strSTS20Text
                    End With
                    ' A key that no longer exists updates no rows, and this still counts as
                    ' success because the affected row count is not checked.
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
                ' Raised only when the UPDATE ran without an exception.
                RaiseEvent DataChanged()
            End Using
        Catch ex As Exception
            ' The failure is reported and the function returns False. The in-memory values keep
            ' the user's edits.
            RaiseEvent ErrorOccurred(New ErrorArgs("clsStep4MainBase", "SaveToDatabase", ex, "Update fehlgeschlagen."))
            Exit Function
        End Try
        SaveToDatabase = True
    End Function

    ''' <summary>
    ''' Public, overridable entry point for saving the loaded row.
    ''' </summary>
    Public Overridable Function Save() As Boolean
        Return SaveToDatabase()
    End Function

    ''' <summary>
    ''' Public, overridable way to reset the object to its unloaded state.
    ''' </summary>
    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    ''' <summary>
    ''' Resets every field to its default through the property setters, so each binding receives a
    ''' PropertyChanged event. The shared Params object is not reset.
    ''' </summary>
    Private Sub ClearMe()
        Name = ""

        ' The Picture notification fires here, so a bound image control clears too.
        abPicture = Nothing

        ' Assigning Nothing to a DateTime gives DateTime.MinValue, which is what Created and
        ' Modified show while no row is loaded.
        i_Created = Nothing
        i_Modified = Nothing

        ' Setting the ID to -1 is what makes Save and Delete refuse to act until the next
        ' successful Load.
        i_tblPCStep4STSID = -1
        ' All keys go back to -1, which Save would write as NULL and which LoadFromDatabase keeps
        ' when the column is NULL.
        i_fk_tblPCToolSubCategoryID = -1
        fk_tblCommentTranslation2ID = -1
        fk_tblCommentTranslationID = -1
        fk_tblDocumentTranslation2ID = -1
        fk_tblDocumentTranslationID = -1
        ' All 40 STS strings return to "", the same value as their field defaults, so a cleared
        ' object matches a newly created one.
        STS1 = ""
        STS1Text = ""
        STS2 = ""
        STS2Text = ""
        STS3 = ""
        STS3Text = ""
        STS4 = ""
        STS4Text = ""
        STS5 = ""
        STS5Text = ""
        STS6 = ""
        STS6Text = ""
        STS7 = ""
        STS7Text = ""
        STS8 = ""
        STS8Text = ""
        STS9 = ""
        STS9Text = ""
        STS10 = ""
        STS10Text = ""
        STS11 = ""
        STS11Text = ""
        STS12 = ""
        STS12Text = ""
        STS13 = ""
        STS13Text = ""
        STS14 = ""
        STS14Text = ""
        STS15 = ""
        STS15Text = ""
        STS16 = ""
        STS16Text = ""
        STS17 = ""
        STS17Text = ""
        STS18 = ""
        STS18Text = ""
        STS19 = ""
        STS19Text = ""
        STS20 = ""
        STS20Text = ""

    End Sub
End Class


End Namespace
