' Wraps type, specification and category entries, each combining its base class with a list object
' that holds every entry of that kind. clsTypList and clsSpecificationList query tblTyp or
' tblSpezifikation as soon as they are constructed, so creating a clsTyp or clsSpecification
' already reads the database. When the base raises Reload, the list is loaded again. Clear empties
' the list before the base data. Load with no argument uses the ID field held by the base and
' returns False while it is -1.
Imports System.Windows.Forms

Public Class clsTyp
    Inherits clsTypBase
    ''' <summary>
    ''' Created once in the constructor and never replaced; only its rows change.
    ''' </summary>
    Private _TypList As clsTypList
    Public ReadOnly Property TypList As clsTypList
        Get
            Return _TypList
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        _TypList = New clsTypList
    End Sub

    ''' <summary>
    ''' And evaluates both operands, so LoadFromDatabase runs even after MyBase.Load fails. Because
    ''' LoadFromDatabase always returns True, the result equals MyBase.Load's.
    ''' </summary>
    Public Overrides Function Load() As Boolean
        If Not _itblTypID = -1 Then
            If MyBase.Load(_itblTypID) And LoadFromDatabase(_itblTypID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Overrides Function Load(tblHerstellerID As Integer) As Boolean
        ' Returns False when MyBase.Load fails; otherwise LoadFromDatabase's result is returned.
        If Not MyBase.Load(tblHerstellerID) Then Return False
        Return LoadFromDatabase(tblHerstellerID)
    End Function

    ''' <summary>
    ''' Returns True without doing any work, so each Load result depends on MyBase.Load alone.
    ''' </summary>
    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' A Reload from the base queries the whole tblTyp list again.
    ''' </summary>
    Private Sub ReloadHandler() Handles MyBase.Reload
        Me.TypList.Load()
    End Sub

    ''' <summary>
    ''' The list is emptied first, then the base data is cleared.
    ''' </summary>
    Public Overrides Sub Clear()
        ClearMe()
        MyBase.Clear()
    End Sub

    Private Sub ClearMe()
        Me.TypList.Clear()
    End Sub


End Class

Public Class clsTypList
    Private _dtTypList As dsTyp.tblTypDataTable
    Public ReadOnly Property TypList As dsTyp.tblTypDataTable
        Get
            Return _dtTypList
        End Get
    End Property

    ''' <summary>
    ''' Loading here means every new clsTypList, and so every new clsTyp, runs one query against
    ''' tblTyp.
    ''' </summary>
    Public Sub New()
        _dtTypList = New dsTyp.tblTypDataTable
        LoadList()
    End Sub

    Public Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' Rows are cleared before Fill, so a reload replaces the list instead of appending duplicates.
    ''' The method returns True only after Fill finishes; the not-open path tells the user and
    ''' returns False.
    ''' </summary>
    Private Function LoadList() As Boolean
        Dim blnResult As Boolean = False
        Using Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTypList'")
            Connection.Open()

            If Not Connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo FinalizeMe
            End If

            Using command As New SqlClient.SqlCommand("SELECT tblTypID,Typ from tblTyp order by Typ", Connection)
                Using dr As New SqlClient.SqlDataAdapter(command)

                    _dtTypList.Clear()
                    dr.Fill(_dtTypList)

                    blnResult = True
                End Using

            End Using

            Connection.Close()
        End Using

FinalizeMe:

        Return blnResult

    End Function

    ''' <summary>
    ''' Empties the rows in memory only; the database is untouched, and Load refills the table.
    ''' </summary>
    Public Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtTypList.Clear()
    End Sub
End Class

