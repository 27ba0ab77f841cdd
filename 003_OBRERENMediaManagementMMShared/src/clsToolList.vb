' Loads catalogue tool documents into a typed table, choosing the rows by a list type that is
' fixed at construction. Separately, it builds a comparison table that pairs each catalogue
' document with the article of the same number in a second database. LoadList builds the SQL from
' a fixed column list and a where clause chosen by the list type. Only the filter type gets an
' extra condition and its parameter, and results are sorted by MNR. Fill errors in LoadList and
' any error in LoadResultTable are raised through ErrorOccurred, while a connection that is not
' open after Open in LoadList shows a message box instead. Clear resets the list type to Default,
' so later loads ignore the type given at construction.
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports OBREREN.MediaManagement.MMShared.tool

Public Class clsToolList
    ''' <summary>
    ''' The event carries the class name, method name and exception. How the error is shown is left
    ''' to the handlers.
    ''' </summary>
    Public Event ErrorOccurred(ErrorArgs As ErrorArgs)

    Private _dtToolList As New dsTool.tblDocumentDataTable
    Private _ltTyp As ListTyp = ListTyp.Default
    Private _drsDoc As DocumentReturnSelection = DocumentReturnSelection.All
    ''' <summary>
    ''' This is read only when the list type is FilterCreatedBefore, where it becomes the upper
    ''' bound for Created.
    ''' </summary>
    Private _CreatedBefore As Date
    Private _tblResult As New dsTool.Result_Dorveren_KatalogDataTable

    Public ReadOnly Property ToolList As dsTool.tblDocumentDataTable
        Get
            Return _dtToolList
        End Get
    End Property
    Public ReadOnly Property tblResult As dsTool.Result_Dorveren_KatalogDataTable
        Get
            Return _tblResult
        End Get
    End Property

    ''' <summary>
    ''' CreatedBeforeDate matters only for FilterCreatedBefore. For every other list type the query
    ''' has no date placeholder and the value is ignored.
    ''' </summary>
    Public Sub New(List As ListTyp, Docs As DocumentReturnSelection, Optional CreatedBeforeDate As Date = Nothing)
        _ltTyp = List
        _drsDoc = Docs
        _CreatedBefore = CreatedBeforeDate
    End Sub

    ''' <summary>
    ''' With no arguments, Filter is -1 and column is None. A Filter list type therefore gets no
    ''' extra condition and returns the same rows as Default.
    ''' </summary>
    Public Function Load() As Boolean
        Return LoadList()
    End Function

    ''' <summary>
    ''' Filter is read only for the Filter list type combined with fk_tblDimensioningId, where it is
    ''' converted with CInt. For example, "12" becomes parameter 12. A non-numeric value throws
    ''' before the query runs, outside the error handler.
    ''' </summary>
    Public Function Load(Filter As Object, column As FilterColumn) As Boolean
        Return LoadList(Filter, column)
    End Function

    Private Function LoadList(Optional Filter As Object = -1, Optional column As FilterColumn = FilterColumn.None) As Boolean
        Dim w As New System.Text.StringBuilder
        Dim rv As Boolean = False
        ' The left joins keep documents that have no dimensioning or STS allocation entry, giving
        ' null DimensionComment and Description for them.
        w.Append("SELECT D.tblDocumentID, D.KTXT,D.MNR,D.[Document],D.Comment,D.Document2, D.Description3, D.Category, D.Message, D.CAD_DOCNR, D.CAD_Version,D.CAD_Revision, D.X,
                  D.Adjustment, D.Preview, D.PreviewThumb, D.Animation, D.StaticAnimation,D.Pict_CAD_A_1,D.Pict_CAD_A_2,D.Pict_CAD_S_1,D.Pict_CAD_S_2,D.Pict_CAD_G_1,
                  D.Pict_CAD_G_2, Pict_POD_Col,Pict_POD_SW, D.PDF, D.PDFOrig, D.PNGOrig, D.PNGDrawing,D.DXF, D.STL, D.STEP, D.STEPDIN4003, D.SAT, D.IK,D.Torque,D.SpindleSpeed,
                  D.Transmission,D.DirectionOfRotation,D.Pressure, D.Enabled,D.fk_tblDimensioningID, D.Dimension,DI.Comment as DimensionComment, D.STSGroup, D.STS1,
                  D.STS1Text, D.STS2, D.STS2Text, D.STS3, D.STS3Text, D.STS4, D.STS4Text, D.STS5, D.STS5Text, D.STS6, D.STS6Text, D.STS7, D.STS7Text, D.STS8, D.STS8Text,
                  D.STS9, D.STS9Text, D.STS10, D.STS10Text, D.STS11, D.STS11Text, D.STS12, D.STS12Text, D.STS13, D.STS13Text, D.STS14, D.STS14Text, D.STS15, D.STS15Text,
                  D.STS16, D.STS16Text, D.STS17, D.STS17Text, D.STS18, D.STS18Text, D.STS19, D.STS19Text, D.STS20, D.STS20Text,Gewicht,StandardPreis, D.Path,
                  D.FK_tblSTSAllocationID as STS_ID, SAC.Description,D.ToolDirection,D.Created,D.CreatedBy,D.Modified,D.ModifiedBy,D.PlmIdentity from tblDocument as D left 
                  outer join tblDimensioning as DI on D.FK_tblDimensioningID=DI.tblDimensioningID left outer join tblSTSAllocation as SAC on D.FK_tblSTSAllocationID=SAC.tblSTSAllocationID")

        ' Exactly one where clause is added for each list type, except Complete, which adds
        ' nothing and returns every document, enabled or not.
        Select Case _ltTyp
            Case ListTyp.Default
                w.Append(" where D.Enabled=1")
            Case ListTyp.Filter
                w.Append(" where D.Enabled=1")
            Case ListTyp.Allocated
                ' Allocated does not test Enabled, so disabled documents that belong to a category
                ' set are included.
                w.Append(" where D.tblDocumentID in (Select Document from tblKategorieSetDocument)")
            Case ListTyp.NotAllocated
                ' NotAllocated returns enabled documents that have no row in
                ' tblKategorieSetDocument at all.
                w.Append(" where  not exists (Select null from tblKategorieSetDocument ksd where ksd.Document = d.tblDocumentID  ) and D.Enabled=1 ")
            Case ListTyp.Disabled
                w.Append(" where D.Enabled=0")
            Case ListTyp.Complete
                w.Append("")
            Case ListTyp.FilterCreatedBefore
                w.Append(" where D.Enabled=1 and D.Created<=@CreatedBefore")
        End Select
        ' The extra condition starts with "and". That is valid because the Filter type always adds
        ' a where clause first.
        If _ltTyp = ListTyp.Filter Then
            Select Case column
                Case FilterColumn.fk_tblDimensioningId
                    w.Append(" and fk_tblDimensioningID=@fk_tblDimensioningID")
            End Select
        End If


        ' The sort is appended last, after any filter condition, so the SQL stays well formed.
        w.Append(" order by D.MNR")
        Using sqlconn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsToolList'")
            sqlconn.Open()
            If sqlconn.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Using sqlcom As New SqlCommand(w.ToString, sqlconn)
                ' Parameters are added by the same list type and column tests that added the
                ' placeholders above, which keeps the SQL text and the parameters in step.
                ' Changing one side without the other makes the query fail.
                Select Case _ltTyp
                    Case ListTyp.FilterCreatedBefore
                        sqlcom.Parameters.Add("CreatedBefore", SqlDbType.DateTime).Value = _CreatedBefore
                End Select
                If _ltTyp = ListTyp.Filter Then
                    Select Case column
                        Case FilterColumn.fk_tblDimensioningId
                            sqlcom.Parameters.Add("fk_tblDimensioningID", SqlDbType.Int).Value = CInt(Filter)
                    End Select
                End If
                Using sqlda As New SqlDataAdapter(sqlcom)
                    Try
                        ' The table is emptied inside the Try. If Fill then fails, the earlier
                        ' rows are already gone when False is returned.
                        _dtToolList.Rows.Clear()
                        sqlda.Fill(_dtToolList)

                    Catch ex As Exception
                        Dim de As New ErrorArgs
                        de.ClassName = "clsToolList"
                        de.FunctionName = "LoadList"
                        de.SystemException = ex
                        RaiseEvent ErrorOccurred(de)
                        ' The event is raised and False is returned. The Using blocks still
                        ' dispose the command, adapter and connection.
                        Return False
                    End Try
                End Using
            End Using
            sqlconn.Close()

            ' True is reached only after Fill succeeds.
            rv = True

        End Using

        Return rv
    End Function
    ''' <summary>
    ''' Runs a cross-database query over MMKatalog and dorveren, so both databases must be reachable
    ''' through the catalogue connection. Errors are passed to ErrorOccurred rather than shown in a
    ''' message box.
    ''' </summary>
    Public Function LoadResultTable() As Boolean
        Dim rv As Boolean = False
        Try
            Using sqlconn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection + ";Application Name='MMShared - clsToolList'")
                sqlconn.Open()
                If sqlconn.State <> ConnectionState.Open Then
                    ' A connection that is not open is reported through the event with a
                    ' predefined friendly error text, not through a message box as in LoadList.
                    Dim ea As New ErrorArgs("clsToolList", "LoadResultTable", ErrorArgsDefinitions.FriendlyErrorText.lngNoSQLConnection)
                    RaiseEvent ErrorOccurred(ea)

                    Return False
                End If

                ' The inner join on MNR keeps only numbers that exist in both databases. If
                ' several articles share an MNR, the document appears once for each of them. Each
                ' field is returned as a pair with the suffixes _Katalog and _DORVEREN for
                ' side-by-side comparison, although the two sources name the STS text columns
                ' differently.
                Using sqlcom As New SqlCommand("select k.tblDocumentID, k.MNR as MNR_Katalog, i.MNR as MNR_DORVEREN,i.STSGroup as STSGroup_DORVEREN,k.STSGroup as STSGroup_Katalog,k.KTXT as KTXT_Katalog, i.KTXT as KTXT_DORVEREN,
                                        k.STS1 as STS1_Katalog, i.STS1 as STS1_DORVEREN,
                                        k.STS1TEXT as STS1TEXT_Katalog, i.STS1_TEXT as STS1TEXT_DORVEREN,
                                        k.STS2 as STS2_Katalog, i.STS2 as STS2_DORVEREN,
                                        k.STS2TEXT as STS2TEXT_Katalog, i.STS2_TEXT as STS2TEXT_DORVEREN,
                                        k.STS3 as STS3_Katalog, i.STS3 as STS3_DORVEREN, k.STS3TEXT as STS3TEXT_Katalog, i.STS3_TEXT as STS3TEXT_DORVEREN,
                                        k.STS4 as STS4_Katalog, i.STS4 as STS4_DORVEREN, k.STS4TEXT as STS4TEXT_Katalog, i.STS4_TEXT as STS4TEXT_DORVEREN,
                                        k.STS5 as STS5_Katalog, i.STS5 as STS5_DORVEREN, k.STS5TEXT as STS5TEXT_Katalog, i.STS5_TEXT as STS5TEXT_DORVEREN,
                                        k.STS6 as STS6_Katalog, i.STS6 as STS6_DORVEREN, k.STS6TEXT as STS6TEXT_Katalog, i.STS6_TEXT as STS6TEXT_DORVEREN,
                                        k.STS7 as STS7_Katalog, i.STS7 as STS7_DORVEREN, k.STS7TEXT as STS7TEXT_Katalog, i.STS7_TEXT as STS7TEXT_DORVEREN,
                                        k.STS8 as STS8_Katalog, i.STS8 as STS8_DORVEREN, k.STS8TEXT as STS8TEXT_Katalog, i.STS8_TEXT as STS8TEXT_DORVEREN,
                                        k.STS9 as STS9_Katalog, i.STS9 as STS9_DORVEREN, k.STS9TEXT as STS9TEXT_Katalog, i.STS9_TEXT as STS9TEXT_DORVEREN,
                                        k.STS10 as STS10_Katalog, i.STS10 as STS10_DORVEREN, k.STS10TEXT as STS10TEXT_Katalog, i.STS10_TEXT as STS10TEXT_DORVEREN,
                                        k.STS11 as STS11_Katalog, i.STS11 as STS11_DORVEREN, k.STS11TEXT as STS11TEXT_Katalog, i.STS11_TEXT as STS11TEXT_DORVEREN,
                                        k.STS12 as STS12_Katalog, i.STS12 as STS12_DORVEREN, k.STS12TEXT as STS12TEXT_Katalog, i.STS12_TEXT as STS12TEXT_DORVEREN,
                                        k.STS13 as STS13_Katalog, i.STS13 as STS13_DORVEREN, k.STS13TEXT as STS13TEXT_Katalog, i.STS13_TEXT as STS13TEXT_DORVEREN,
                                        k.STS14 as STS14_Katalog, i.STS14 as STS14_DORVEREN, k.STS14TEXT as STS14TEXT_Katalog, i.STS14_TEXT as STS14TEXT_DORVEREN,
                                        k.STS15 as STS15_Katalog, i.STS15 as STS15_DORVEREN, k.STS15TEXT as STS15TEXT_Katalog, i.STS15_TEXT as STS15TEXT_DORVEREN,
                                        k.STS16 as STS16_Katalog, i.STS16 as STS16_DORVEREN, k.STS16TEXT as STS16TEXT_Katalog, i.STS16_TEXT as STS16TEXT_DORVEREN,
                                        k.STS17 as STS17_Katalog, i.STS17 as STS17_DORVEREN, k.STS17TEXT as STS17TEXT_Katalog, i.STS17_TEXT as STS17TEXT_DORVEREN,
                                        k.STS18 as STS18_Katalog, i.STS18 as STS18_DORVEREN, k.STS18TEXT as STS18TEXT_Katalog, i.STS18_TEXT as STS18TEXT_DORVEREN,
                                        k.STS19 as STS19_Katalog, i.STS19 as STS19_DORVEREN, k.STS19TEXT as STS19TEXT_Katalog, i.STS19_TEXT as STS19TEXT_DORVEREN,
                                        k.STS20 as STS20_Katalog, i.STS20 as STS20_DORVEREN, k.STS20TEXT as STS20TEXT_Katalog, i.STS20_TEXT as STS20TEXT_DORVEREN,
                                        k.Gewicht as Gewicht_Katalog, i.Gewicht as Gewicht_DORVEREN, k.StandardPreis as StandardPreis_Katalog, i.StandardPreis as StandardPreis_DORVEREN 
                                        from MMKatalog.dbo.tblDocument as k inner join dorveren.dbo.tblArtikel as i  on k.MNR = i.MNR ", sqlconn)
                    Using sqlda As New SqlDataAdapter(sqlcom)
                        ' The result table is emptied before Fill, so only the latest comparison
                        ' remains.
                        _tblResult.Rows.Clear()
                        sqlda.Fill(_tblResult)
                        rv = True
                    End Using
                End Using
                sqlconn.Close()
            End Using

        Catch ex As Exception
            ' The Try also covers Open and command creation, so connection errors are raised
            ' through the event instead of reaching the caller, and False is returned.
            Dim de As New ErrorArgs
            de.ClassName = "clsToolList"
            de.FunctionName = "LoadResultTable"
            de.SystemException = ex
            RaiseEvent ErrorOccurred(de)
        End Try
        Return rv
    End Function
    Public Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        ' The list type goes back to Default, so a later Load returns enabled documents whatever
        ' type was passed to the constructor.
        _ltTyp = ListTyp.Default
        _dtToolList.Rows.Clear()
        _tblResult.Rows.Clear()

    End Sub
End Class
