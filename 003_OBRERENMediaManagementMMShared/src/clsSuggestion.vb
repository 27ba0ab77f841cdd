' Keeps the tblSuggestionDefinition rows in memory and reloads them from the catalog database
' after each AddNew, Save and DeleteSuggestion. Because of this, SuggestionList shows those
' changes. SuggestionMachinesList queries the database again on every read, joining definitions
' through their allocations to manufacturer, type and specification. PreflightComplete saves and
' checks each loaded definition and shows the collected results in a print preview.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsSuggestion
    Inherits clsSuggestionBase

    ''' <summary>
    ''' Untyped table whose columns come from SELECT *. It is filled first in the constructor.
    ''' </summary>
    Private dtSuggestions As New DataTable("tblSuggestionDefinition")
    Private dtSuggestionMachineList As New dsSuggestion.SuggestionMachineListDataTable

    Public ReadOnly Property SuggestionList As DataTable
        Get
            Return dtSuggestions
        End Get
    End Property
    Public ReadOnly Property SuggestionMachinesList As dsSuggestion.SuggestionMachineListDataTable
        Get
            ' Every read of this property goes to the database.
            LoadSuggestionMachinesList()
            Return dtSuggestionMachineList
        End Get
    End Property

    ''' <summary>
    ''' The constructor queries the database at once, so creating the object requires a reachable
    ''' catalog connection.
    ''' </summary>
    Public Sub New()
        LoadSuggestionCollection()
    End Sub

    Public Sub ReloadList()
        LoadSuggestionCollection()
    End Sub
    Private Sub LoadSuggestionCollection()


        Using MMCon As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)

            MMCon.Open()
            If (MMCon.State <> ConnectionState.Open) Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If


            Dim SQLStr As String = "Select * from tblSuggestionDefinition"

            Using cmdSQL As New SqlCommand(SQLStr, MMCon)


                Using dap As New SqlDataAdapter(cmdSQL)

                    ' Clearing before Fill keeps rows from accumulating across reloads.
                    dtSuggestions.Clear()
                    dap.Fill(dtSuggestions)

                End Using

            End Using

            MMCon.Close()
        End Using


    End Sub

    Private Sub LoadSuggestionMachinesList()

        Using MMCon As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)

            MMCon.Open()
            If (MMCon.State <> ConnectionState.Open) Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If

            ' Query errors are shown in a message box instead of thrown. The property then returns
            ' the table as the failed attempt left it.
            Try

                ' Because all joins are inner joins, a definition appears once for each allocation
                ' and is missing entirely if it has none.
                Dim SQLStr As String = "SELECT SD.tblSuggestionDefinitionID,SD.Name,SD.EAVNumber,SD.Quote,SD.Actual,SD.Typ,H.Hersteller, T.Typ as MaschineTyp, S.Spezifikation,STH.tblSpezifikationTypHerstellerID " _
                                        & " FROM tblHersteller AS H" _
                                        & " INNER JOIN tblHerstellerTyp AS HT ON H.tblHerstellerID = HT.Hersteller" _
                                        & " INNER JOIN tblTyp AS T ON HT.Typ = T.tblTypID" _
                                        & " INNER JOIN tblSpezifikationTypHersteller AS STH ON STH.HerstellerTyp = HT.tblHerstellerTypID" _
                                        & " INNER JOIN tblSpezifikation AS S ON STH.Spezifikation = S.tblSpezifikationID" _
                                        & " INNER JOIN tblSuggestionAllocation AS SGA ON SGA.FK_tblSpezifikationTypHerstellerID = STH.tblSpezifikationTypHerstellerID" _
                                        & " inner join tblSuggestionDefinition as SD on SGA.FK_tblSuggestionDefinitionID=SD.tblSuggestionDefinitionID"

                Using cmdSQL As New SqlCommand(SQLStr, MMCon)


                    Using dap As New SqlDataAdapter(cmdSQL)

                        dtSuggestionMachineList.Clear()
                        dap.Fill(dtSuggestionMachineList)

                    End Using

                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try  
            MMCon.Close()
        End Using


    End Sub

    Public Sub PreflightComplete()

        Dim ss As clsSuggestionBase
        Dim r As New xrSuggestionPreflightCheckReport
        Dim dt As New dsSuggestion.SuggestionPreflightDataTable


        For Each dr As DataRow In dtSuggestions.Rows

            ' Each definition is loaded by its ID and saved before its preflight check runs.
            ss = New clsSuggestionBase(CInt(dr.Item("tblSuggestionDefinitionID")), False)
            ss.Save()

            For Each dr2 As dsSuggestion.SuggestionPreflightRow In ss.PreFlightCheck("OBREREN")

                ' ImportRow copies each check row into the combined table that feeds the report.
                dt.ImportRow(dr2)

            Next

        Next


        r.DataSource = dt
        ' DataMember must match the name of the table assigned as DataSource.
        r.DataMember = "SuggestionPreflight"

        Dim pt As DevExpress.XtraPrinting.PrintTool = New DevExpress.XtraPrinting.PrintTool(r.PrintingSystem)

        ' The preview is modal, so the tool and the report are disposed only after the dialog
        ' closes.
        pt.ShowPreviewDialog()
        pt.Dispose()
        r.Dispose()


    End Sub

    ''' <summary>
    ''' Each override returns the base result unchanged and reloads the list whether or not the base
    ''' call succeeded.
    ''' </summary>
    Public Overrides Function AddNew(Name As String, Optional Description As String = "", Optional TitleValue As String = "") As Boolean
        AddNew = MyBase.AddNew(Name, Description, TitleValue)
        LoadSuggestionCollection()
    End Function
    Public Overrides Function Save() As Boolean
        Save = MyBase.Save
        LoadSuggestionCollection()
    End Function
    Public Overrides Function DeleteSuggestion() As Boolean
        DeleteSuggestion = MyBase.DeleteSuggestion
        LoadSuggestionCollection()
    End Function
End Class