Public Class clsSpecification
    Inherits clsSpecificationBase
    Private _SpecificationList As clsSpecificationList
    Public ReadOnly Property SpecificationList As clsSpecificationList
        Get
            Return _SpecificationList
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        _SpecificationList = New clsSpecificationList
    End Sub

    ''' <summary>
    ''' Same pattern as clsTyp.Load, keyed on _itblSpezifikationID with -1 meaning unset.
    ''' </summary>
    Public Overrides Function Load() As Boolean
        If Not _itblSpezifikationID = -1 Then
            If MyBase.Load(_itblSpezifikationID) And LoadFromDatabase(_itblSpezifikationID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Overrides Function Load(tblHerstellerID As Integer) As Boolean
        ' Returns False when MyBase.Load fails; otherwise LoadFromDatabase's result is returned.
        If Not MyBase.Load(tblHerstellerID) Then Return False
        Return LoadFromDatabase(tblHerstellerID)
    End Function

    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' A Reload from the base refreshes the list from tblSpezifikation.
    ''' </summary>
    Private Sub ReloadHandler() Handles MyBase.Reload
        Me.SpecificationList.Load()
    End Sub

    Public Overrides Sub Clear()
        ClearMe()
        MyBase.Clear()
    End Sub

    Private Sub ClearMe()
        Me.SpecificationList.Clear()
    End Sub


End Class

Public Class clsSpecificationList
    Private _dtSpezifikationList As dsSpezifikation.tblSpezikationDataTable
    Public ReadOnly Property SpezifikationList As dsSpezifikation.tblSpezikationDataTable
        Get
            Return _dtSpezifikationList
        End Get
    End Property

    ''' <summary>
    ''' Construction already queries tblSpezifikation, so each new clsSpecification does too.
    ''' </summary>
    Public Sub New()
        _dtSpezifikationList = New dsSpezifikation.tblSpezikationDataTable
        LoadList()
    End Sub

    Public Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' Follows the same refill rule as clsTypList: clear, then fill ordered by Spezifikation, with
    ''' True returned only after Fill.
    ''' </summary>
    Private Function LoadList() As Boolean
        Dim blnResult As Boolean = False
        Using Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsSpecificationList'")
            Connection.Open()

            If Not Connection.State = ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo FinalizeMe
            End If

            Using command As New SqlClient.SqlCommand("SELECT tblSpezifikationID,Spezifikation from tblSpezifikation order by Spezifikation", Connection)
                Using dr As New SqlClient.SqlDataAdapter(command)

                    _dtSpezifikationList.Clear()
                    dr.Fill(_dtSpezifikationList)

                    blnResult = True
                End Using

            End Using

            Connection.Close()
        End Using

FinalizeMe:

        Return blnResult

    End Function

    Public Sub Clear()
        ClearMe()
    End Sub

    Private Sub ClearMe()
        _dtSpezifikationList.Clear()
    End Sub
End Class

Public Class clsCategory
    Inherits clsCategoryBase
    Private _CategoryList As clsCategoryList
    Public ReadOnly Property KategorieList As clsCategoryList
        Get
            Return _CategoryList
        End Get
    End Property

    ''' <summary>
    ''' The language code is passed to the base, and the category list is created alongside it.
    ''' </summary>
    Public Sub New(ByVal LanguageCode As String)
        MyBase.New(LanguageCode)
        _CategoryList = New clsCategoryList
    End Sub

#Region "Functions"
    ''' <summary>
    ''' Keyed on _iCategoryID, with -1 meaning unset. The result follows MyBase.Load, because
    ''' LoadFromDatabase always returns True.
    ''' </summary>
    Public Overrides Function Load() As Boolean
        If Not _iCategoryID = -1 Then
            If MyBase.Load(_iCategoryID) And LoadFromDatabase(_iCategoryID) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Overrides Function Load(tblHerstellerID As Integer) As Boolean
        ' Returns False when MyBase.Load fails; otherwise LoadFromDatabase's result is returned.
        If Not MyBase.Load(tblHerstellerID) Then Return False
        Return LoadFromDatabase(tblHerstellerID)
    End Function

    Private Function LoadFromDatabase(IDLoad As Object) As Boolean

        Return True
    End Function
#End Region

    ''' <summary>
    ''' A Reload from the base calls KategorieList.Load.
    ''' </summary>
    Private Sub ReloadHandler() Handles MyBase.Reload
        Me.KategorieList.Load()
    End Sub

    Public Overrides Sub Clear()
        ClearMe()
        MyBase.Clear()
    End Sub

    Private Sub ClearMe()
        Me.KategorieList.Clear()
    End Sub
End Class
