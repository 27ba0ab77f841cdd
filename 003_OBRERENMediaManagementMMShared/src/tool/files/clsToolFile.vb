Imports System.IO
Imports OBREREN.Global.PdfBox
Imports OBREREN.Global.ApplicationB


Namespace tool.files
''' <summary>
''' Lists the files of one tool document, records for each known file kind whether one exists and
''' the tblToolFileID of its newest row, loads those files on demand through the File... properties,
''' and adds and deletes files. A kind is the triple DocTyp, FileClass, FileSubClass. The Add...
''' methods and CheckFilesExist must use the same triple for a kind, or an added file is never found
''' again.
''' </summary>
Public Class clsToolFile
    Inherits clsToolFileBase

    ''' <summary>
    ''' Exists marks that a row of this kind was found; ID is that row's tblToolFileID and is set
    ''' only together with Exists = True. Assigning Nothing resets both fields to ID 0 and Exists
    ''' False.
    ''' </summary>
    Structure DBFileInfo
        ''' <summary>
        ''' CheckFilesExist fills this from CInt of the row's tblToolFileID, and the File... getters
        ''' pass it unchanged to Load. An entry that matched no row keeps 0 here, so read Exists,
        ''' not ID, to learn whether a row was found.
        ''' </summary>
        Dim ID As Integer
        ''' <summary>
        ''' Also serves as the once-only latch in CheckFilesExist. After the first matching row sets
        ''' it True, every later row of the same kind is skipped by that row's Continue For.
        ''' </summary>
        Dim Exists As Boolean
    End Structure
    ''' <summary>
    ''' Arguments of the last successful load, replayed by HandleDataChanged. Before any successful
    ''' load they are 0 and Nothing.
    ''' </summary>
    Structure DBLoadListParams
        ''' <summary>
        ''' Written only at the end of a successful LoadListFromDatabase and read only by
        ''' HandleDataChanged. After a failed load it can therefore differ from _ifk_tblDocumentID,
        ''' which is set before the query runs.
        ''' </summary>
        Dim tblDocumentID As Integer
        ''' <summary>
        ''' The theme exactly as passed to LoadListFromDatabase, before any lookup. A reload
        ''' resolves it again through the two SearchID calls rather than reusing earlier IDs.
        ''' </summary>
        Dim Theme As String
    End Structure
    ''' <summary>
    ''' Declared here with the same name as the base event it hides. HandleErrorOccurred forwards
    ''' the base and theme errors to it, so a handler on this class sees both.
    ''' </summary>
    Public Event ErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)

