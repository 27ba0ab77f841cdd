' Holds the four step objects built for one catalog schema, and keeps one flat table with the
' joined rows of steps 1 to 3 for that schema. LoadList fills the table. A DataChanged event from
' step 1, 2 or 3 runs LoadList again, so the table follows their edits. Errors from all four
' steps, and from LoadList itself, reach callers through the single ErrorOccurred event.
Imports OBREREN.MediaManagement.MMShared.ToolCatalogS3.clsDefinition
Imports System.Data.Sqlclient
Imports OBREREN.Global.ToolBox.ErrorHandling

Namespace ToolCatalogS3
Public Class clsToolCatalogS3


    Public Event ErrorOccurred(ByVal ErrorArgs As ErrorArgs)

    Private _SchemaType As CatalogSchema

    Private WithEvents _Step1 As clsStep1Main
    Private WithEvents _Step2 As clsstep2Main
    Private WithEvents _Step3 As clsStep3Main
    Private WithEvents _Step4 As clsStep4Main

    ''' <summary>
    ''' Created once and then cleared and refilled in place, so anything holding this same instance
    ''' sees each reload.
    ''' </summary>
    Private _tblPCS3Complete As New DataTable
    Public ReadOnly Property tblPCS3Complete As DataTable
        Get
            Return _tblPCS3Complete
        End Get
    End Property


    Public ReadOnly Property Step1 As clsStep1Main
        Get
            Return _Step1
        End Get
    End Property
    Public ReadOnly Property Step2 As clsstep2Main
        Get
            Return _Step2
        End Get
    End Property
    Public ReadOnly Property Step3 As clsStep3Main
        Get
            Return _Step3
        End Get
    End Property
    Public ReadOnly Property Step4 As clsStep4Main
        Get
            Return _Step4
        End Get
    End Property


    ''' <summary>
    ''' Leaves every step field Nothing, so ClearSteps throws and no step events are handled;
    ''' LoadList then filters on the enum's default value.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal SchemaType As CatalogSchema, ByVal LanguageCode As String, ByVal ThemeName As String)


        _SchemaType = SchemaType
        _Step1 = New clsStep1Main(SchemaType)
        _Step2 = New clsstep2Main(SchemaType)
        _Step3 = New clsStep3Main(SchemaType)
        _Step4 = New clsStep4Main(ThemeName, LanguageCode, SchemaType)

    End Sub

    ''' <summary>
    ''' Returns True after a fill; falls through to Boolean's default False when the connection is
    ''' not open or an exception is caught, and raises ErrorOccurred in both cases.
    ''' </summary>
    Public Function LoadList() As Boolean

        Try
            Using Connection As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - PropertyCatalog.clsStep4MainBase'")


                Connection.Open()

                If Not Connection.State = ConnectionState.Open Then
                    RaiseEvent ErrorOccurred(New ErrorArgs("clsToolCatalog", "LoadList", "Keine Verbindung zur SQL Datenbank möglich."))
                    Exit Function
                End If

                ' With inner joins, a step 1 row appears only if it has a step 2 child that has a
                ' step 3 child; each result row is one step 3 row plus its parents' columns.
                Using cmd As New SqlCommand("Select step1.*,step2.*,step3.* FROM tblPCS3Step1 as step1 INNER JOIN " _
                & "tblPCS3Step2 AS step2 ON step2.fk_tblPCS3Step1ID=step1.tblPCS3Step1ID INNER JOIN " _
                & "tblPCS3Step3 AS step3 ON step3.fk_tblPCS3Step2ID=step2.tblPCS3Step2ID WHERE step1.SchemaType=@SchemaType", Connection)

                    cmd.Parameters.Add("SchemaType", SqlDbType.Int).Value = _SchemaType

                    Using DataAdapter As New SqlClient.SqlDataAdapter(cmd)


                        ' Clearing right before Fill keeps repeated reloads from appending
                        ' duplicate rows; the existing columns stay.
                        ClearMe()
                        DataAdapter.Fill(_tblPCS3Complete)

                    End Using
                End Using

                Connection.Close()
                Return True


            End Using

        Catch ex As Exception
            Dim Args As New ErrorArgs
            Args.ClassName = "clsToolCatalog"
            Args.FunctionName = "LoadList"
            Args.SystemException = ex
            Args.FriendlyErrorText = ""

            RaiseEvent ErrorOccurred(Args)
        End Try

    End Function

    ''' <summary>
    ''' Step 4 is not wired here, so its changes do not reload the table.
    ''' </summary>
    Private Sub HandleDataChanged() Handles _Step1.DataChanged, _Step2.DataChanged, _Step3.DataChanged
        LoadList()
    End Sub

    Public Sub ClearMe()
        _tblPCS3Complete.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Step 4 is not cleared here.
    ''' </summary>
    Public Sub ClearSteps()
        _Step1.Clear()
        _Step2.Clear()
        _Step3.Clear()
    End Sub

    Private Sub ErrorOccured(ErrorArgs As ErrorArgs) Handles _Step1.ErrorOccurred, _Step2.ErrorOccurred, _Step3.ErrorOccurred, _Step4.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub


End Class
End Namespace
