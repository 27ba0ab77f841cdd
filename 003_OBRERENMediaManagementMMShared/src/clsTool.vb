' Loads, creates and refreshes one tool document, a row of tblDocument in the catalog database
' keyed by _iID, together with the files attached to it through _Files. The public constructors
' that take an ID or MNR, and both Load overloads, settle _iID (directly or through GetIdForMNR)
' and call LoadFromDatabase, reporting a failed load only by message box. AddNew inserts the row
' and then runs a fixed chain: file list, Dorveren STS, CAD export import, file-buffer import,
' SolidToDo reset, parameter transfer, WriteToDatabase and a what's-new entry.
' UpdateFromFileBuffer moves buffered files into _Files and uses flags set from the rows it
' imported to decide whether 3D pictures or drawing derivatives must be regenerated. Errors from
' the base class and the file buffer are passed on through the instance event ErrorOc and the
' shared event ErrorOccurred.
Imports System.IO
Imports OBREREN.Global.Enums
Imports System.Drawing.Imaging
Imports OBREREN.MediaManagement.MMShared.tool
Imports OBREREN.MediaManagement.MMShared.tool.params
Imports OBREREN.Global.ToolBox.GlobalEnums.PDFDefinitions
Imports OBREREN.Global.ToolBox.Dorveren.Artikel.dsArtikel
Imports OBREREN.Global.ToolBox
Imports System.Data.SqlClient

