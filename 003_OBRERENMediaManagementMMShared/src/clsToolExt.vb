' Extends the tool base class with the list of machine combinations (manufacturer, type,
' specification and category) to which the tool's document is assigned. Each Load overload first
' lets the base class load the tool. Only if that succeeds does it refresh the machine list, using
' the base field _iID as the query key. The constructors also fill the list right after the base
' constructor and ignore the result. Clear resets the base state and then empties the list.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class clsToolExt
    Inherits clsToolBase

    ''' <summary>
    ''' The table starts with no columns. The first Fill creates them from the query's result
    ''' columns.
    ''' </summary>
    Private _dtMachineList As DataTable = New DataTable("ToolMachines")

    Public Property MachineList() As DataTable
        Get
            Return _dtMachineList
        End Get
        Set(ByVal value As DataTable)
            ' Replacing the table means later loads fill the new instance, and the old one is left
            ' as it was.
            _dtMachineList = value
        End Set
    End Property
    Public Overrides Function Load(ByVal MNR As String) As Boolean
        Dim blnRetVal As Boolean = False
        ' If the base load fails, the machine list is not reloaded and keeps the rows of the
        ' previously loaded tool.
        If MyBase.Load(MNR) Then
            blnRetVal = LoadMachineList()
        End If
        Return blnRetVal
    End Function

    Public Overrides Function Load(ByVal ID As Integer) As Boolean
        Dim blnRetVal As Boolean = False
        If MyBase.Load(ID) Then
            blnRetVal = LoadMachineList()
        End If
        Return blnRetVal
    End Function
    Public Sub New(ThemeName As String, LanguageCode As String)
        MyBase.New(ThemeName, LanguageCode)
        ' The result is discarded, so a failed list load does not stop construction. A connection
        ' failure still shows a message box.
        LoadMachineList()
    End Sub
    Public Sub New(ByVal ID As Integer, ThemeName As String, LanguageCode As String)
        MyBase.New(ID, ThemeName, LanguageCode)
        LoadMachineList()

    End Sub
    Public Sub New(ByVal MNR As String, ThemeName As String, LanguageCode As String)
        MyBase.New(MNR, ThemeName, LanguageCode)
        LoadMachineList()
    End Sub

    Private Function LoadMachineList() As Boolean
        Dim blnRetVal As Boolean = False
        Using sqlCon As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
            sqlCon.Open()
            If sqlCon.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return blnRetVal
            End If
            ' The inner joins lead from manufacturer through type, specification and category sets
            ' to the document. A combination appears only if every link in that chain exists, and
            ' rows are sorted by manufacturer name.
            Using sqlCom As New SqlCommand("SELECT H.Hersteller,T.Typ,S.Spezifikation, K.Kategorie,H.tblHerstellerID,T.tblTypID,S.tblSpezifikationID,K.tblKategorieID FROM ((((((((tblHersteller as H INNER JOIN tblHerstellerTyp as HT ON HT.Hersteller = H.tblHerstellerID)  INNER JOIN tblTyp as T On HT.Typ = T.tblTypID) INNER JOIN tblSpezifikationTypHersteller as STH On HT.tblHerstellerTypID = STH.HerstellerTyp) INNER JOIN tblSpezifikation as S On STH.Spezifikation = S.tblSpezifikationID) INNER JOIN tblSpezifikationSetKategorie as SSK On STH.tblSpezifikationTypHerstellerID = SSK.SpezifikationSet) INNER JOIN tblKategorie as K On SSK.Kategorie = K.tblKategorieID) INNER JOIN tblKategorieSetDocument as KSD On SSK.tblSpezifikationSetKategorieID = KSD.KategorieSet) INNER JOIN tblDocument as D On KSD.Document = D.tblDocumentID) Where D.tblDocumentID = @ToolID order by H.Hersteller", sqlCon)
                With sqlCom.Parameters
                    .Add("ToolID", SqlDbType.Int)
                    ' _iID comes from the base class, so the list matches whatever tool the base
                    ' class loaded last.
                    .Item("ToolID").Value = _iID
                End With
                Using sqlDa As New SqlDataAdapter(sqlCom)
                    ' The list is emptied before Fill so that machines of a previously loaded tool
                    ' do not remain.
                    _dtMachineList.Rows.Clear()
                    sqlDa.Fill(_dtMachineList)
                    ' This is set only after Fill returns. An exception from the query goes to the
                    ' caller.
                    blnRetVal = True
                End Using
            End Using

            sqlCon.Close()
        End Using

        Return blnRetVal
    End Function

    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        _dtMachineList.Rows.Clear()
    End Sub

End Class
