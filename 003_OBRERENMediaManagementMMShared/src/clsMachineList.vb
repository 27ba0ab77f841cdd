' Holds a DataTable with every Hersteller/Typ/Spezifikation combination in the catalog database,
' one row per joined tblSpezifikationTypHersteller entry. The constructor fills it already, so
' creating an instance queries the database. Load refills the same table object, and Clear empties
' it. The MachineList property hands out that table. A table assigned through the property is the
' one that later loads clear and fill.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class clsMachineList
    Private _dtMachineList As New DataTable("MachineList")
    '''''' <summary>
    '''''' Gibt die MachineTable zurück
    '''''' </summary>
    '''''' <value>datatable MachineTable enthält die geladenen Maschineneinträge</value>
    '''''' <returns>datatable MachineTable enthält die geladenen Maschineneinträge</returns>
    '''''' <remarks></remarks>


    Public Property MachineList() As DataTable
        Get
            Return _dtMachineList
        End Get
        Set(ByVal value As DataTable)
            _dtMachineList = value
        End Set
    End Property

    '''''' <summary>
    '''''' Lädt die Liste der Maschinen aus der Verbindung
    ''''''<para>Parameters:</para>
    '''''' <para>Kein Parameter</para>
    ''''''  <remarks></remarks>
    '''''' </summary>
    '''''' <remarks></remarks>
    Public Sub New()
        LoadList()
    End Sub

    Public Overloads Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' The query has no WHERE clause, so all combinations are loaded. Rows without a match in any
    ''' joined table drop out because of the inner joins.
    ''' </summary>
    Private Function LoadList() As Boolean
        Dim strQuery As String


        Using oConn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection() & ";Application Name='MMShared - clsMachineList'")

            'oConn öffnen
            oConn.Open()


            'oConn check ...Exceptionhandling
            If oConn.State = ConnectionState.Open Then
            Else
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The table keeps whatever rows it held before the failed attempt.
                Return False   'should be false
            End If


            strQuery = "SELECT H.tblHerstellerID, H.Hersteller, HT.tblHerstellerTypID, T.Typ, T.tblTypID, S.Spezifikation, " & _
                       "STH.tblSpezifikationTypHerstellerID FROM tblHersteller AS H INNER JOIN " & _
                       "tblHerstellerTyp AS HT ON H.tblHerstellerID = HT.Hersteller INNER JOIN " & _
                       "tblTyp AS T ON HT.Typ = T.tblTypID INNER JOIN " & _
                       "tblSpezifikationTypHersteller AS STH ON STH.HerstellerTyp = HT.tblHerstellerTypID INNER JOIN " & _
                       "tblSpezifikation AS S ON STH.Spezifikation = S.tblSpezifikationID"

            Using oSQLCommand As New SqlCommand(strQuery, oConn)

                Using oDataAdapter As New SqlDataAdapter(oSQLCommand)

                    ' Emptying before Fill keeps repeated loads from appending duplicate rows to
                    ' the same DataTable.
                    _dtMachineList.Clear()
                    oDataAdapter.Fill(_dtMachineList)
                    LoadList = True
                End Using

            End Using

            oConn.Close()
        End Using

    End Function

    Public Sub Clear()
        ClearMe()
    End Sub

    '***PRIVATE FUNKTONEN***

    Private Sub ClearMe()
        _dtMachineList.Clear()
    End Sub
End Class