#Region "Class Properties"
    ''' <summary>
    ''' Set only by the constructors that take a Theme and read only by LoadList(tblDocumentID). The
    ''' two-argument LoadList and the Add... methods never change it, and the default empty string
    ''' selects the unfiltered query.
    ''' </summary>
    Protected _Theme As String = ""                 'Wenn gesetzt nur Style oder Style unabhängiger Dateien => klsTheme._CadStyle oder 0
    Protected _Revision As String = ""
    Protected _Version As String = ""

    ''' <summary>
    ''' Held WithEvents only so that its ErrorOccurred reaches HandleErrorOccurred.
    ''' </summary>
    Protected WithEvents _clsTheme As clsTheme = New clsTheme

    ''' <summary>
    ''' LoadListFromDatabase overwrites both fields together, and only on its success path. A load
    ''' that fails at the theme lookup, the connection or inside the Try leaves the previous pair in
    ''' place.
    ''' </summary>
    Private _DBLoadListParams As DBLoadListParams = New DBLoadListParams
    ''' <summary>
    ''' One typed table reused for every load: LoadList empties and refills this instance, never
    ''' replaces it.
    ''' </summary>
    Private _tblToolFile As dsFiles.tblToolFileDataTable = New dsFiles.tblToolFileDataTable
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Returns the live table, not a copy. Its rows change on every LoadList, Clear and Delete.
    ''' </summary>
    Public ReadOnly Property tblToolFile As dsFiles.tblToolFileDataTable
        Get
            ' Because the same instance is reused, anything bound to this table sees its rows
            ' vanish when ClearMe runs at the start of each load and reappear when Fill refills
            ' it.
            Return _tblToolFile
        End Get
    End Property

    ''' <summary>
    ''' Each read-only auto-property has a hidden backing field with a leading underscore
    ''' (_Exists_TemplateSolid and so on). CheckFilesExist and ClearMe write those fields directly.
    ''' A read returns a copy of the structure, so changing the copy does not change the stored
    ''' entry.
    ''' </summary>
    Public ReadOnly Property Exists_TemplateSolid As DBFileInfo
    ''' <summary>
    ''' Filled by a row with DocTyp STEP_Solid_Template, FileClass Template and SubFileClass
    ''' STEP_Solid_TemplateDIN4000. Only the SubFileClass separates it from Exists_TemplateSolid.
    ''' </summary>
    Public ReadOnly Property Exists_TemplateSolid4003 As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp STEP_Assembly_Template, FileClass Template and SubFileClass
    ''' STEP_Assembly_Template, and read by FileTemplateAssembly.
    ''' </summary>
    Public ReadOnly Property Exists_TemplateAssembly As DBFileInfo
    ''' <summary>
    ''' Same DocTyp and FileClass as Exists_TemplateAssembly, with SubFileClass
    ''' STEP_Assembly_TemplateDIN4000.
    ''' </summary>
    Public ReadOnly Property Exists_TemplateAssembly4003 As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp DocPicture, FileClass Picture and SubFileClass PictureColorRisikoColor. All
    ''' four picture entries share the DocTyp and FileClass and differ only in SubFileClass.
    ''' </summary>
    Public ReadOnly Property Exists_PictureColor_R As DBFileInfo
    Public ReadOnly Property Exists_PictureColor_L As DBFileInfo
    ''' <summary>
    ''' Filled by DocPicture, Picture and PictureGrayRisikoColor, and read by FilePictureGray_R.
    ''' </summary>
    Public ReadOnly Property Exists_PictureGray_R As DBFileInfo
    Public ReadOnly Property Exists_PictureGray_L As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp OBJ3DView, FileClass Viewing and SubFileClass OBJ_Solid.
    ''' </summary>
    Public ReadOnly Property Exists_Viewing_OBJ_Solid As DBFileInfo
    Public ReadOnly Property Exists_Viewing_OBJ_Assembly As DBFileInfo
    Public ReadOnly Property Exists_STL As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp _3DBody, FileClass CAD_3D and SubFileClass SAT_Solid. The property that
    ''' reads it is FileSAT, not a name ending in _Solid.
    ''' </summary>
    Public ReadOnly Property Exists_SAT_Solid As DBFileInfo
    ''' <summary>
    ''' Filled by _3DBody, CAD_3D and SAT_Assembly, and read by FileSATAssy.
    ''' </summary>
    Public ReadOnly Property Exists_SAT_Assembly As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp STEP_2DView, FileClass CAD_3D and SubFileClass STEP_Solid. It is read by
    ''' FileSTEP_Solid, since no property is named FileSTEP.
    ''' </summary>
    Public ReadOnly Property Exists_STEP As DBFileInfo
    Public ReadOnly Property Exists_STEP4003 As DBFileInfo
    ''' <summary>
    ''' Filled by SubFileClass STEP_Assembly under the shared STEP DocTyp and FileClass. Do not
    ''' confuse it with Exists_STEP_Assembly_Solid, which is filled by STEP_Solid_Assembly.
    ''' </summary>
    Public ReadOnly Property Exists_STEP_Assembly As DBFileInfo
    Public ReadOnly Property Exists_STEP_Assembly4003 As DBFileInfo
    ''' <summary>
    ''' Filled by SubFileClass STEP_Solid_Assembly. The words run in the opposite order in the entry
    ''' name and in the SubFileClass name.
    ''' </summary>
    Public ReadOnly Property Exists_STEP_Assembly_Solid As DBFileInfo
    Public ReadOnly Property Exists_STEP_Assembly_Solid4003 As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp _3DImage, FileClass Picture and SubFileClass _3D_Gif_Re. The adders store
    ''' these rows under "notThemeable", so a themed load finds them for any theme.
    ''' </summary>
    Public ReadOnly Property Exists_3DGif_Re As DBFileInfo
    Public ReadOnly Property Exists_3DGif_Li As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Preview, FileClass Picture and SubFileClass Preview_ColorPrintOnDemand.
    ''' </summary>
    Public ReadOnly Property Exists_3DPictureColorPoD As DBFileInfo
    ''' <summary>
    ''' Filled by Preview, Picture and PictureGrayRisikoPreviewPoD. Its SubFileClass name does not
    ''' follow the Preview_... pattern of its color partner.
    ''' </summary>
    Public ReadOnly Property Exists_3DPictureGrayPoD As DBFileInfo
    ''' <summary>
    ''' Filled by Preview, Picture and PictureWEB_Preview_Color. The Picture FileClass keeps it
    ''' apart from the _2D previews below.
    ''' </summary>
    Public ReadOnly Property Exists_3DPictureWEB As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp _2DView, FileClass _2D and SubFileClass DXF. It is one of three entries
    ''' keyed on SubFileClass DXF.
    ''' </summary>
    Public ReadOnly Property Exists_Dxf As DBFileInfo
    ''' <summary>
    ''' Filled by _2DView, _2D and DXF_BMG, and read by FileDxf_BMG.
    ''' </summary>
    Public ReadOnly Property Exists_Dxf_BMG As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Preview, FileClass _2D and SubFileClass PreviewPicture.
    ''' </summary>
    Public ReadOnly Property Exists_Preview As DBFileInfo
    ''' <summary>
    ''' Filled by Preview, _2D and PreviewPicture_ThumbPreview, and read by FilePreview_Thumb.
    ''' </summary>
    Public ReadOnly Property Exists_Preview_Thumb As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Preview, FileClass _2D and SubFileClass PDF_PNG.
    ''' </summary>
    Public ReadOnly Property Exists_PNG_PDF As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Preview, FileClass _2D and SubFileClass DXF. The Preview DocTyp is all that
    ''' separates it from Exists_Dxf and Exists_PDFOrig.
    ''' </summary>
    Public ReadOnly Property Exists_PNGOrig As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp PDF, FileClass _2D and SubFileClass PDF_MMTQ_Korrektur.
    ''' </summary>
    Public ReadOnly Property Exists_PDF As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp PDF, FileClass _2D and SubFileClass DXF.
    ''' </summary>
    Public ReadOnly Property Exists_PDFOrig As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp xmlDIN400 (the enum member's own spelling), FileClass Miscellaneous and
    ''' SubFileClass Miscellaneous_XML_DIN4000.
    ''' </summary>
    Public ReadOnly Property Exists_XMLDIN4000 As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Zip, FileClass Miscellaneous and SubFileClass
    ''' Miscellaneous_ZIP_DIN4000_SIMPLE.
    ''' </summary>
    Public ReadOnly Property Exists_ZIP_DIN4000_SIMPLE As DBFileInfo
    ''' <summary>
    ''' Filled by DocTyp Zip, FileClass Miscellaneous and SubFileClass
    ''' Miscellaneous_ZIP_DIN4000_DIN26100. Only the SubFileClass separates the two ZIP entries.
    ''' </summary>
    Public ReadOnly Property Exists_ZIP_DIN4000_DIN26100 As DBFileInfo


    ''' <summary>
    ''' ClearMe resets this cache to Nothing, so the first read of File3DSTL after each load or
    ''' Clear constructs a new instance.
    ''' </summary>
    Private _File3DSTL As clsToolFileBase
    ''' <summary>
    ''' Returns Nothing when the kind has no recorded ID or Load does not return Loaded. The clsToolFileBase
    ''' instance is created once and kept, also after a failed Load. Load runs again on every read
    ''' of this property, not only when the instance is created, so a caller needing the file
    ''' several times should hold the returned object.
    ''' </summary>
    Public ReadOnly Property File3DSTL As clsToolFileBase
        Get
            ' After ClearMe, an entry that matched no row still holds ID 0, which passes this
            ' test. The getter then calls Load(0) and returns whatever that load yields. Only a
            ' negative ID returns Nothing without calling Load.
            If _Exists_STL.ID > -1 Then
                ' The object is built on the first read only. Later reads call Load again on that
                ' same object with whatever ID the entry holds at that moment.
                If IsNothing(_File3DSTL) Then
                    _File3DSTL = New clsToolFileBase
                End If
                ' The result is compared with LoadReturnType.Loaded only. Every other return value
                ' leads to Nothing.
                If _File3DSTL.Load(_Exists_STL.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DSTL
                Else
                    ' The instance stays cached after this failure, so the next read retries Load
                    ' on it.
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' ClearMe does not reset this cache, so one instance serves every document this object loads.
    ''' </summary>
    Private _FileTemplateSolid As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the entry filled by AddTemplateSolid (SubFileClass STEP_Solid_Template); same
    ''' Nothing rules as File3DSTL.
    ''' </summary>
    Public ReadOnly Property FileTemplateSolid As clsToolFileBase
        Get
            ' Worked case: if the newest STEP_Solid_Template row of the loaded document has
            ' tblToolFileID 17, the test passes with 17 and Load(17) runs on every read.
            If _Exists_TemplateSolid.ID > -1 Then
                If IsNothing(_FileTemplateSolid) Then
                    _FileTemplateSolid = New clsToolFileBase
                End If
                ' Load runs again on each read, even when the ID has not changed since the
                ' previous read.
                If _FileTemplateSolid.Load(_Exists_TemplateSolid.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileTemplateSolid
                Else
                    ' This is reached when Load returns anything but Loaded. The caller cannot
                    ' tell this case from the case of a negative ID.
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across loads like the other template caches. After a reload it is reused
    ''' with whatever ID the new load found.
    ''' </summary>
    Private _FileTemplateSolid4003 As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the DIN4000 template solid stored by AddTemplateSolid4003.
    ''' </summary>
    Public ReadOnly Property FileTemplateSolid4003 As clsToolFileBase
        Get
            ' A row of the plain template kind never fills this entry. The two solid templates are
            ' kept apart by SubFileClass alone.
            If _Exists_TemplateSolid4003.ID > -1 Then
                If IsNothing(_FileTemplateSolid4003) Then
                    _FileTemplateSolid4003 = New clsToolFileBase
                End If
                ' Load gets the ID of the newest DIN4000 solid template row, since CheckFilesExist
                ' keeps only the first match in Created-descending order.
                If _FileTemplateSolid4003.Load(_Exists_TemplateSolid4003.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileTemplateSolid4003
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across ClearMe and reused for each document that is loaded.
    ''' </summary>
    Private _FileTemplateAssembly As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the assembly template stored by AddTemplateAssembly.
    ''' </summary>
    Public ReadOnly Property FileTemplateAssembly As clsToolFileBase
        Get
            ' The test reads _Exists_TemplateAssembly. AddTemplateAssembly fills that entry again
            ' only through a later LoadList.
            If _Exists_TemplateAssembly.ID > -1 Then
                If IsNothing(_FileTemplateAssembly) Then
                    _FileTemplateAssembly = New clsToolFileBase
                End If
                ' If a load runs between two reads, the same object is loaded with the new
                ' document's ID on the second read.
                If _FileTemplateAssembly.Load(_Exists_TemplateAssembly.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileTemplateAssembly
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is never reset in this class. It is created at most once per clsToolFile
    ''' instance.
    ''' </summary>
    Private _FileTemplateAssembly4003 As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the DIN4000 assembly template stored by AddTemplateAssembly4003.
    ''' </summary>
    Public ReadOnly Property FileTemplateAssembly4003 As clsToolFileBase
        Get
            ' It pairs with AddTemplateAssembly4003, whose SubFileClass
            ' STEP_Assembly_TemplateDIN4000 is the only thing that routes rows here.
            If _Exists_TemplateAssembly4003.ID > -1 Then
                If IsNothing(_FileTemplateAssembly4003) Then
                    _FileTemplateAssembly4003 = New clsToolFileBase
                End If
                If _FileTemplateAssembly4003.Load(_Exists_TemplateAssembly4003.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileTemplateAssembly4003
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across ClearMe, like every file cache except _File3DSTL.
    ''' </summary>
    Private _FilePictureColor_R As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by AddPictureColor_R, SubFileClass PictureColorRisikoColor.
    ''' </summary>
    Public ReadOnly Property FilePictureColor_R As clsToolFileBase
        Get
            ' The _R suffix maps to SubFileClass PictureColorRisikoColor. Reading
            ' _Exists_PictureColor_L here instead would return the other picture.
            If _Exists_PictureColor_R.ID > -1 Then
                If IsNothing(_FilePictureColor_R) Then
                    _FilePictureColor_R = New clsToolFileBase
                End If
                ' Each read loads the file again, so a caller that shows the picture several times
                ' should keep the returned object.
                If _FilePictureColor_R.Load(_Exists_PictureColor_R.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePictureColor_R
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is shared by every document this instance loads.
    ''' </summary>
    Private _FilePictureColor_L As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by AddPictureColor_L, SubFileClass PictureColorRisikoKurz.
    ''' </summary>
    Public ReadOnly Property FilePictureColor_L As clsToolFileBase
        Get
            If _Exists_PictureColor_L.ID > -1 Then
                If IsNothing(_FilePictureColor_L) Then
                    _FilePictureColor_L = New clsToolFileBase
                End If
                ' Load receives the ID of the newest PictureColorRisikoKurz row, or 0 when the
                ' load found none.
                If _FilePictureColor_L.Load(_Exists_PictureColor_L.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePictureColor_L
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across loads. Only its Load argument changes.
    ''' </summary>
    Private _FilePictureGray_R As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by AddPictureGray_R, SubFileClass PictureGrayRisikoColor.
    ''' </summary>
    Public ReadOnly Property FilePictureGray_R As clsToolFileBase
        Get
            ' The test reads _Exists_PictureGray_R, which CheckFilesExist fills from SubFileClass
            ' PictureGrayRisikoColor.
            If _Exists_PictureGray_R.ID > -1 Then
                If IsNothing(_FilePictureGray_R) Then
                    _FilePictureGray_R = New clsToolFileBase
                End If
                If _FilePictureGray_R.Load(_Exists_PictureGray_R.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePictureGray_R
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is never cleared in this class, unlike _File3DSTL.
    ''' </summary>
    Private _FilePictureGray_L As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by AddPictureGray_L, SubFileClass PictureGrayRisikoKurz.
    ''' </summary>
    Public ReadOnly Property FilePictureGray_L As clsToolFileBase
        Get
            If _Exists_PictureGray_L.ID > -1 Then
                If IsNothing(_FilePictureGray_L) Then
                    _FilePictureGray_L = New clsToolFileBase
                End If
                ' The getter returns the cached object only when this Load reports Loaded.
                ' Otherwise the object stays cached and Nothing is returned.
                If _FilePictureGray_L.Load(_Exists_PictureGray_L.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePictureGray_L
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' This cache is kept across ClearMe and reused with each new ID.
    ''' </summary>
    Private _FileViewing_OBJ_Solid As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the OBJ solid stored by AddViewing_OBJ_Solid.
    ''' </summary>
    Public ReadOnly Property FileViewing_OBJ_Solid As clsToolFileBase
        Get
            ' The test reads the OBJ_Solid entry. An OBJ_Assembly row never reaches it, because
            ' the branch in CheckFilesExist matches on SubFileClass.
            If _Exists_Viewing_OBJ_Solid.ID > -1 Then
                If IsNothing(_FileViewing_OBJ_Solid) Then
                    _FileViewing_OBJ_Solid = New clsToolFileBase
                End If
                If _FileViewing_OBJ_Solid.Load(_Exists_Viewing_OBJ_Solid.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileViewing_OBJ_Solid
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is created once per instance and reloaded on every read.
    ''' </summary>
    Private _FileViewing_OBJ_Assembly As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the OBJ assembly stored by AddViewing_OBJ_Assembly.
    ''' </summary>
    Public ReadOnly Property FileViewing_OBJ_Assembly As clsToolFileBase
        Get
            If _Exists_Viewing_OBJ_Assembly.ID > -1 Then
                If IsNothing(_FileViewing_OBJ_Assembly) Then
                    _FileViewing_OBJ_Assembly = New clsToolFileBase
                End If
                ' Load gets the newest OBJ_Assembly row's ID from the last successful scan.
                If _FileViewing_OBJ_Assembly.Load(_Exists_Viewing_OBJ_Assembly.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileViewing_OBJ_Assembly
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' This cache belongs to FileSAT and is kept across loads.
    ''' </summary>
    Private _FileSAT As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_SAT_Solid, the entry filled for SubFileClass SAT_Solid by AddSAT.
    ''' </summary>
    Public ReadOnly Property FileSAT As clsToolFileBase
        Get
            ' The test is keyed on the SAT_Solid entry, so a document that holds only an
            ' SAT_Assembly row leaves this entry at 0.
            If _Exists_SAT_Solid.ID > -1 Then
                If IsNothing(_FileSAT) Then
                    _FileSAT = New clsToolFileBase
                End If
                If _FileSAT.Load(_Exists_SAT_Solid.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSAT
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across ClearMe, like the SAT solid cache.
    ''' </summary>
    Private _FileSATAssy As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_SAT_Assembly, the entry filled by AddSATAssy.
    ''' </summary>
    Public ReadOnly Property FileSATAssy As clsToolFileBase
        Get
            If _Exists_SAT_Assembly.ID > -1 Then
                If IsNothing(_FileSATAssy) Then
                    _FileSATAssy = New clsToolFileBase
                End If
                ' Load receives the newest SAT_Assembly row's ID. Rows from AddSATAssy appear here
                ' only after the next LoadList.
                If _FileSATAssy.Load(_Exists_SAT_Assembly.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSATAssy
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' This cache belongs to FileSTEP_Solid. The entry it reads is named Exists_STEP.
    ''' </summary>
    Private _FileSTEP_Solid As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP, the entry for SubFileClass STEP_Solid stored by AddSTEP.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Solid As clsToolFileBase
        Get
            If _Exists_STEP.ID > -1 Then
                If IsNothing(_FileSTEP_Solid) Then
                    _FileSTEP_Solid = New clsToolFileBase
                End If
                ' Load gets the ID of the newest STEP_Solid row. Older STEP_Solid rows of the same
                ' document are never reachable through this property.
                If _FileSTEP_Solid.Load(_Exists_STEP.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Solid
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across loads like the other STEP caches.
    ''' </summary>
    Private _FileSTEP_Solid4003 As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP4003, the entry for STEP_SolidDIN4000 stored by AddSTEP4003.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Solid4003 As clsToolFileBase
        Get
            If _Exists_STEP4003.ID > -1 Then
                If IsNothing(_FileSTEP_Solid4003) Then
                    _FileSTEP_Solid4003 = New clsToolFileBase
                End If
                ' The loaded ID comes from SubFileClass STEP_SolidDIN4000 only. Plain STEP_Solid
                ' rows go to FileSTEP_Solid.
                If _FileSTEP_Solid4003.Load(_Exists_STEP4003.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Solid4003
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is created once and reused for each load.
    ''' </summary>
    Private _FileSTEP_Assembly As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP_Assembly, stored by AddSTEPAssy.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Assembly As clsToolFileBase
        Get
            If _Exists_STEP_Assembly.ID > -1 Then
                If IsNothing(_FileSTEP_Assembly) Then
                    _FileSTEP_Assembly = New clsToolFileBase
                End If
                ' Load receives the newest STEP_Assembly row's ID, or 0 when no such row was
                ' found.
                If _FileSTEP_Assembly.Load(_Exists_STEP_Assembly.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Assembly
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FileSTEP_Assembly4003 and is not cleared by ClearMe.
    ''' </summary>
    Private _FileSTEP_Assembly4003 As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP_Assembly4003, stored by AddSTEPAssy4003.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Assembly4003 As clsToolFileBase
        Get
            If _Exists_STEP_Assembly4003.ID > -1 Then
                If IsNothing(_FileSTEP_Assembly4003) Then
                    _FileSTEP_Assembly4003 = New clsToolFileBase
                End If
                ' The ID comes from the STEP_AssemblyDIN4000 branch of CheckFilesExist.
                If _FileSTEP_Assembly4003.Load(_Exists_STEP_Assembly4003.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Assembly4003
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across ClearMe.
    ''' </summary>
    Private _FileSTEP_Assembly_Solid As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP_Assembly_Solid, SubFileClass STEP_Solid_Assembly, stored by
    ''' AddSTEPAssySolid.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Assembly_Solid As clsToolFileBase
        Get
            If _Exists_STEP_Assembly_Solid.ID > -1 Then
                If IsNothing(_FileSTEP_Assembly_Solid) Then
                    _FileSTEP_Assembly_Solid = New clsToolFileBase
                End If
                ' Load receives the newest STEP_Solid_Assembly row's ID.
                If _FileSTEP_Assembly_Solid.Load(_Exists_STEP_Assembly_Solid.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Assembly_Solid
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is reused for every document this instance loads.
    ''' </summary>
    Private _FileSTEP_Assembly_Solid4003 As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_STEP_Assembly_Solid4003, stored by AddSTEPAssySolid4003.
    ''' </summary>
    Public ReadOnly Property FileSTEP_Assembly_Solid4003 As clsToolFileBase
        Get
            If _Exists_STEP_Assembly_Solid4003.ID > -1 Then
                If IsNothing(_FileSTEP_Assembly_Solid4003) Then
                    _FileSTEP_Assembly_Solid4003 = New clsToolFileBase
                End If
                ' The ID comes from the STEP_Solid_AssemblyDIN4000 branch, the last of the six
                ' STEP branches in CheckFilesExist.
                If _FileSTEP_Assembly_Solid4003.Load(_Exists_STEP_Assembly_Solid4003.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileSTEP_Assembly_Solid4003
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to File3DGIF_Re, spelled GIF here but Gif in the entry and adder names.
    ''' </summary>
    Private _File3DGIF_Re As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the GIF stored by Add3DGif_Re, always under "notThemeable".
    ''' </summary>
    Public ReadOnly Property File3DGIF_Re As clsToolFileBase
        Get
            If _Exists_3DGif_Re.ID > -1 Then
                If IsNothing(_File3DGIF_Re) Then
                    _File3DGIF_Re = New clsToolFileBase
                End If
                ' The row behind this ID was stored under "notThemeable", so it is found by a
                ' themed load of any theme as well as by an unfiltered one.
                If _File3DGIF_Re.Load(_Exists_3DGif_Re.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DGIF_Re
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across loads like the _Re one.
    ''' </summary>
    Private _File3DGIF_Li As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the GIF stored by Add3DGif_Li, always under "notThemeable".
    ''' </summary>
    Public ReadOnly Property File3DGIF_Li As clsToolFileBase
        Get
            If _Exists_3DGif_Li.ID > -1 Then
                If IsNothing(_File3DGIF_Li) Then
                    _File3DGIF_Li = New clsToolFileBase
                End If
                ' Load receives the newest _3D_Gif_Li row's ID.
                If _File3DGIF_Li.Load(_Exists_3DGif_Li.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DGIF_Li
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to File3DPictureColorPoD. The field name is spelled Piture, and the
    ''' public property spells it correctly.
    ''' </summary>
    Private _File3DPitureColorPoD As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by Add3DPicturePoDColor, SubFileClass
    ''' Preview_ColorPrintOnDemand.
    ''' </summary>
    Public ReadOnly Property File3DPictureColorPoD As clsToolFileBase
        Get
            ' The test reads _Exists_3DPictureColorPoD, filled by the Preview_ColorPrintOnDemand
            ' branch.
            If _Exists_3DPictureColorPoD.ID > -1 Then
                If IsNothing(_File3DPitureColorPoD) Then
                    _File3DPitureColorPoD = New clsToolFileBase
                End If
                If _File3DPitureColorPoD.Load(_Exists_3DPictureColorPoD.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DPitureColorPoD
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is spelled Piture like its color partner and is kept across ClearMe.
    ''' </summary>
    Private _File3DPitureGrayPoD As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the picture stored by Add3DPicturePoDGray, SubFileClass
    ''' PictureGrayRisikoPreviewPoD.
    ''' </summary>
    Public ReadOnly Property File3DPictureGrayPoD As clsToolFileBase
        Get
            If _Exists_3DPictureGrayPoD.ID > -1 Then
                If IsNothing(_File3DPitureGrayPoD) Then
                    _File3DPitureGrayPoD = New clsToolFileBase
                End If
                ' Load receives the newest PictureGrayRisikoPreviewPoD row's ID.
                If _File3DPitureGrayPoD.Load(_Exists_3DPictureGrayPoD.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DPitureGrayPoD
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to File3DPictureWEB and is not cleared by ClearMe.
    ''' </summary>
    Private _File3DPictureWEB As clsToolFileBase
    ''' <summary>
    ''' Keyed on Exists_3DPictureWEB, the entry filled for PictureWEB_Preview_Color by
    ''' Add3DWEBColor.
    ''' </summary>
    Public ReadOnly Property File3DPictureWEB As clsToolFileBase
        Get
            If _Exists_3DPictureWEB.ID > -1 Then
                If IsNothing(_File3DPictureWEB) Then
                    _File3DPictureWEB = New clsToolFileBase
                End If
                ' Load receives the newest PictureWEB_Preview_Color row's ID, found among the
                ' Preview rows with FileClass Picture.
                If _File3DPictureWEB.Load(_Exists_3DPictureWEB.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _File3DPictureWEB
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FileDxf and is kept across loads.
    ''' </summary>
    Private _FileDxf As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the DXF stored by AddDxf (DocTyp _2DView, SubFileClass DXF).
    ''' </summary>
    Public ReadOnly Property FileDxf As clsToolFileBase
        Get
            If _Exists_Dxf.ID > -1 Then
                If IsNothing(_FileDxf) Then
                    _FileDxf = New clsToolFileBase
                End If
                ' The ID is the newest row with DocTyp _2DView and SubFileClass DXF. Rows with the
                ' same SubFileClass under DocTyp PDF or Preview load through FilePDFOrig and
                ' FilePNGOrig instead.
                If _FileDxf.Load(_Exists_Dxf.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileDxf
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across ClearMe.
    ''' </summary>
    Private _FileDxf_BMG As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the DXF stored by AddDxf_BMG.
    ''' </summary>
    Public ReadOnly Property FileDxf_BMG As clsToolFileBase
        Get
            If _Exists_Dxf_BMG.ID > -1 Then
                If IsNothing(_FileDxf_BMG) Then
                    _FileDxf_BMG = New clsToolFileBase
                End If
                ' Load receives the newest DXF_BMG row's ID.
                If _FileDxf_BMG.Load(_Exists_Dxf_BMG.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileDxf_BMG
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FilePreview and is reused for each document loaded.
    ''' </summary>
    Private _FilePreview As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the preview stored by AddPreview.
    ''' </summary>
    Public ReadOnly Property FilePreview As clsToolFileBase
        Get
            If _Exists_Preview.ID > -1 Then
                If IsNothing(_FilePreview) Then
                    _FilePreview = New clsToolFileBase
                End If
                ' The ID is the newest Preview row with FileClass _2D and SubFileClass
                ' PreviewPicture.
                If _FilePreview.Load(_Exists_Preview.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePreview
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache is kept across loads.
    ''' </summary>
    Private _FilePreview_Thumb As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the thumbnail stored by AddPreview_Thumb.
    ''' </summary>
    Public ReadOnly Property FilePreview_Thumb As clsToolFileBase
        Get
            If _Exists_Preview_Thumb.ID > -1 Then
                If IsNothing(_FilePreview_Thumb) Then
                    _FilePreview_Thumb = New clsToolFileBase
                End If
                ' Load receives the newest PreviewPicture_ThumbPreview row's ID.
                If _FilePreview_Thumb.Load(_Exists_Preview_Thumb.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePreview_Thumb
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FilePNG_PDF and is not cleared by ClearMe.
    ''' </summary>
    Private _FilePNG_PDF As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the PNG stored by AddPNG_PDF, SubFileClass PDF_PNG.
    ''' </summary>
    Public ReadOnly Property FilePNG_PDF As clsToolFileBase
        Get
            If _Exists_PNG_PDF.ID > -1 Then
                If IsNothing(_FilePNG_PDF) Then
                    _FilePNG_PDF = New clsToolFileBase
                End If
                ' Load receives the newest Preview row with SubFileClass PDF_PNG.
                If _FilePNG_PDF.Load(_Exists_PNG_PDF.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePNG_PDF
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FilePNGOrig and is kept across loads.
    ''' </summary>
    Private _FilePNGOrig As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the PNG stored by AddPNGOrig (DocTyp Preview with SubFileClass DXF).
    ''' </summary>
    Public ReadOnly Property FilePNGOrig As clsToolFileBase
        Get
            If _Exists_PNGOrig.ID > -1 Then
                If IsNothing(_FilePNGOrig) Then
                    _FilePNGOrig = New clsToolFileBase
                End If
                ' The ID comes from the branch that needs DocTyp Preview together with
                ' SubFileClass DXF.
                If _FilePNGOrig.Load(_Exists_PNGOrig.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePNGOrig
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FilePDF and is reused for every load.
    ''' </summary>
    Private _FilePDF As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the PDF stored by AddPDF, SubFileClass PDF_MMTQ_Korrektur.
    ''' </summary>
    Public ReadOnly Property FilePDF As clsToolFileBase
        Get
            If _Exists_PDF.ID > -1 Then
                If IsNothing(_FilePDF) Then
                    _FilePDF = New clsToolFileBase
                End If
                ' Load receives the newest PDF_MMTQ_Korrektur row's ID.
                If _FilePDF.Load(_Exists_PDF.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePDF
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FilePDFOrig and is kept across ClearMe.
    ''' </summary>
    Private _FilePDFOrig As clsToolFileBase
    ''' <summary>
    ''' Lazy load of the PDF stored by AddPDFOrig (DocTyp PDF with SubFileClass DXF).
    ''' </summary>
    Public ReadOnly Property FilePDFOrig As clsToolFileBase
        Get
            If _Exists_PDFOrig.ID > -1 Then
                If IsNothing(_FilePDFOrig) Then
                    _FilePDFOrig = New clsToolFileBase
                End If
                ' The ID comes from the branch that needs DocTyp PDF together with SubFileClass
                ' DXF.
                If _FilePDFOrig.Load(_Exists_PDFOrig.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FilePDFOrig
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FileXMLDIN4000. It is never reset in this class.
    ''' </summary>
    Private _FileXMLDIN4000 As clsToolFileBase
    ''' <summary>
    ''' Lazily loads the file stored by AddXMLDIN4000 or AddXMLDIN4000_stream and keyed on
    ''' Exists_XMLDIN4000. It creates the object once and calls Load on every read, like the other
    ''' File... properties.
    ''' </summary>
    Public ReadOnly Property FileXMLDIN4000 As clsToolFileBase
        Get
            If _Exists_XMLDIN4000.ID > -1 Then
                If IsNothing(_FileXMLDIN4000) Then
                    _FileXMLDIN4000 = New clsToolFileBase
                End If
                ' Load receives the newest Miscellaneous_XML_DIN4000 row's ID. That row was stored
                ' with the caller's theme, so a themed load finds it only for that theme or for
                ' "notThemeable".
                If _FileXMLDIN4000.Load(_Exists_XMLDIN4000.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileXMLDIN4000
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This cache belongs to FileZIP_DIN4000_SIMPLE and is kept across loads.
    ''' </summary>
    Private _FileZIP_DIN4000_SIMPLE As clsToolFileBase
    ''' <summary>
    ''' Lazily loads the ZIP stored by AddZIP_DIN4000_SIMPLE or its _stream variant and keyed on
    ''' Exists_ZIP_DIN4000_SIMPLE. It returns Nothing whenever Load does not report Loaded.
    ''' </summary>
    Public ReadOnly Property FileZIP_DIN4000_SIMPLE As clsToolFileBase
        Get
            If _Exists_ZIP_DIN4000_SIMPLE.ID > -1 Then
                If IsNothing(_FileZIP_DIN4000_SIMPLE) Then
                    _FileZIP_DIN4000_SIMPLE = New clsToolFileBase
                End If
                ' Load receives the newest Miscellaneous_ZIP_DIN4000_SIMPLE row's ID.
                If _FileZIP_DIN4000_SIMPLE.Load(_Exists_ZIP_DIN4000_SIMPLE.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileZIP_DIN4000_SIMPLE
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' This cache belongs to FileZIP_DIN4000_DIN26100 and is not cleared by ClearMe.
    ''' </summary>
    Private _FileZIP_DIN4000_DIN26100 As clsToolFileBase
    ''' <summary>
    ''' Lazily loads the ZIP stored by AddZIP_DIN4000_DIN26100 or its _stream variant and keyed on
    ''' Exists_ZIP_DIN4000_DIN26100. It follows the same create-once, load-every-read rule as
    ''' File3DSTL.
    ''' </summary>
    Public ReadOnly Property FileZIP_DIN4000_DIN26100 As clsToolFileBase
        Get
            If _Exists_ZIP_DIN4000_DIN26100.ID > -1 Then
                If IsNothing(_FileZIP_DIN4000_DIN26100) Then
                    _FileZIP_DIN4000_DIN26100 = New clsToolFileBase
                End If
                ' Load receives the newest Miscellaneous_ZIP_DIN4000_DIN26100 row's ID.
                If _FileZIP_DIN4000_DIN26100.Load(_Exists_ZIP_DIN4000_DIN26100.ID) = Global.OBREREN.Global.ToolBox.File.FileMaster.LoadReturnType.Loaded Then
                    Return _FileZIP_DIN4000_DIN26100
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
#End Region

#Region "New"
    ''' <summary>
    ''' Leaves _Theme at "", so LoadList(tblDocumentID) on an instance built this way returns the
    ''' files of every theme.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The Theme kept in _Theme is what LoadList(tblDocumentID) filters by; "" means all themes.
    ''' </summary>
    Public Sub New(ByVal Theme As String)
        MyBase.New()
        ' Stored unchecked. A name that SearchID cannot resolve makes every later
        ' LoadList(tblDocumentID) fail with the theme error instead of falling back to all themes.
        _Theme = Theme
    End Sub
    ''' <summary>
    ''' The connection string goes to the base class only. LoadListFromDatabase and Delete in this
    ''' class build their connection from AppSettings.
    ''' </summary>
    Public Sub New(ByVal Theme As String, ByVal ConnectionString As String)
        MyBase.New(ConnectionString)
        ' The same Theme rule applies as in the one-argument constructor. Only the base receives
        ' ConnectionString.
        _Theme = Theme
    End Sub
#End Region

#Region "Class Events"
    ''' <summary>
    ''' Handles both the base event and _clsTheme's event and re-raises them on this class's own
    ''' ErrorOccurred.
    ''' </summary>
    Private Sub HandleErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs) Handles MyBase.ErrorOccurred, _clsTheme.ErrorOccurred
        ' Both sources end in this one event. The ErrorArgs raised in this class carry
        ' Me.GetType.Name or "clsToolFile" plus the method name, which lets a handler tell those
        ' apart.
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub
    ''' <summary>
    ''' Reloads with the arguments of the last successful load. Before any load these are 0 and
    ''' Nothing, so a reload then asks for document 0 without a theme.
    ''' </summary>
    Private Sub HandleDataChanged() Handles MyBase.DataChanged
        ' The call starts with Clear and sets _ifk_tblDocumentID to the stored ID, so a
        ' DataChanged after a failed load switches back to the last document that loaded. Its
        ' Boolean result is dropped, so a failed reload shows only through ErrorOccurred.
        LoadListFromDatabase(_DBLoadListParams.tblDocumentID, _DBLoadListParams.Theme)
    End Sub

    ''' <summary>
    ''' Attached with AddHandler only during the theme lookup in LoadListFromDatabase.
    ''' </summary>
    Protected Sub HandleClassThemeError(ByVal ErrorArgs As OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs)
        ' It re-raises just as HandleErrorOccurred does, but it is wired by AddHandler inside
        ' LoadListFromDatabase instead of a Handles clause.
        RaiseEvent ErrorOccurred(ErrorArgs)
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Filters by the theme given to the constructor.
    ''' </summary>
    Public Function LoadList(ByVal tblDocumentID As Integer) As Boolean
        ' Example: built with Theme "Blue", LoadList(42) runs the themed query for document 42
        ' with the IDs of "Blue" and "notThemeable". Built without a theme, it runs the unfiltered
        ' query.
        Return LoadListFromDatabase(tblDocumentID, _Theme)
    End Function
    ''' <summary>
    ''' This Theme is not written to _Theme. It is kept only in _DBLoadListParams for reloads after
    ''' DataChanged.
    ''' </summary>
    Public Function LoadList(ByVal tblDocumentID As Integer, ByVal Theme As String) As Boolean
        ' Passing "" here gives the unfiltered query for this one call. Later
        ' LoadList(tblDocumentID) calls still use the constructor's theme.
        Return LoadListFromDatabase(tblDocumentID, Theme)
    End Function

    ''' <summary>
    ''' Replaces the table and every Exists_... entry with the files of one document, filtered by
    ''' Theme as described below. Returns True on success. On a theme lookup failure, a connection
    ''' failure or any exception, it raises ErrorOccurred and returns False. The entries are then
    ''' left cleared, and the table is cleared or only partly filled.
    ''' </summary>
    Private Function LoadListFromDatabase(ByVal tblDocumentID As Integer, ByVal Theme As String) As Boolean
        ' It is set True only on the success path. Every early Exit Function instead returns the
        ' function's implicit default, which is also False.
        Dim Ret As Boolean = False
        ' -1 stays here when no theme is asked for, and the query choice below tests exactly that.
        ' A failed lookup also gives a negative value but exits before the query.
        Dim ThemeID As Integer = -1
        ' This is bound to @ThemeIDNotThemeable even on the unfiltered path, where it stays -1.
        Dim ThemeIDNotThemeable As Integer = -1

        ' Fill adds to whatever rows _tblToolFile already holds, and CheckFilesExist keeps the
        ' first match per kind without resetting. Without this Clear, a previous document's rows
        ' and IDs would survive into this load. Clear is Overridable, so a subclass override runs
        ' here as well.
        Clear()

        ' Set before the theme lookup and the query. Even when this load fails, the Add... methods
        ' then write to this document.
        _ifk_tblDocumentID = tblDocumentID

        ' The handler is attached only around the two SearchID calls and removed on both paths
        ' below. Errors from clsTheme reach this class through it only during a theme lookup.
        AddHandler clsTheme.ErrorOccurred, AddressOf HandleClassThemeError
        ' An empty Theme leaves ThemeID at -1 and selects the unfiltered query, which returns
        ' every file of the document whatever its theme. A Nothing Theme compares equal to "" in
        ' VB and takes the same path. Otherwise both the named theme and "notThemeable" must
        ' resolve to an ID of 0 or more.
        If Theme <> "" Then
            ' Both names are resolved on every load, and nothing caches the IDs between calls.
            ' SearchID runs outside the Try below, so an exception it throws propagates to the
            ' caller instead of being reported through ErrorOccurred.
            ThemeID = clsThemeBase.SearchID(Theme, clsThemeBase.ThemeSearchTyp.Name)
            ' The "notThemeable" ID is looked up even when the caller names a specific theme,
            ' because the themed query accepts rows of either ID.
            ThemeIDNotThemeable = clsThemeBase.SearchID("notThemeable", clsThemeBase.ThemeSearchTyp.Name)
            ' A negative ID from either lookup ends the load with an error and a False result;
            ' there is no fallback to the unfiltered query.
            If ThemeID < 0 Or ThemeIDNotThemeable < 0 Then
                ' Removed here because Exit Function skips the removal further down.
                RemoveHandler clsTheme.ErrorOccurred, AddressOf HandleClassThemeError
                ' This uses the ErrorArgs form without an exception, since the lookups report
                ' failure by a negative value, not by throwing.
                RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, "LoadListFromDatabase()", "Fehler beim laden der Themes."))
                Exit Function
            End If
        End If
        ' On every path through the block above, the handler is removed exactly once: here for an
        ' empty theme or a successful lookup, and in the failure branch otherwise.
        RemoveHandler clsTheme.ErrorOccurred, AddressOf HandleClassThemeError

        ' The Try covers the connection, query, fill and scan. An exception anywhere in them is
        ' reported once through ErrorOccurred and becomes a False result.
        Try
            ' The connection string comes from AppSettings, not from the constructor that takes
            ' one, so every instance reads the same database here.
            Using sqLiteCon As New Data.SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection)
                sqLiteCon.Open()
                ' Open throws on failure, which the Catch below reports. This check covers a
                ' connection that returned from Open without being in the Open state. Exit
                ' Function inside Using still disposes the connection, and the function returns
                ' False.
                If sqLiteCon.State <> Data.ConnectionState.Open Then
                    ' This ErrorArgs carries only the class and method names, so a handler gets no
                    ' message text for this case.
                    RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, "LoadListFromDatabase()"))    'No Connection
                    Exit Function
                End If
                Using CMD As New Data.SqlClient.SqlCommand
                    ' The command uses the connection already opened above. SqlDataAdapter leaves
                    ' a connection that was open before Fill still open afterwards, which is why
                    ' it is closed explicitly further down.
                    CMD.Connection = sqLiteCon
                    ' ThemeID is still -1 only when no theme was asked for, since a failed lookup
                    ' has already returned. The themed query returns the theme's own files plus
                    ' those stored under "notThemeable". Both queries sort newest first, which
                    ' CheckFilesExist depends on.
                    If ThemeID < 0 Then
                        'No Theme
                        CMD.CommandText = "SELECT TF.tblToolFileID,TF.fk_tblDocumentID,TF.Name,TF.Extension," & _
                                      "TF.Hash,TF.Description,TF.DocTyp,TF.FileClass,TF.FileSubClass," & _
                                      "TF.fk_tblThemeID,TF.RevPflicht,TF.GZipCompressed,TF.CreatedBy,TF.Created FROM tblToolFile " & _
                                      "as TF WHERE TF.fk_tblDocumentID=@DocID  order by Created desc"
                    Else
                        'mit Theme und Themeunabhängig, 2 Theme folgen auf die "=" jeweils @themeid
                        CMD.CommandText = "SELECT TF.tblToolFileID,TF.fk_tblDocumentID,TF.Name,TF.Extension," & _
                                      "TF.Hash,TF.Description,TF.DocTyp,TF.FileClass,TF.FileSubClass," & _
                                      "TF.fk_tblThemeID,TF.RevPflicht,TF.GZipCompressed,TF.CreatedBy,TF.Created FROM tblToolFile " & _
                                      "as TF WHERE TF.fk_tblDocumentID=@DocID AND (TF.fk_tblThemeID=@ThemeID or TF.fk_tblThemeID=@ThemeIDNotThemeable) order by Created desc"
                    End If
                    ' All three parameters are added for either query. The unfiltered text does
                    ' not reference @ThemeID and @ThemeIDNotThemeable, which then carry -1.
                    With CMD.Parameters
                        ' SqlClient matches the names DocID, ThemeID and ThemeIDNotThemeable to
                        ' @DocID and so on in the text. The leading @ may be left out when adding.
                        .Add("DocID", Data.SqlDbType.Int).Value = tblDocumentID
                        ' With a theme given, both IDs here are 0 or more, since a negative lookup
                        ' result has already exited.
                        .Add("ThemeID", Data.SqlDbType.Int).Value = ThemeID
                        .Add("ThemeIDNotThemeable", Data.SqlDbType.Int).Value = ThemeIDNotThemeable
                    End With
                    Using da As New Data.SqlClient.SqlDataAdapter(CMD)
                        ' Fill appends to the typed table in place. Since Clear emptied it at the
                        ' start, it now holds exactly this query's rows, in the order the query
                        ' returned them: Created descending.
                        da.Fill(_tblToolFile)
                    End Using
                End Using
                ' The connection is closed before CheckFilesExist, so the scan works only on the
                ' in-memory table.
                sqLiteCon.Close()
            End Using
            ' Runs inside the Try, so a bad column value in a row is reported as a load error and
            ' the function returns False with _DBLoadListParams unchanged.
            CheckFilesExist(_tblToolFile)
        Catch ex As Exception
            ' The exception form of ErrorArgs passes ex along, so a handler sees the underlying
            ' SqlException or the cast error raised inside CheckFilesExist.
            RaiseEvent ErrorOccurred(New OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs(Me.GetType.Name, "LoadListFromDatabase", ex, "Fehler beim Laden"))
            Exit Function
        End Try

        ' Stored only after a successful load and replayed by HandleDataChanged. After a failed
        ' load, a DataChanged reloads the last document that loaded, while _ifk_tblDocumentID
        ' already holds the new one.
        _DBLoadListParams.tblDocumentID = tblDocumentID
        ' Theme is stored as received, even Nothing or "", so a reload takes the same query branch
        ' as this call.
        _DBLoadListParams.Theme = Theme

        ' This is also reached when the document has no rows. The load counts as successful with
        ' every entry at ID 0 and Exists False, even though CheckFilesExist returned False.
        Ret = True

        Return Ret
    End Function

    ''' <summary>
    ''' Stores a solid template under DocTyp STEP_Solid_Template, FileClass Template and
    ''' SubFileClass STEP_Solid_Template with the caller's Theme. The next load reads it into
    ''' Exists_TemplateSolid.
    ''' </summary>
    Public Function AddTemplateSolid(ByVal FilePath As String, ByVal Theme As String) As Boolean
        ' This class sets _ifk_tblDocumentID only in LoadListFromDatabase. While it is 0, Exit
        ' Function returns the Boolean default False without storing anything. Every Add... method
        ' below except AddStepFreigabeModell has this guard.
        If _ifk_tblDocumentID = 0 Then
            ' Once any LoadList has run with a nonzero document ID, even one that then failed,
            ' this guard passes. LoadList(0) sets the ID to 0 and blocks every guarded adder.
            Exit Function
        End If

        ' Add signals failure with a negative result, mapped here to False. No Add... method
        ' updates the Exists_... entries. They change only when the list is loaded again.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_Template, Theme) < 0 Then
            ' Only the sign of Add's result matters. Zero and every positive value count as
            ' success.
            Return False
        End If
        ' True means only that Add did not report failure. FileTemplateSolid still loads the
        ' previous ID until LoadList runs again.
        Return True

    End Function
    ''' <summary>
    ''' This is the DIN4000 variant of AddTemplateSolid, filling Exists_TemplateSolid4003 on the
    ''' next load.
    ''' </summary>
    Public Function AddTemplateSolid4003(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' The 4003 variants differ from their plain counterparts only in the ...DIN4000
        ' SubFileClass; DocTyp and FileClass are shared.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores an assembly template under DocTyp STEP_Assembly_Template and FileClass Template with
    ''' the caller's Theme.
    ''' </summary>
    Public Function AddTemplateAssembly(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' CheckFilesExist has exactly one branch for this triple, the one that fills
        ' Exists_TemplateAssembly.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_Template, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the DIN4000 variant of AddTemplateAssembly.
    ''' </summary>
    Public Function AddTemplateAssembly4003(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass STEP_Assembly_TemplateDIN4000 routes the row to Exists_TemplateAssembly4003
        ' and so to FileTemplateAssembly4003.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores a color picture under DocTyp DocPicture and FileClass Picture. The caller's Theme is
    ''' passed on unchanged.
    ''' </summary>
    Public Function AddPictureColor_R(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' _R stores SubFileClass PictureColorRisikoColor and _L stores PictureColorRisikoKurz. The
        ' gray pair follows the same pairing, and CheckFilesExist maps them back the same way.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the _L partner of AddPictureColor_R. It shares DocTyp and FileClass and differs in
    ''' SubFileClass.
    ''' </summary>
    Public Function AddPictureColor_L(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' The next load reads this into Exists_PictureColor_L, where the newest such row replaces
        ' any earlier one as the entry's ID.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the gray _R picture with the caller's Theme.
    ''' </summary>
    Public Function AddPictureGray_R(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass PictureGrayRisikoColor routes the row to Exists_PictureGray_R.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the gray _L partner. It uses SubFileClass PictureGrayRisikoKurz.
    ''' </summary>
    Public Function AddPictureGray_L(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' The next load reads the row into Exists_PictureGray_L.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores an OBJ solid with the caller's Theme, read back through FileViewing_OBJ_Solid.
    ''' </summary>
    Public Function AddViewing_OBJ_Solid(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' The OBJ kinds share DocTyp OBJ3DView and FileClass Viewing; only OBJ_Solid versus
        ' OBJ_Assembly separates them.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the assembly counterpart of AddViewing_OBJ_Solid.
    ''' </summary>
    Public Function AddViewing_OBJ_Assembly(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass OBJ_Assembly routes the row to Exists_Viewing_OBJ_Assembly.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores an STL file with the caller's Theme. After the next load File3DSTL returns it, built
    ''' on a fresh cache object, since ClearMe drops that cache.
    ''' </summary>
    Public Function AddSTL(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' Must stay DocTyp _3DViewing with STL_Solid, the triple CheckFilesExist reads into
        ' Exists_STL.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DViewing, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STL_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores an SAT solid with the caller's Theme, read back through FileSAT.
    ''' </summary>
    Public Function AddSAT(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SAT kinds use DocTyp _3DBody; SAT_Solid versus SAT_Assembly decides between FileSAT and
        ' FileSATAssy.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the assembly counterpart of AddSAT, read back through FileSATAssy.
    ''' </summary>
    Public Function AddSATAssy(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass SAT_Assembly routes the row to Exists_SAT_Assembly.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores a STEP solid with the caller's Theme, read back through FileSTEP_Solid.
    ''' </summary>
    Public Function AddSTEP(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' All six STEP kinds share DocTyp STEP_2DView and FileClass CAD_3D; only SubFileClass
        ' tells them apart.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the DIN4000 variant of AddSTEP, read back through FileSTEP_Solid4003.
    ''' </summary>
    Public Function AddSTEP4003(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass STEP_SolidDIN4000 routes the row to Exists_STEP4003.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_SolidDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores a STEP assembly with the caller's Theme, read back through FileSTEP_Assembly.
    ''' </summary>
    Public Function AddSTEPAssy(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass STEP_Assembly routes the row to Exists_STEP_Assembly.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the DIN4000 variant of AddSTEPAssy.
    ''' </summary>
    Public Function AddSTEPAssy4003(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass STEP_AssemblyDIN4000 routes the row to Exists_STEP_Assembly4003.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the solid of an assembly, read back through FileSTEP_Assembly_Solid.
    ''' </summary>
    Public Function AddSTEPAssySolid(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass STEP_Solid_Assembly routes the row to Exists_STEP_Assembly_Solid.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_Assembly, Theme) < 0 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' This is the DIN4000 variant of AddSTEPAssySolid.
    ''' </summary>
    Public Function AddSTEPAssySolid4003(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass STEP_Solid_AssemblyDIN4000 routes the row to
        ' Exists_STEP_Assembly_Solid4003.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If

        Return True
    End Function
    Public Function AddStepFreigabeModell(ByVal FilePath As String, ByVal Theme As String) As Boolean
        Return True

    End Function
    ''' <summary>
    ''' Stores the _Re GIF under DocTyp _3DImage and FileClass Picture.
    ''' </summary>
    Public Function Add3DGif_Re(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' The Theme parameter is ignored. The file is always stored under "notThemeable", so a
        ' themed LoadList returns it for every theme. The same holds for all 3D picture, DXF,
        ' preview, PDF and PNG adders below.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Re, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the _Li partner of Add3DGif_Re, read back through File3DGIF_Li.
    ''' </summary>
    Public Function Add3DGif_Li(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass _3D_Gif_Li routes the row to Exists_3DGif_Li, whatever Theme the caller
        ' passed.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Li, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the web preview picture, read back through File3DPictureWEB.
    ''' </summary>
    Public Function Add3DWEBColor(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Stored with FileClass Picture under DocTyp Preview. CheckFilesExist reads it into
        ' Exists_3DPictureWEB, not the 2D preview entries.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureWEB_Preview_Color, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the color print-on-demand picture under DocTyp Preview and FileClass Picture.
    ''' </summary>
    Public Function Add3DPicturePoDColor(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass Preview_ColorPrintOnDemand routes the row to Exists_3DPictureColorPoD.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.Preview_ColorPrintOnDemand, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the gray counterpart of Add3DPicturePoDColor.
    ''' </summary>
    Public Function Add3DPicturePoDGray(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass PictureGrayRisikoPreviewPoD routes the row to Exists_3DPictureGrayPoD.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoPreviewPoD, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores a DXF, read back through FileDxf. Theme is ignored.
    ''' </summary>
    Public Function AddDxf(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Of the three kinds that use SubFileClass DXF, DocTyp _2DView makes this one Exists_Dxf.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the BMG DXF under the same DocTyp and FileClass as AddDxf.
    ''' </summary>
    Public Function AddDxf_BMG(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass DXF_BMG routes the row to Exists_Dxf_BMG instead of Exists_Dxf.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF_BMG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the 2D preview picture, read back through FilePreview.
    ''' </summary>
    Public Function AddPreview(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' FileClass _2D separates this preview from the Picture-class previews that share DocTyp
        ' Preview.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the thumbnail preview, read back through FilePreview_Thumb.
    ''' </summary>
    Public Function AddPreview_Thumb(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' SubFileClass PreviewPicture_ThumbPreview keeps this row apart from the full preview,
        ' which shares its DocTyp and FileClass.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture_ThumbPreview, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the PDF, read back through FilePDF. Theme is ignored.
    ''' </summary>
    Public Function AddPDF(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass PDF_MMTQ_Korrektur is what CheckFilesExist reads into Exists_PDF.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_MMTQ_Korrektur, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the original PDF, read back through FilePDFOrig.
    ''' </summary>
    Public Function AddPDFOrig(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass DXF with DocTyp PDF. The DocTyp makes CheckFilesExist file this under
        ' Exists_PDFOrig and not Exists_Dxf, so it must stay PDF.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the PNG taken from the PDF, read back through FilePNG_PDF.
    ''' </summary>
    Public Function AddPNG_PDF(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' DocTyp Preview with SubFileClass PDF_PNG becomes Exists_PNG_PDF.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_PNG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the original PNG, read back through FilePNGOrig.
    ''' </summary>
    Public Function AddPNGOrig(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass DXF with DocTyp Preview becomes Exists_PNGOrig. Changing either value moves
        ' the file to another entry.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the DIN4000 XML, read back through FileXMLDIN4000.
    ''' </summary>
    Public Function AddXMLDIN4000(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' Unlike the 2D kinds above, the DIN4000 adders keep the caller's Theme.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.xmlDIN400, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_XML_DIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Stores the simple DIN4000 ZIP with the caller's Theme, read back through
    ''' FileZIP_DIN4000_SIMPLE.
    ''' </summary>
    Public Function AddZIP_DIN4000_SIMPLE(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass Miscellaneous_ZIP_DIN4000_SIMPLE routes the row to
        ' Exists_ZIP_DIN4000_SIMPLE.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_SIMPLE, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Stores the DIN26100 variant of the DIN4000 ZIP with the caller's Theme.
    ''' </summary>
    Public Function AddZIP_DIN4000_DIN26100(ByVal FilePath As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        ' SubFileClass Miscellaneous_ZIP_DIN4000_DIN26100 routes the row to
        ' Exists_ZIP_DIN4000_DIN26100.
        If Add(FilePath, _ifk_tblDocumentID, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_DIN26100, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    'FILE Stream Functions
    Public Function AddTemplateSolid(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        ' Stream overloads take the name and extension separately because a stream carries no
        ' path. Kinds, guard and theme rules match the path overloads.
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' The base Add takes the document ID between FileName and FileExt, so the argument order
        ' differs from this method's signature.
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_Template, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddTemplateSolid4003, with the same triple and the caller's
    ''' Theme.
    ''' </summary>
    Public Function AddTemplateSolid4003(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Rows from this overload and from the path overload fill the same entry. The next load
        ' keeps whichever row has the later Created value.
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddTemplateAssembly.
    ''' </summary>
    Public Function AddTemplateAssembly(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_Template, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddTemplateAssembly4003.
    ''' </summary>
    Public Function AddTemplateAssembly4003(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the FileStream form of AddPictureColor_R. It keeps the caller's Theme.
    ''' </summary>
    Public Function AddPictureColor_R(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Example: if AddPictureColor_R succeeds first with a path and then with a stream, the
        ' next load sees two PictureColorRisikoColor rows, and the one with the later Created
        ' value becomes Exists_PictureColor_R.
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPictureColor_L.
    ''' </summary>
    Public Function AddPictureColor_L(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPictureGray_R.
    ''' </summary>
    Public Function AddPictureGray_R(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPictureGray_L.
    ''' </summary>
    Public Function AddPictureGray_L(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the FileStream form of AddViewing_OBJ_Solid.
    ''' </summary>
    Public Function AddViewing_OBJ_Solid(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddViewing_OBJ_Assembly.
    ''' </summary>
    Public Function AddViewing_OBJ_Assembly(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the FileStream form of AddSTL, read back through File3DSTL after the next load.
    ''' </summary>
    Public Function AddSTL(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DViewing, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STL_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSAT.
    ''' </summary>
    Public Function AddSAT(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSATAssy.
    ''' </summary>
    Public Function AddSATAssy(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEP, filling Exists_STEP on the next load.
    ''' </summary>
    Public Function AddSTEP(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEP4003.
    ''' </summary>
    Public Function AddSTEP4003(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_SolidDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEPAssy.
    ''' </summary>
    Public Function AddSTEPAssy(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEPAssy4003.
    ''' </summary>
    Public Function AddSTEPAssy4003(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEPAssySolid.
    ''' </summary>
    Public Function AddSTEPAssySolid(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' This is the FileStream form of AddSTEPAssySolid4003.
    ''' </summary>
    Public Function AddSTEPAssySolid4003(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True
    End Function
    Public Function AddStepFreigabeModell(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        Return True

    End Function
    Public Function Add3DGif_Re(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Theme is ignored here too; the file goes under "notThemeable".
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Re, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of Add3DGif_Li. Theme is ignored and "notThemeable" is used.
    ''' </summary>
    Public Function Add3DGif_Li(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Li, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of Add3DWEBColor, stored under "notThemeable".
    ''' </summary>
    Public Function Add3DWEBColor(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureWEB_Preview_Color, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of Add3DPicturePoDColor.
    ''' </summary>
    Public Function Add3DPicturePoDColor(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.Preview_ColorPrintOnDemand, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of Add3DPicturePoDGray.
    ''' </summary>
    Public Function Add3DPicturePoDGray(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoPreviewPoD, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddDxf. It keeps DocTyp _2DView, which is what maps the row
    ''' to Exists_Dxf.
    ''' </summary>
    Public Function AddDxf(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddDxf_BMG.
    ''' </summary>
    Public Function AddDxf_BMG(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF_BMG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPreview.
    ''' </summary>
    Public Function AddPreview(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPreview_Thumb.
    ''' </summary>
    Public Function AddPreview_Thumb(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture_ThumbPreview, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPDF.
    ''' </summary>
    Public Function AddPDF(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_MMTQ_Korrektur, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    Public Function AddPDFOrig(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Same SubFileClass DXF with DocTyp PDF as the path overload, read back as Exists_PDFOrig.
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddPNG_PDF.
    ''' </summary>
    Public Function AddPNG_PDF(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_PNG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    Public Function AddPNGOrig(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Same SubFileClass DXF with DocTyp Preview as the path overload, read back as
        ' Exists_PNGOrig.
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddXMLDIN4000. It is named with a _stream suffix instead of
    ''' overloading, and it stores the same triple with the caller's Theme.
    ''' </summary>
    Public Function AddXMLDIN4000_stream(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.xmlDIN400, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_XML_DIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddZIP_DIN4000_SIMPLE, named with a _stream suffix.
    ''' </summary>
    Public Function AddZIP_DIN4000_SIMPLE_stream(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_SIMPLE, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the FileStream form of AddZIP_DIN4000_DIN26100, named with a _stream suffix.
    ''' </summary>
    Public Function AddZIP_DIN4000_DIN26100_stream(ByVal theFileStream As FileStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theFileStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip, clsDefinition.FileClass.Miscellaneous, clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_DIN26100, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    'MemoryStreams
    Public Function AddTemplateSolid(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        ' MemoryStream overloads follow the FileStream ones; overload resolution on the stream
        ' type picks the matching base Add.
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_Template, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddTemplateSolid4003.
    ''' </summary>
    Public Function AddTemplateSolid4003(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Solid_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddTemplateAssembly.
    ''' </summary>
    Public Function AddTemplateAssembly(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_Template, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddTemplateAssembly4003.
    ''' </summary>
    Public Function AddTemplateAssembly4003(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template, clsDefinition.FileClass.Template, clsDefinition.SubFileClass.STEP_Assembly_TemplateDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the MemoryStream form of AddPictureColor_R, with the caller's Theme.
    ''' </summary>
    Public Function AddPictureColor_R(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPictureColor_L.
    ''' </summary>
    Public Function AddPictureColor_L(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureColorRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPictureGray_R.
    ''' </summary>
    Public Function AddPictureGray_R(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoColor, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPictureGray_L.
    ''' </summary>
    Public Function AddPictureGray_L(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoKurz, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the MemoryStream form of AddViewing_OBJ_Solid.
    ''' </summary>
    Public Function AddViewing_OBJ_Solid(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddViewing_OBJ_Assembly.
    ''' </summary>
    Public Function AddViewing_OBJ_Assembly(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView, clsDefinition.FileClass.Viewing, clsDefinition.SubFileClass.OBJ_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the MemoryStream form of AddSTL.
    ''' </summary>
    Public Function AddSTL(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DViewing, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STL_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSAT.
    ''' </summary>
    Public Function AddSAT(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSATAssy.
    ''' </summary>
    Public Function AddSATAssy(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.SAT_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEP.
    ''' </summary>
    Public Function AddSTEP(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEP4003.
    ''' </summary>
    Public Function AddSTEP4003(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_SolidDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEPAssy.
    ''' </summary>
    Public Function AddSTEPAssy(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Assembly, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEPAssy4003.
    ''' </summary>
    Public Function AddSTEPAssy4003(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEPAssySolid.
    ''' </summary>
    Public Function AddSTEPAssySolid(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_Assembly, Theme) < 0 Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddSTEPAssySolid4003.
    ''' </summary>
    Public Function AddSTEPAssySolid4003(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If

        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView, clsDefinition.FileClass.CAD_3D, clsDefinition.SubFileClass.STEP_Solid_AssemblyDIN4000, Theme) < 0 Then
            Return False
        End If

        Return True
    End Function
    Public Function AddStepFreigabeModell(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        Return True

    End Function
    Public Function Add3DGif_Re(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' Theme is ignored; stored under "notThemeable".
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Re, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of Add3DGif_Li, stored under "notThemeable".
    ''' </summary>
    Public Function Add3DGif_Li(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass._3D_Gif_Li, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of Add3DWEBColor.
    ''' </summary>
    Public Function Add3DWEBColor(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureWEB_Preview_Color, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of Add3DPicturePoDColor.
    ''' </summary>
    Public Function Add3DPicturePoDColor(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.Preview_ColorPrintOnDemand, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of Add3DPicturePoDGray.
    ''' </summary>
    Public Function Add3DPicturePoDGray(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass.Picture, clsDefinition.SubFileClass.PictureGrayRisikoPreviewPoD, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' This is the MemoryStream form of AddDxf.
    ''' </summary>
    Public Function AddDxf(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddDxf_BMG.
    ''' </summary>
    Public Function AddDxf_BMG(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF_BMG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPreview.
    ''' </summary>
    Public Function AddPreview(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPreview_Thumb.
    ''' </summary>
    Public Function AddPreview_Thumb(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PreviewPicture_ThumbPreview, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPDF.
    ''' </summary>
    Public Function AddPDF(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_MMTQ_Korrektur, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    Public Function AddPDFOrig(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' DocTyp PDF with SubFileClass DXF, read back as Exists_PDFOrig.
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' This is the MemoryStream form of AddPNG_PDF.
    ''' </summary>
    Public Function AddPNG_PDF(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.PDF_PNG, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
    Public Function AddPNGOrig(ByVal theMemoryStream As MemoryStream, ByVal FileName As String, ByVal FileExt As String, ByVal Theme As String) As Boolean
        If _ifk_tblDocumentID = 0 Then
            Exit Function
        End If
        ' DocTyp Preview with SubFileClass DXF, read back as Exists_PNGOrig.
        If Add(theMemoryStream, FileName, _ifk_tblDocumentID, FileExt, Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview, clsDefinition.FileClass._2D, clsDefinition.SubFileClass.DXF, "notThemeable") < 0 Then
            Return False
        End If
        Return True

    End Function
#End Region


    ''' <summary>
    ''' Sets the Exists flag and tblToolFileID of each known kind from the given rows. It never
    ''' resets an entry, so it relies on the caller having cleared them first. Called twice without
    ''' ClearMe, the IDs found the first time stay. For Nothing or an empty table it returns False
    ''' and changes nothing; otherwise it returns True after the full scan.
    ''' </summary>
    Protected Function CheckFilesExist(ByRef DataTable As DataTable) As Boolean
        ' Exit Function here returns False. LoadListFromDatabase ignores that result, so both
        ' cases still count as a successful load there.
        If IsNothing(DataTable) Then Exit Function
        ' With zero rows, every entry keeps the value ClearMe gave it: ID 0 and Exists False.
        If DataTable.Rows.Count < 1 Then Exit Function

        ' Rows arrive ordered by Created descending, and each kind keeps only its first matching
        ' row (the Continue For once Exists is True). So every Exists_... entry ends up pointing
        ' at the newest file of that kind. Rows whose triple matches none of the branches below
        ' are ignored.
        For Each theRow As DataRow In DataTable.Rows
            ' No two branches share a DocTyp/FileClass/FileSubClass triple, so the branch order
            ' does not decide which entry a row lands in. CShort throws InvalidCastException for a
            ' DBNull in any of the three columns. When called from LoadListFromDatabase, that ends
            ' in its Catch and the load returns False.
            If CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Solid Then
                ' An entry already set holds a newer row of this kind, so this older row is
                ' skipped.
                If _Exists_STEP.Exists = True Then Continue For
                ' Rows of two kinds never compete for one entry, because each entry is written
                ' only inside its own branch.
                _Exists_STEP.Exists = True
                ' Worked case: STEP_Solid rows with IDs 31 (newer) and 12 arrive as 31, then 12.
                ' Row 31 sets Exists and ID here, and row 12 is skipped by the check above, so
                ' FileSTEP_Solid loads 31.
                _Exists_STEP.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Assembly Then
                If _Exists_STEP_Assembly.Exists = True Then Continue For
                _Exists_STEP_Assembly.Exists = True
                ' This holds the newest STEP_Assembly row. A STEP_Solid_Assembly row reaches a
                ' different branch further down.
                _Exists_STEP_Assembly.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_SolidDIN4000 Then
                If _Exists_STEP4003.Exists = True Then Continue For
                _Exists_STEP4003.Exists = True
                ' This holds the newest STEP_SolidDIN4000 row, independent of the plain STEP_Solid
                ' entry. A document can have both set.
                _Exists_STEP4003.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_AssemblyDIN4000 Then
                If _Exists_STEP_Assembly4003.Exists = True Then Continue For
                _Exists_STEP_Assembly4003.Exists = True
                _Exists_STEP_Assembly4003.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Solid_Assembly Then
                If _Exists_STEP_Assembly_Solid.Exists = True Then Continue For
                _Exists_STEP_Assembly_Solid.Exists = True
                _Exists_STEP_Assembly_Solid.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Solid_AssemblyDIN4000 Then
                If _Exists_STEP_Assembly_Solid4003.Exists = True Then Continue For
                _Exists_STEP_Assembly_Solid4003.Exists = True
                ' This is the last of the six branches that share DocTyp STEP_2DView and FileClass
                ' CAD_3D.
                _Exists_STEP_Assembly_Solid4003.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.SAT_Solid Then
                If _Exists_SAT_Solid.Exists = True Then Continue For
                _Exists_SAT_Solid.Exists = True
                ' Rows with DocTyp _3DBody reach only this branch and the next one. Any other
                ' SubFileClass under _3DBody is ignored.
                _Exists_SAT_Solid.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DBody AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.SAT_Assembly Then
                If _Exists_SAT_Assembly.Exists = True Then Continue For
                _Exists_SAT_Assembly.Exists = True
                _Exists_SAT_Assembly.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DViewing AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.CAD_3D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STL_Solid Then
                If _Exists_STL.Exists = True Then Continue For
                _Exists_STL.Exists = True
                ' This is the only branch with DocTyp _3DViewing. An STL row stored under any
                ' other DocTyp never sets Exists_STL.
                _Exists_STL.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureColorRisikoColor Then
                If _Exists_PictureColor_R.Exists = True Then Continue For
                _Exists_PictureColor_R.Exists = True
                ' The four DocPicture branches differ only in SubFileClass. The _R and _L suffixes
                ' map to RisikoColor and RisikoKurz.
                _Exists_PictureColor_R.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureColorRisikoKurz Then
                If _Exists_PictureColor_L.Exists = True Then Continue For
                _Exists_PictureColor_L.Exists = True
                _Exists_PictureColor_L.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureGrayRisikoColor Then
                If _Exists_PictureGray_R.Exists = True Then Continue For
                _Exists_PictureGray_R.Exists = True
                _Exists_PictureGray_R.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.DocPicture AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureGrayRisikoKurz Then
                If _Exists_PictureGray_L.Exists = True Then Continue For
                _Exists_PictureGray_L.Exists = True
                _Exists_PictureGray_L.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Viewing AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.OBJ_Solid Then
                If _Exists_Viewing_OBJ_Solid.Exists = True Then Continue For
                _Exists_Viewing_OBJ_Solid.Exists = True
                ' This is the first of the two OBJ3DView branches, which need FileClass Viewing.
                _Exists_Viewing_OBJ_Solid.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.OBJ3DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Viewing AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.OBJ_Assembly Then
                If _Exists_Viewing_OBJ_Assembly.Exists = True Then Continue For
                _Exists_Viewing_OBJ_Assembly.Exists = True
                _Exists_Viewing_OBJ_Assembly.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Template AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Solid_Template Then
                If _Exists_TemplateSolid.Exists = True Then Continue For
                _Exists_TemplateSolid.Exists = True
                ' The template branches need FileClass Template. A STEP_Solid_Template DocTyp with
                ' any other FileClass matches nothing.
                _Exists_TemplateSolid.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Solid_Template AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Template AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Solid_TemplateDIN4000 Then
                If _Exists_TemplateSolid4003.Exists = True Then Continue For
                _Exists_TemplateSolid4003.Exists = True
                _Exists_TemplateSolid4003.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Template AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Assembly_Template Then
                If _Exists_TemplateAssembly.Exists = True Then Continue For
                _Exists_TemplateAssembly.Exists = True
                _Exists_TemplateAssembly.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.STEP_Assembly_Template AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Template AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.STEP_Assembly_TemplateDIN4000 Then
                If _Exists_TemplateAssembly4003.Exists = True Then Continue For
                _Exists_TemplateAssembly4003.Exists = True
                _Exists_TemplateAssembly4003.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass._3D_Gif_Re Then
                If _Exists_3DGif_Re.Exists = True Then Continue For
                _Exists_3DGif_Re.Exists = True
                ' Both GIF branches need DocTyp _3DImage and FileClass Picture.
                _Exists_3DGif_Re.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._3DImage AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass._3D_Gif_Li Then
                If _Exists_3DGif_Li.Exists = True Then Continue For
                _Exists_3DGif_Li.Exists = True
                _Exists_3DGif_Li.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureWEB_Preview_Color Then
                If _Exists_3DPictureWEB.Exists = True Then Continue For
                _Exists_3DPictureWEB.Exists = True
                ' This is the first of the three Preview branches with FileClass Picture. Preview
                ' rows with FileClass _2D go to the preview, thumbnail and PNG entries below.
                _Exists_3DPictureWEB.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.Preview_ColorPrintOnDemand Then
                If _Exists_3DPictureColorPoD.Exists = True Then Continue For
                _Exists_3DPictureColorPoD.Exists = True
                _Exists_3DPictureColorPoD.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Picture AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PictureGrayRisikoPreviewPoD Then
                If _Exists_3DPictureGrayPoD.Exists = True Then Continue For
                _Exists_3DPictureGrayPoD.Exists = True
                _Exists_3DPictureGrayPoD.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.DXF Then
                If _Exists_Dxf.Exists = True Then Continue For
                _Exists_Dxf.Exists = True
                ' Worked case: three rows share SubFileClass DXF and FileClass _2D with DocTyp
                ' _2DView, PDF and Preview. They land in Exists_Dxf, Exists_PDFOrig and
                ' Exists_PNGOrig respectively.
                _Exists_Dxf.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp._2DView AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.DXF_BMG Then
                If _Exists_Dxf_BMG.Exists = True Then Continue For
                _Exists_Dxf_BMG.Exists = True
                _Exists_Dxf_BMG.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PreviewPicture Then
                If _Exists_Preview.Exists = True Then Continue For
                _Exists_Preview.Exists = True
                _Exists_Preview.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PreviewPicture_ThumbPreview Then
                If _Exists_Preview_Thumb.Exists = True Then Continue For
                _Exists_Preview_Thumb.Exists = True
                ' The thumbnail and the full preview share DocTyp Preview and FileClass _2D. Only
                ' SubFileClass separates them.
                _Exists_Preview_Thumb.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PDF_MMTQ_Korrektur Then
                If _Exists_PDF.Exists = True Then Continue For
                _Exists_PDF.Exists = True
                ' This is the first of the two PDF-DocTyp branches. SubFileClass
                ' PDF_MMTQ_Korrektur selects it.
                _Exists_PDF.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.PDF AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.DXF Then
                ' PDFOrig, PNGOrig and Dxf all carry SubFileClass DXF with FileClass _2D. Only
                ' DocTyp (PDF, Preview, _2DView) tells them apart here.
                If _Exists_PDFOrig.Exists = True Then Continue For
                _Exists_PDFOrig.Exists = True
                _Exists_PDFOrig.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.PDF_PNG Then
                If _Exists_PNG_PDF.Exists = True Then Continue For
                _Exists_PNG_PDF.Exists = True
                ' PDF_PNG is tested before the Preview/DXF branch below. Since their SubFileClass
                ' values differ, the order changes nothing.
                _Exists_PNG_PDF.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Preview AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass._2D AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.DXF Then
                If _Exists_PNGOrig.Exists = True Then Continue For
                _Exists_PNGOrig.Exists = True
                _Exists_PNGOrig.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.xmlDIN400 AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Miscellaneous AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.Miscellaneous_XML_DIN4000 Then
                If _Exists_XMLDIN4000.Exists = True Then Continue For
                _Exists_XMLDIN4000.Exists = True
                ' The DocTyp is named xmlDIN400 in the enum. The adders use the same member, so
                ' the names match.
                _Exists_XMLDIN4000.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Miscellaneous AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_SIMPLE Then
                If _Exists_ZIP_DIN4000_SIMPLE.Exists = True Then Continue For
                _Exists_ZIP_DIN4000_SIMPLE.Exists = True
                _Exists_ZIP_DIN4000_SIMPLE.ID = CInt(theRow.Item("tblToolFileID"))
            ElseIf CShort(theRow.Item("DocTyp")) = Global.OBREREN.Global.Enums.Definitions.Enums.DocTyp.Zip AndAlso CShort(theRow.Item("FileClass")) = clsDefinition.FileClass.Miscellaneous AndAlso CShort(theRow.Item("FileSubClass")) = clsDefinition.SubFileClass.Miscellaneous_ZIP_DIN4000_DIN26100 Then
                If _Exists_ZIP_DIN4000_DIN26100.Exists = True Then Continue For
                _Exists_ZIP_DIN4000_DIN26100.Exists = True
                ' This is the last branch. A row matching none of the 35 branches passes through
                ' without effect.
                _Exists_ZIP_DIN4000_DIN26100.ID = CInt(theRow.Item("tblToolFileID"))
            End If
        Next
        ' It returns True even when no row matched any branch, so True says only that rows were
        ' present.
        Return True
    End Function
#Region "Delete From DB based on ifk_tblDocumentID"
    ''' <summary>
    ''' Deletes every tblToolFile row of the loaded document (_ifk_tblDocumentID). Returns the number
    ''' of rows ExecuteNonQuery reports, which can be 0. Returns -1 when no document is loaded or the
    ''' delete did not run.
    ''' </summary>
    Public Function Delete() As Integer
        ' -1 stays the result on every path that does not reach ExecuteNonQuery: no document, no
        ' open connection, or an exception before the delete ran.
        Dim Ret As Integer = -1

        ' Without a loaded document nothing is deleted, no event is raised, and -1 is returned.
        If _ifk_tblDocumentID = 0 Then
        Else
            Try
                ' The appended Application Name keyword labels this connection as seen on the SQL
                ' Server side.
                Using con As New SqlClient.SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsToolFile'")
                    ' An exception from Open lands in one of the Catch blocks below, which raises
                    ' ErrorOccurred with Ret still -1.
                    con.Open()
                    If con.State <> ConnectionState.Open Then
                        RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFile", "Delete", "Löschen fehlgeschlagen." & vbCrLf & "Es konnte keine Verbindung aufgebaut werden." & vbCrLf & "Bitte überprüfen Sie Ihre Netzwerkverbindung"))   'No Connection
                        ' Exit Function inside Using disposes the connection; Ret is still -1.
                        Exit Function
                    End If
                    ' Deletes by document, not by kind or theme. Every file row of the document
                    ' goes, including rows of other themes and "notThemeable" rows that a themed
                    ' list may not have shown.
                    Using cmd As New SqlClient.SqlCommand("delete from tblToolFile where fk_tblDocumentID=@ID", con)
                        With cmd.Parameters
                            ' This is _ifk_tblDocumentID, which can name a document whose last
                            ' LoadList failed, not necessarily the one stored in
                            ' _DBLoadListParams.
                            .Add("ID", Data.SqlDbType.Int).Value = _ifk_tblDocumentID
                        End With
                        ' Ret takes the deleted row count before the local state is cleared and
                        ' reloaded below.
                        Ret = cmd.ExecuteNonQuery
                    End Using
                    ' The reload below opens its own connection, and this one is closed first.
                    con.Close()
                    ' Clears the local list, then reloads with the last successful LoadList
                    ' arguments.
                    Me.ClearMe()
                    ' Worked case: document 42 was the last successful load, and Delete removes
                    ' its 5 rows. The reload finds none, every entry stays at ID 0 with Exists
                    ' False, and Delete returns 5. A failed reload shows only through
                    ' ErrorOccurred, not in Ret.
                    Me.HandleDataChanged()
                End Using
            Catch SqlEx As System.Data.SqlClient.SqlException
                ' 547 is the SQL Server error for a statement that conflicts with a constraint,
                ' such as a foreign key from another table still pointing at these rows. The
                ' delete does not take effect then.
                If SqlEx.Number = 547 Then
                    RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFile", "Delete", SqlEx, "Löschen fehlgeschlagen." & vbCrLf & "Der Datensatz kann nicht gelöscht werden," & vbCrLf & "da er noch in Verbindung mit einem anderen Datensatz steht."))
                Else
                    ' Any other SQL Server error, including a failed Open, is reported with the
                    ' generic message and the SqlException attached.
                    RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFile", "Delete", SqlEx, "Löschen fehlgeschlagen."))
                End If
            Catch ex As Exception
                ' Non-SQL exceptions end here, including those thrown by the reload's theme
                ' lookup. Ret keeps what it held: -1 before the delete, or the row count after it.
                RaiseEvent ErrorOccurred(New Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs("clsToolFile", "Delete", ex, "Löschen fehlgeschlagen."))  'Löschen nicht möglich!
            End Try
        End If
        ' A caller can tell "nothing deleted" (0) from "not run" (-1), but not why the delete did
        ' not run. That comes only through ErrorOccurred.
        Return Ret
    End Function

    ''' <summary>
    ''' Shadows hides the base Clear by name. A call through a clsToolFileBase-typed reference runs
    ''' the base version and leaves this list and the Exists_... entries untouched. Overridable lets
    ''' a subclass replace it, including the call made at the start of LoadListFromDatabase.
    ''' </summary>
    Public Overridable Shadows Sub Clear()
        ' ClearMe leaves _ifk_tblDocumentID and _DBLoadListParams alone. After Clear, the Add...
        ' guards still pass for the last document and a DataChanged reloads it.
        Me.ClearMe()
    End Sub
#End Region

#Region "Clear Attributes"
    ''' <summary>
    ''' Removes the rows but keeps the same table instance, so the object handed out by tblToolFile
    ''' stays valid and is refilled in place by the next load.
    ''' </summary>
    Private Sub ClearMe()
        ' DataTable.Rows.Clear removes the rows from the table without marking them Deleted, so
        ' nothing here reaches the database.
        _tblToolFile.Rows.Clear()

        ' Of the cached file objects only _File3DSTL is dropped here. The others keep their
        ' instances, and the next read of their property calls Load on them again.
        _File3DSTL = Nothing
        ' Assigning Nothing to a structure resets it to its defaults: ID 0 and Exists False.
        _Exists_PictureColor_L = Nothing
        _Exists_PictureColor_R = Nothing
        _Exists_PictureGray_L = Nothing
        _Exists_PictureGray_R = Nothing
        _Exists_SAT_Assembly = Nothing
        _Exists_SAT_Solid = Nothing
        _Exists_STEP = Nothing
        _Exists_STEP4003 = Nothing
        _Exists_STEP_Assembly = Nothing
        _Exists_STEP_Assembly4003 = Nothing
        _Exists_STEP_Assembly_Solid = Nothing
        _Exists_STEP_Assembly_Solid4003 = Nothing
        ' After this reset, File3DSTL meets a new cache object and an ID of 0, so its next read
        ' calls Load(0) unless a later load finds an STL row.
        _Exists_STL = Nothing
        _Exists_TemplateAssembly = Nothing
        _Exists_TemplateAssembly4003 = Nothing
        _Exists_TemplateSolid = Nothing
        _Exists_TemplateSolid4003 = Nothing
        _Exists_Viewing_OBJ_Assembly = Nothing
        _Exists_Viewing_OBJ_Solid = Nothing
        _Exists_3DGif_Re = Nothing
        _Exists_3DGif_Li = Nothing
        _Exists_3DPictureColorPoD = Nothing
        _Exists_3DPictureGrayPoD = Nothing
        _Exists_3DPictureWEB = Nothing
        _Exists_Dxf = Nothing
        _Exists_Dxf_BMG = Nothing
        _Exists_PDF = Nothing
        _Exists_PDFOrig = Nothing
        _Exists_PNGOrig = Nothing
        _Exists_PNG_PDF = Nothing
        _Exists_Preview = Nothing
        _Exists_Preview_Thumb = Nothing
        ' Together, the assignments here reset all 35 entries that CheckFilesExist fills, one for
        ' each of its branches. A new kind needs a line here as well as a branch there.
        _Exists_XMLDIN4000 = Nothing
        _Exists_ZIP_DIN4000_DIN26100 = Nothing
        _Exists_ZIP_DIN4000_SIMPLE = Nothing
    End Sub
#End Region

End Class
End Namespace