Partial Public Class clsTool
    Inherits clsToolBase

    ''' <summary>
    ''' Raised by HandleBaseClassError with this object as sender; each public constructor wires the
    ''' base class's ErrorOc to it right after MyBase.new.
    ''' </summary>
    Public Event ErrorOc As EventHandler(Of clsErrorOc)
    ''' <summary>
    ''' Returned by DorverenLiveToolSTS only after RefreshLiveToolSTS(False) has run, so callers
    ''' never read it without that refresh being called first.
    ''' </summary>
    Dim dtToolSTS As New tblArtikelDataTable
    ''' <summary>
    ''' Exposed as is by ToolDataSet; nothing in this class fills it.
    ''' </summary>
    Dim dtToolDataSet As New DataTable
    ''' <summary>
    ''' Shared, so one Dorveren connection object serves all instances.
    ''' </summary>
    Private Shared _clsDorverenArtikel As New OBREREN.Global.ToolBox.Dorveren.Artikel.DorverenArtikel(OBREREN.Global.ToolBox.Dorveren.DorverenDefinition.Company.OBREREN, AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection)

    ''' <summary>
    ''' Fehlermeldungen, die nicht in try catch Anweisungen angezeigt werden können.
    ''' </summary>
    ''' <param name="ErrorArgs"></param>
    ''' <remarks></remarks>
    Public Shared Event ErrorOccurred As ErrorOccurredEventHandler

    ''' <summary>
    ''' Created lazily by FileBuffer, but UpdateFromFileBuffer replaces it with a new instance on
    ''' every call, so a reference taken from FileBuffer earlier can differ from the one this object
    ''' uses afterwards.
    ''' </summary>
    Private _clsToolFileBuffer As tool.files.clsToolFileBuffer
    Private _iPlmIdentity As Integer

    ''' <summary>
    ''' Private, so code outside the class cannot create an instance without a theme and a language
    ''' code.
    ''' </summary>
    Private Sub New()
    End Sub

    Public ReadOnly Property FileBuffer() As tool.files.clsToolFileBuffer
        Get
            If IsNothing(_clsToolFileBuffer) Then _clsToolFileBuffer = New tool.files.clsToolFileBuffer
            Return _clsToolFileBuffer
        End Get
    End Property

    Public ReadOnly Property ToolDataSet() As DataTable
        Get
            Return dtToolDataSet
        End Get
    End Property

    ''' <summary>
    ''' Every read calls RefreshLiveToolSTS(False) before returning the table, so reading it
    ''' repeatedly repeats that refresh each time.
    ''' </summary>
    Public ReadOnly Property DorverenLiveToolSTS() As tblArtikelDataTable
        Get
            RefreshLiveToolSTS(False)
            Return dtToolSTS
        End Get
    End Property

    ''' <summary>
    ''' Zuweisung und zurückgabe des Teilestammidentschlüssels
    ''' </summary>
    ''' <value>Teilestammidentschlüssel/Artikelidentschlüssel</value>
    ''' <returns>Teilestammidentschlüssel/Artikelidentschlüssel</returns>
    ''' <remarks></remarks>
    Public Property PlmIdentity() As Integer
        Get
            ' Only the in-memory field; tblDocument.PlmIdentity is written to the database by
            ' SetPlmIdenty, not by this setter.
            Return _iPlmIdentity
        End Get
        Set(Value As Integer)
            _iPlmIdentity = Value
        End Set
    End Property

    ''' <summary>
    ''' The cls argument is ignored; the error is re-raised with Me as sender, so subscribers see
    ''' this object rather than the base part that raised it.
    ''' </summary>
    Private Sub HandleBaseClassError(ByVal cls As Object, ByVal ErrObj As clsErrorOc)

        RaiseEvent ErrorOc(Me, ErrObj)

    End Sub

    ''' <summary>
    ''' Because ErrorOccurred is Shared, a subscriber receives errors from every clsTool instance,
    ''' both those coming from the base class and those from the file buffer wired up in
    ''' UpdateFromFileBuffer.
    ''' </summary>
    Private Sub HandleErrorOccurred(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs) Handles MyBase.ErrorOccurred
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub

    ''' <summary>
    ''' Returns True only when exactly one row was updated; a missing record (zero rows), a
    ''' connection that is not open or any exception all yield False, and the failures raise
    ''' ErrorOccurred instead of throwing to the caller.
    ''' </summary>
    Private Function SetPlmIdenty(ByVal PlmIdentity As Integer) As Boolean

        ' Set first so that Exit Function on the connection check and a caught exception both
        ' leave the result False.
        SetPlmIdenty = False

        Try
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolComplete'")
                Conn.Open()

                If Conn.State <> ConnectionState.Open Then
                    ' Keine Verbindung zur SQL-Datenbank
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolComplete", "SetPlmIdenty", "Update fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))
                    Exit Function
                End If

                'Update tblToolFile
                Using SqlCommand As SqlClient.SqlCommand = _
                New SqlClient.SqlCommand("Update tblDocument Set PlmIdentity=@PlmIdentity where tblDocumentID=@ID" _
                                      , Conn)

                    With SqlCommand
                        .Parameters.Add("ID", SqlDbType.Int).Value = _iID
                        ' The stored value is the PlmIdentity argument, and the record is
                        ' chosen by _iID.
                        .Parameters.Add("PlmIdentity", SqlDbType.Int).Value = PlmIdentity
                    End With

                    ' ExecuteNonQuery returns the affected row count: an existing tblDocumentID
                    ' gives 1 and True, an unknown one gives 0 and leaves the result False.
                    If SqlCommand.ExecuteNonQuery = 1 Then
                        SetPlmIdenty = True
                    End If
                End Using
                Conn.Close()
            End Using
        Catch ex As Exception
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolComplete", "SetPlmIdenty", ex, "Update fehlgeschlagen."))
        End Try
    End Function

    ''' <summary>
    ''' Builds an object without a record: unlike the other public constructors it neither sets _iID
    ''' nor calls LoadFromDatabase.
    ''' </summary>
    Public Sub New(ByVal theme As String, ByVal LanguageCode As String)
        MyBase.new(theme, LanguageCode)
        ' Attached after MyBase.new returns, so errors raised during the base constructor are not
        ' forwarded through ErrorOc.
        AddHandler MyBase.ErrorOc, AddressOf HandleBaseClassError
        _Theme = theme
        _strLanguageCode = LanguageCode
        _strErr = ""
    End Sub

    ''' <summary>
    ''' Loads at once; a failed load shows a message box, but the object is still constructed with
    ''' _iID set to the given ID.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Theme As String, ByVal LanguageCode As String)
        MyBase.new(ID, Theme, LanguageCode)
        AddHandler MyBase.ErrorOc, AddressOf HandleBaseClassError
        _Theme = Theme
        _strLanguageCode = LanguageCode
        _strErr = ""
        _iID = ID
        Dim bLoad As Boolean
        bLoad = LoadFromDatabase(False)
        If Not bLoad Then
            MessageBox.Show("ID: " & ID & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Resolves the ID from the MNR through GetIdForMNR and loads that record; as with the ID
    ''' constructor, failure is shown only by a message box.
    ''' </summary>
    Public Sub New(ByVal MNR As String, ByVal Theme As String, ByVal LanguageCode As String)
        MyBase.new(MNR, Theme, LanguageCode)
        AddHandler MyBase.ErrorOc, AddressOf HandleBaseClassError
        _strErr = ""
        _Theme = Theme
        _strLanguageCode = LanguageCode
        _iID = GetIdForMNR(MNR)
        Dim bLoad As Boolean
        bLoad = LoadFromDatabase(False)
        If Not bLoad Then
            MessageBox.Show("MNR: " & MNR & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Resets _strErr and overwrites _iID before loading, then returns the load result in addition
    ''' to the message box, unlike the constructors.
    ''' </summary>
    Public Overrides Function Load(ByVal ID As Integer) As Boolean
        _strErr = ""
        _iID = ID
        Dim bLoad As Boolean
        bLoad = LoadFromDatabase(False)
        If Not bLoad Then
            MessageBox.Show("ID: " & ID & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return bLoad
    End Function

    ''' <summary>
    ''' Same as the ID overload except that _iID comes from GetIdForMNR(MNR).
    ''' </summary>
    Public Overrides Function Load(ByVal MNR As String) As Boolean
        _strErr = ""
        _iID = GetIdForMNR(MNR)
        Dim bLoad As Boolean

        bLoad = LoadFromDatabase(False)

        If Not bLoad Then
            MessageBox.Show("MNR: " & MNR & " konnte nicht aus der Datenbank geladen werden.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Return bLoad
    End Function

    ''' <summary>
    ''' Returns True only when the insert yields a non-zero identity; a duplicate MNR or a
    ''' connection that is not open returns False after a message box, and nothing is inserted in
    ''' either case.
    ''' </summary>
    Public Function AddNew(ByVal MNR As String, ByVal Enabled As Boolean) As Boolean
        _strErr = ""
        If ToolExists(MNR) Then
            MessageBox.Show("Es existiert bereits ein Werkzeug mit der angegebenen MNR." & vbCrLf & "MNR: " & MNR _
                            , "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Nothing converted to Boolean is False, so this is a plain False result.
            Return Nothing
        Else
            Using Conn As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
                Conn.Open()

                If Conn.State <> ConnectionState.Open Then
                    ' Keine Verbindung zur SQL-Datenbank
                    MessageBox.Show("Keine Verbindung zur SQL-Katalog Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return Nothing
                End If

                ' tblTool -> ID vergeben, dadurch wird neuer Datensatz angelegt !
                Using SqlCommand As SqlClient.SqlCommand = _
                New SqlClient.SqlCommand("Insert into tblDocument (MNR,Category) VALUES (@MNR,@Category); Select Scope_identity()" _
                                      , Conn)

                    With SqlCommand
                        .Parameters.Add("MNR", SqlDbType.NVarChar).Value = MNR
                        ' ToString on the enum stores the member name, so every tool created here
                        ' gets the category text of Massblatt.
                        .Parameters.Add("Category", SqlDbType.NVarChar).Value = clsToolBase.EnumDocumentType.Massblatt.ToString
                    End With

                    ' Scope_identity() in the same batch returns the ID of the row just inserted,
                    ' converted implicitly to Integer for _iID.
                    _iID = SqlCommand.ExecuteScalar()

                    ' With a zero ID none of the follow-up steps run and the function result stays
                    ' False.
                    If _iID <> 0 Then
                        AddNew = True
                        ' Set before the follow-up steps because UpdateCADFiles builds its
                        ' export-folder search pattern from strMNR.
                        strMNR = MNR


                        'Create File object
                        _Files = New tool.files.clsToolFile(_Theme)

                        'Load File list (in case the object has been used more than once - Clear list)
                        If _Files.LoadList(_iID) Then

                            'Update DorverenSTS
                            DorverenSTSUpdate(False)

                            '3D-Datei,STEP und PDF
                            UpdateCADFiles()

                        End If

                        'Upload aus dem FileBuffer mit Dimension
                        UpdateFromFileBuffer(MNR, "", "")

                        'Reset SolidToDos
                        clsSolidToDoDataRecord.AddNew(KTXT, MNR, CAD_DocNr, -1)

                        'Parameter Datenübernahme durchführen
                        Dim _clsParamsBuffer As New tool.params.clsParamsBuffer
                        ' The parameter buffer is loaded for the new MNR and Datenuebernahme
                        ' applied before WriteToDatabase(Enabled), so the write that follows
                        ' includes whatever the transfer changed.
                        _clsParamsBuffer.LoadList(MNR)
                        _clsParamsBuffer.Datenuebernahme()

                        'retrieve to be able to set fkPLM
                        WriteToDatabase(Enabled)

                        'update catalog what's new last week and last
                        clsCatalogWhatsNew.Add("", clsCatalogWhatsNew.Type.NewTool, _iID)
                    End If
                End Using

                Conn.Close()
            End Using
        End If
    End Function

#Region " - Die nachfolgende Funktionalität ist ersetzt bzw. im Bulk gesammelt"

    ''' <summary>
    ''' Returns the UpdateDimension result whether or not Save runs here; Save runs only when
    ''' RefreshSTSAllocation(False) succeeds, and since UpdateDimension already calls Save on
    ''' success, Save can run twice.
    ''' </summary>
    Public Function UpdateNewDimension() As Boolean
        Dim bReturn As Boolean
        bReturn = UpdateDimension()

        If RefreshSTSAllocation(False) Then
            Save()

        End If
        Return bReturn

    End Function

    ''' <summary>
    ''' Reads the first line of CADDimensionFolder\&lt;strMNR&gt;.csv: field 0 is the dimensioning
    ''' ID stored in FK_tblDimensioningID, and the remaining fields form Dimension. For example "17;
    ''' A ;;B" gives DID 17 and Dimension "A;B". Returns False when the file is missing or field 0
    ''' is blank, and deletes the file only after a successful update.
    ''' </summary>
    <Obsolete>
    Private Function UpdateDimension() As Boolean
        Dim InspectionFile As FileInfo
        InspectionFile = New FileInfo(AppSettings.NativSettingsObject.CADDimensionFolder & "\" & strMNR & ".csv")

        UpdateDimension = False

        ' Open file
        If InspectionFile.Exists Then
            ' Open connection
            Using Conn As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsTool'")
                Conn.Open()

                'Update tblTool
                Dim SqlCommand As SqlClient.SqlCommand = _
                New SqlClient.SqlCommand("Update tblDocument Set Dimension=@Dimension,FK_tblDimensioningID=@DID where tblDocumentID=@ToolID" _
                                      , Conn)


                Dim InspectionObject As System.IO.StreamReader
                Dim strValues() As String
                InspectionObject = New System.IO.StreamReader(InspectionFile.FullName, System.Text.Encoding.ASCII)
                ' ReadLine returns Nothing on an empty file; the If turns that into "", which
                ' splits into one empty field and so reaches the blank-ID check below.
                strValues = If(InspectionObject.ReadLine, "").Split(CChar(";"))
                InspectionObject.Close()

                ' leere Dimension ID = leere Dimensionszeichnung
                If strValues(0).Trim = "" Then
                    ' Returns False and leaves the CSV in place.
                    MessageBox.Show("MNR: " & strMNR & vbCrLf & "leere Dimensioning ID")
                    Exit Function
                End If

                ' Dimension zusammenbauen  //  ohne zugeordnete Kunden
                strDimension = ""
                ' Starts at 1 because field 0 is the ID; blank fields are skipped so no empty
                ' segments are joined.
                For i = 1 To strValues.Length - 1
                    If strValues(i).Trim <> "" Then
                        strDimension &= strValues(i).Trim & ";"
                    End If
                Next
                ' Drops the trailing ";" added after the last field.
                If strDimension <> "" Then strDimension = strDimension.Remove(strDimension.Length - 1, 1)
                ' Applied after joining and case-sensitive, so "A;ersatz;B" becomes "A;;B" and
                ' "Ersatz" is kept.
                strDimension = strDimension.Replace("ersatz", "")

                With SqlCommand
                    .Parameters.Add("Dimension", SqlDbType.NVarChar)
                    .Parameters.Add("ToolID", SqlDbType.Int)
                    .Parameters.Add("DID", SqlDbType.Int)

                    .Parameters("Dimension").Value = strDimension
                    .Parameters("ToolID").Value = _iID
                    .Parameters("DID").Value = CInt(strValues(0))
                End With

                Try
                    ' The CSV is deleted only after the update and Save succeed; if either throws,
                    ' the message box is shown, the file stays and the result remains False.
                    SqlCommand.ExecuteNonQuery()
                    UpdateDimension = True
                    Save()
                    InspectionFile.Delete()
                    InspectionFile = Nothing
                Catch ex As Exception
                    MessageBox.Show("MNR: " & strMNR & vbCrLf & "Dimensioning ID: " & strValues(0) & vbCrLf & ex.Message)
                End Try

                Conn.Close()

            End Using

        End If

    End Function

    ''' <summary>
    ''' Returns whatever UpdateCADFiles returns.
    ''' </summary>
    <Obsolete>
    Public Function UpdateFilesNewCADFiles() As Boolean
        Return UpdateCADFiles()
    End Function

    ''' <summary>
    ''' Imports every ExportFolder\PDF\&lt;strMNR&gt;_*.pdf after SortFilesByDate has ordered them,
    ''' together with the PNG and DXF of the same base name from the sibling folders. Each name must
    ''' split on "_" into at least three parts: [1] becomes the CAD document number and [2] the CAD
    ''' version. Source files go to the recycle bin afterwards, and the result is always True.
    ''' </summary>
    <Obsolete>
    Private Function UpdateCADFiles() As Boolean
        'Reads jpg, dxf and pdf  file to RAM and write it to database table tblTool file.
        Dim bReturn As Boolean = False
        Dim DXFFile As FileInfo
        Dim PNGFile As FileInfo
        Dim ExportDir As New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder & "\PDF\")
        ' The array is sized from one folder scan and filled from a second scan with the same
        ' pattern. The pattern MNR & "_*.pdf" matches only PDFs whose name starts with the
        ' MNR followed by "_".
        Dim arrAllFiles(My.Computer.FileSystem.GetFiles(AppSettings.NativSettingsObject.ExportFolder & "\PDF\", FileIO.SearchOption.SearchTopLevelOnly, strMNR & "_*.pdf").Count - 1) As String
        Dim strValues() As String
        Dim strFilename As String
        Dim FileInfo As FileInfo
        Dim OToDoDrawing As New clsDrawingToDoDataRecord

        My.Computer.FileSystem.GetFiles(AppSettings.NativSettingsObject.ExportFolder & "\PDF\", FileIO.SearchOption.SearchTopLevelOnly, strMNR & "_*.pdf").CopyTo(arrAllFiles, 0)
        SortFilesByDate(arrAllFiles, clsToolBase.EnumFileAttributes.CreationTime, False)

        For Each s In arrAllFiles

            'PDF to PNG
            FileInfo = New FileInfo(s)
            With FileInfo.Name
                ' Removes the last four characters, the ".pdf" extension, leaving the base name
                ' shared by the PDF, PNG and DXF.
                strFilename = .Substring(0, .Length - 4)
            End With
            strValues = strFilename.Split(CChar("_"))

            DXFFile = New FileInfo(AppSettings.NativSettingsObject.ExportFolder & "\DXF\" & "\" & strFilename & ".DXF")
            PNGFile = New FileInfo(AppSettings.NativSettingsObject.ExportFolder & "\PNG\" & "\" & strFilename & ".PNG")

            ' An empty version part is ignored; "-" is taken only when no version is set yet; any
            ' other value replaces the current one only if it is larger as a string, so "B" beats
            ' "A" but "10" does not beat "9".
            Select Case strValues(2)
                Case ""
                Case "-"
                    If strCad_Version = "" Then
                        SetCADVersion(strValues(2))
                    End If
                Case Else
                    ' check CAD_Version
                    If strCad_Version < strValues(2) Then SetCADVersion(strValues(2))
            End Select

            ' Called before and after each file so temporary files from one PDF do not carry over
            ' to the next.
            ClearTemp()

            'existiert ein PDF - wird angenommen, dass auch ein PNG vorhanden ist. So ist der Prozess vorgesehen: Inventor-Standard-Export
            'liefert immer ein PNG aus Inventor sowie Inventor exportiert aus der IDW die 2D Datei.
            ' Prepare PDF - PNG - add to _clsToolFiles
            _Files.AddPDFOrig(FileInfo.FullName, clsDocument.enumThemeTypes.notThemeable.ToString)

            ' Only with a PNG are the derived images built from FilePNGOrig; LoadList runs before
            ' AddPDF because AddPDF reads .FilePNG_PDF.
            If PNGFile.Exists Then

                With _Files

                    ' PNG add to base object
                    .AddPNGOrig(PNGFile.FullName, clsDocument.enumThemeTypes.notThemeable.ToString)

                    ' Names come from the original PNG: "X_orig" gives "X_PDF" here, "X_Preview"
                    ' and "X_PreviewThumb" below, and AddPDF later strips "_PDF" back to "X".
                    .AddPNG_PDF(PrepPNG_PDF(.FilePNGOrig.FileStream) _
                               , .FilePNGOrig.Name.Replace("_orig", "_PDF") _
                               , .FilePNGOrig.Extension _
                               , clsDocument.enumThemeTypes.notThemeable.ToString)

                    ' Preview PNG add to base object
                    .AddPreview(PrepPNGPreview(.FilePNGOrig.FileStream) _
                               , .FilePNGOrig.Name.Replace("_orig", "_Preview") _
                               , .FilePNGOrig.Extension _
                               , clsDocument.enumThemeTypes.notThemeable.ToString)

                    ' Preview Thumb PNG add to base object
                    .AddPreview_Thumb(PrepPNGThumb(.FilePNGOrig.FileStream) _
                               , .FilePNGOrig.Name.Replace("_orig", "_PreviewThumb") _
                               , .FilePNGOrig.Extension _
                               , clsDocument.enumThemeTypes.notThemeable.ToString)

                    ' load file list
                    .LoadList(_iID)

                    ' add "young" PDF (= PDF NEW)
                    .AddPDF(PrepPDF(.FilePNG_PDF.FileStream) _
                                  , .FilePNG_PDF.Name.Replace("_PDF", "") _
                                  , ".PDF" _
                                  , clsDocument.enumThemeTypes.notThemeable.ToString)

                    ' remove ToDo Entry
                    If clsDrawingToDoDataRecord.CeckExists(strMNR) Then
                        OToDoDrawing.Load(strMNR)
                        OToDoDrawing.Delete()
                    End If
                End With
            Else
                ' Neu hinzugefügt: vielleicht ist in dem Ordner nur eine PDF -> wenn ungültige Datei -> nichts passiert -> ToDo auslösen
                If Not clsDrawingToDoDataRecord.CeckExists(strMNR) Then
                    clsDrawingToDoDataRecord.AddNew(strKTXT, strMNR, strCAD_DocNr)
                End If
                MsgBox("Keine PNG zu Werkzeug " & strMNR & " vorhanden.")
            End If

            ' Extract DXF to gzip to add to base object
            If DXFFile.Exists Then
                ' The DXF is stored gzipped through ZipFileTmp, with strKTXT passed along.
                _Files.AddDxf(ZipFileTmp(DXFFile.FullName, strKTXT), clsDocument.enumThemeTypes.notThemeable.ToString)
            Else
                MsgBox("Keine DXF zu Werkzeug " & strMNR & " vorhanden.")
            End If

            SetCADDocNumber(strValues(1))

            ClearTemp()

            ' FileInfo caches Exists from when it was created, so Refresh is needed before
            ' deciding what to delete; deletions go to the recycle bin rather than being
            ' permanent.
            FileInfo.Refresh()
            PNGFile.Refresh()
            DXFFile.Refresh()

            If FileInfo.Exists Then
                My.Computer.FileSystem.DeleteFile(FileInfo.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End If
            If PNGFile.Exists Then
                My.Computer.FileSystem.DeleteFile(PNGFile.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End If
            If DXFFile.Exists Then
                My.Computer.FileSystem.DeleteFile(DXFFile.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End If

        Next

        ' Final reload so _Files reflects everything added in the loop, including the case of no
        ' matching PDFs.
        _Files.LoadList(_iID)

        bReturn = True


        Return bReturn
    End Function

#End Region

    ''' <summary>
    ''' Rebuilds all drawing derivatives from the stored original PDF: its first page rendered to
    ''' PNG, then the PDF-sized PNG, preview, thumbnail and new PDF, the same chain as in
    ''' UpdateCADFiles. The Replace on ".PDF" is case-sensitive, so a name ending in ".pdf" is kept
    ''' unchanged. Always returns True.
    ''' </summary>
    Private Function RefreshCADFiles() As Boolean

        Dim bReturn As Boolean = False

        Dim OToDoDrawing As New clsDrawingToDoDataRecord

        'Prepare PNG_Orig - PDF - add to _clsToolFiles
        With _Files

            ' PDF to PNG
            .AddPNGOrig(PDFtoPNG(New Xfinium.Pdf.PdfFixedDocument(.FilePDFOrig.FileStream)) _
                        , .FilePDFOrig.Name.Replace(".PDF", ".PNG") _
                        , ".PNG" _
                        , clsDocument.enumThemeTypes.notThemeable.ToString)

            ' load file list
            .LoadList(_iID)

            ' add PNG - PDF
            .AddPNG_PDF(PrepPNG_PDF(.FilePNGOrig.FileStream) _
                       , .FilePNGOrig.Name.Replace("_orig", "_PDF") _
                       , .FilePNGOrig.Extension _
                       , clsDocument.enumThemeTypes.notThemeable.ToString)

            ' Preview PNG add to base object
            .AddPreview(PrepPNGPreview(.FilePNGOrig.FileStream) _
                        , .FilePNGOrig.Name.Replace("_orig", "_Preview") _
                        , .FilePNGOrig.Extension _
                        , clsDocument.enumThemeTypes.notThemeable.ToString)

            ' Preview Thumb PNG add to base object
            .AddPreview_Thumb(PrepPNGThumb(.FilePNGOrig.FileStream) _
                        , .FilePNGOrig.Name.Replace("_orig", "_PreviewThumb") _
                        , .FilePNGOrig.Extension _
                        , clsDocument.enumThemeTypes.notThemeable.ToString)

            ' load file list
            .LoadList(_iID)

            ' add "young" PDF (= PDF NEW)
            .AddPDF(PrepPDF(.FilePNG_PDF.FileStream) _
                          , .FilePNG_PDF.Name.Replace("_PDF", "") _
                          , ".PDF" _
                          , clsDocument.enumThemeTypes.notThemeable.ToString)

            ' remove ToDo Entry
            If clsDrawingToDoDataRecord.CeckExists(strMNR) Then
                OToDoDrawing.Load(strMNR)
                OToDoDrawing.Delete()
            End If

        End With

        _Files.LoadList(_iID)

        bReturn = True

        Return bReturn
    End Function

    Private Function PDFtoPNG(ByVal PDF As Xfinium.Pdf.PdfFixedDocument) As MemoryStream
        ' Only the first page is rendered; a document without pages fails here.
        Dim _PageRenderer As New Xfinium.Pdf.Rendering.PdfPageRenderer(PDF.Pages.Item(0))
        Dim _PDFEngineSettings As New Xfinium.Pdf.Rendering.PdfRendererSettings(400, 400)
        ' The grayscale byte surface makes the PNG grayscale regardless of the colours in the PDF.
        _PDFEngineSettings.RenderingSurface = New Xfinium.Pdf.Rendering.RenderingSurfaces.PdfGrayscaleByteRenderingSurface(10000, 10000)
        Dim ms As New MemoryStream
        _PageRenderer.ConvertPageToImage(ms, Xfinium.Pdf.Rendering.PdfPageImageFormat.PNG, _PDFEngineSettings)
        Return ms
    End Function

    '''<summary>
    ''' Lesen des gesamten Tool-Dateibuffers und einpflegen der gefundenen Dateien
    ''' Prüfendes Einpflegen der Original-PDF 
    ''' </summary>
    ''' <param name="MNR">Manufacturernumber</param>
    ''' <param name="Revision">Revisionsindex</param>
    ''' <param name="Version">ggf. Versionskennzeichner</param>       
    ''' <remarks>Der Filebuffer wird auf die FileBufferID ab geräumt</remarks>
    Public Function UpdateFromFileBuffer(ByVal MNR As String, ByVal Revision As String, ByVal Version As String) As Integer
        ' Result is the number of buffer rows moved into _Files: 0 when the buffer has nothing for
        ' this MNR/Revision/Version, -1 after an exception.
        UpdateFromFileBuffer = 0

        Try
            ' A fresh buffer each call, so rows loaded by earlier calls are not reused.
            _clsToolFileBuffer = New tool.files.clsToolFileBuffer

            ' These flags record only what this call imported; files added in earlier calls never
            ' count toward the checks after the loop.
            Dim _b3DStartvorgabeInventorExist As Boolean = False
            Dim _b3DStartvorgabeSolidEdgeExist As Boolean = False
            Dim _b3DStartvorgabeSolidworksExist As Boolean = False
            Dim _b3DPresentationExist As Boolean = False
            Dim _bCADDrawingExist As Boolean = False

            ' Lets buffer errors reach the shared ErrorOccurred; the handler is removed at the end
            ' and in the Catch, so handlers do not pile up across calls.
            AddHandler _clsToolFileBuffer.ErrorOccurred, AddressOf HandleErrorOccurred

            If _clsToolFileBuffer.Load(MNR, Revision, Version) Then

                ' Theme
                Dim clsTheme As New clsThemeBase

                ' FileBuffer
                Dim BaseObj As New tool.files.clsToolFileBufferBase

                For Each BufferRow As tool.files.dsFiles.tblToolFileBufferRow In _clsToolFileBuffer.tblToolFileBuffer

                    ' create Theme Object from returned ID from filename
                    clsTheme.Clear()
                    ' A row whose theme cannot be resolved is reported and skipped, and it stays
                    ' in the buffer table.
                    If Not clsTheme.Load(BufferRow.fk_tblThemeID) Then
                        ' unkown Theme typ
                        RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolComplete", "UpdateFromFileBuffer", "Die Theme ID: " & BufferRow.fk_tblThemeID & " der File: " & BufferRow.Name & vbCrLf & "Konnte nicht zu einem Themename aufgelößt werden. " & vbCrLf & "Datei wird übersprungen."))
                        Continue For
                    End If

                    ' FileClass and SubFileClass are Short enums, whose GetHashCode is not their value (13
                    ' hashes to &HD000D), so the buffer row's classes are compared with the members themselves.
                    ' delete existing drawing
                    If _Files.DocTyp = EnumDocumentType.Massblatt.GetHashCode Then
                        ' For a Massblatt document, a Graphic/CADDrawing row is deleted from the
                        ' buffer table before its file is handed to _Files.
                        If BufferRow.FileClass = tool.files.clsDefinition.FileClass.Graphic _
                        AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.CADDrawing Then
                            BaseObj.Delete(BufferRow.tblToolFileBufferID)
                        End If
                    End If

                    ' handover files from buffer to _clsToolFile
                    If _Files.Add(BufferRow.File _
                                                                 , BufferRow.Name _
                                                                 , _iID _
                                                                 , BufferRow.Extension _
                                                                 , DirectCast([Enum].ToObject(GetType(OBREREN.Global.Enums.Definitions.Enums.DocTyp), BufferRow.DocTyp), OBREREN.Global.Enums.Definitions.Enums.DocTyp) _
                                                                 , DirectCast([Enum].ToObject(GetType(tool.files.clsDefinition.FileClass), BufferRow.FileClass), tool.files.clsDefinition.FileClass) _
                                                                 , DirectCast([Enum].ToObject(GetType(tool.files.clsDefinition.SubFileClass), BufferRow.FileSubClass), tool.files.clsDefinition.SubFileClass) _
                                                                 , clsTheme.Name _
                                                                 , BufferRow.RevPflicht _
                                                                 , BufferRow.GZipCompressed) > -1 Then

                        ' if new record added - delete from record buffer table
                        If BaseObj.Delete(BufferRow.tblToolFileBufferID) Then
                            ' Counted only when _Files.Add returned an index above -1 and the
                            ' buffer row was deleted, so a row that was added but is still in the
                            ' buffer is not counted.
                            UpdateFromFileBuffer += 1

                            ' Prüfung der Dateierstellung eines konsistenten Startvorgabesatz
                            If BufferRow.DocTyp = EnumDocumentType.TM_3DStartvorgabe.GetHashCode AndAlso BufferRow.FileClass = tool.files.clsDefinition.FileClass.CADPresentation AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.Autodesk_Inventor Then
                                _b3DStartvorgabeInventorExist = True
                            End If

                            If BufferRow.DocTyp = EnumDocumentType.TM_3DStartvorgabe.GetHashCode AndAlso BufferRow.FileClass = tool.files.clsDefinition.FileClass.CADPresentation AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.Dassault_Solid_Edge Then
                                _b3DStartvorgabeSolidEdgeExist = True
                            End If

                            If BufferRow.DocTyp = EnumDocumentType.TM_3DStartvorgabe.GetHashCode AndAlso BufferRow.FileClass = tool.files.clsDefinition.FileClass.CADPresentation AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.Dassault_Solidworks Then
                                _b3DStartvorgabeSolidworksExist = True
                            End If

                            ' Prüfung der Dateierstellung eines konsistenten 3D-Presentation-Satz
                            If BufferRow.DocTyp = EnumDocumentType.TM_3DStartvorgabe.GetHashCode AndAlso BufferRow.FileClass = tool.files.clsDefinition.FileClass.CADPresentation AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.Step_File Then
                                _b3DPresentationExist = True
                            End If

                            ' Prüfung der Dateierstellung eines konsistenten CADDrawing-Satz
                            If BufferRow.DocTyp = EnumDocumentType.TM_Werkzeugstamm.GetHashCode AndAlso BufferRow.FileClass = tool.files.clsDefinition.FileClass.Graphic AndAlso BufferRow.FileSubClass = tool.files.clsDefinition.SubFileClass.CADDrawing Then
                                ' The drawing flag requires DocTyp TM_Werkzeugstamm with
                                ' Graphic/CADDrawing.
                                _bCADDrawingExist = True
                            End If

                        End If
                    End If
                Next

            End If

            ' update internal Files object
            _Files.LoadList(_iID)

            ' delete ToDo
            If _b3DStartvorgabeInventorExist AndAlso _b3DStartvorgabeSolidEdgeExist AndAlso _b3DStartvorgabeSolidworksExist AndAlso _b3DPresentationExist Then

                ' Runs only when all four 3D flags were set in this same call; the SolidToDo for
                ' the MNR is then deleted if one can be loaded.
                Refresh3DPictures()

                Dim OToDo As New clsSolidToDoDataRecord()
                If OToDo.Load(MNR) Then
                    OToDo.Delete()
                End If

            End If

            ' refresh and delete ToDo Drawing
            If _bCADDrawingExist Then
                RefreshCADFiles()
            End If

            ' Reloaded again because Refresh3DPictures and RefreshCADFiles may have changed the
            ' stored files.
            _Files.LoadList(_iID)

            RemoveHandler _clsToolFileBuffer.ErrorOccurred, AddressOf HandleErrorOccurred

        Catch ex As Exception
            ' The inner Try stops a failure in RemoveHandler from hiding the report of the
            ' original exception.
            Try
                RemoveHandler _clsToolFileBuffer.ErrorOccurred, AddressOf HandleErrorOccurred
            Catch
            End Try
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolComplete", "UpdateFromFileBuffer", ex, "Fehler bei der Übernahme von FileBuffer Datensätzen."))
            ' -1 replaces any count already accumulated, even if some rows were moved before the
            ' exception.
            UpdateFromFileBuffer = -1
        End Try

        ' Runs after both success and failure.
        GC.Collect()

    End Function

    ' replaced with UpdateFromFileBuffer()
    <Obsolete>
    Public Function UpdateFilesNew3DFiles() As Boolean
        ' read file buffer table for new 3D Files to upload
        UpdateFromFileBuffer(MNR, CAD_Revision, CAD_Version)

        ' And does not short-circuit, so UpdateGraphicFiles runs even when Update3DFiles fails;
        ' the UpdateFromFileBuffer count is discarded and Nothing returns False.
        If Update3DFiles() And UpdateGraphicFiles() Then
            Return True
        Else
            Return Nothing
        End If

    End Function

End Class
