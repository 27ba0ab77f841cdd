' Defines the processing steps of a solid-model workflow and manages the files and help pictures
' attached to one article. clsDefinition holds the enums: SolidSTEP names each step, and its
' German EnumDescription text labels that step. clsSolid is driven by Load, which must run first.
' Load stores the MNR, clears earlier state, loads the tool record and fetches the article row.
' GetHelpPic then matches that article against the help pictures listed for a step. Each Add
' method either queues a file in _ToolFileBufferBase or hands it to the loaded tool, depending on
' whether _clsToolBase.ToolID is 0.
Imports System.ServiceModel
Imports Ewsweb
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.ToolBox.Dorveren
Imports OBREREN.Global.ToolBox.Dorveren.Artikel
Imports OBREREN.Global.Enums
Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.Global.Enums.Definitions.Enums
Imports System.IO
Imports Xfinium.Pdf.Render.Win

Namespace tool.solid
    Public Class clsDefinition
        ''' <summary>
        ''' Members are grouped by prefix: PartAssy, Part, Assy, Plane and UCS. The two numbers
        ''' after each prefix order the steps within a group. GetHelpPic takes one member as the key
        ''' for loading its picture list.
        ''' </summary>
        Public Enum SolidSTEP
            <Attributes.EnumDescription("Ausrichtung und Bilder")> PartAssy_1_1
            <Attributes.EnumDescription("Ausrichtung Schaft")> PartAssy_1_2
            <Attributes.EnumDescription("Elemente entfernen")> PartAssy_1_3

            <Attributes.EnumDescription("Geometrien vereinfachen")> Part_2_1
            <Attributes.EnumDescription("Öffnungen schliessen")> Part_2_2
            <Attributes.EnumDescription("Geometrie vereinfachen")> Part_2_3
            <Attributes.EnumDescription("OBREREN Part Logo")> Part_2_4

            <Attributes.EnumDescription("Koordinatensysteme, Farben und Neutralformate")> Part_3_1
            <Attributes.EnumDescription("Ebene Part setzen")> Part_3_2
            <Attributes.EnumDescription("Part Koordinatensystem setzen")> Part_3_3
            <Attributes.EnumDescription("Flächen Part einfärben")> Part_3_4

            <Attributes.EnumDescription("Assembly Struktur")> Assy_2_1
            <Attributes.EnumDescription("Neue Assembly Struktur erzeugen")> Assy_2_2

            <Attributes.EnumDescription("Geometrie-Vereinfachen")> Assy_3_1
            <Attributes.EnumDescription("OBREREN Assy Logo")> Assy_3_2

            <Attributes.EnumDescription("UCS, Farben und speichern")> Assy_4_1
            <Attributes.EnumDescription("Ebene Assy setzen")> Assy_4_2
            <Attributes.EnumDescription("Assy Koordinatensystem setzen")> Assy_4_3
            <Attributes.EnumDescription("Flächen Assy einfärben")> Assy_4_4

            <Attributes.EnumDescription("Extra Form Ebene setzen")> Plane_1_1
            <Attributes.EnumDescription("Extra Form Koordinatensysteme setzen")> UCS_1_1

        End Enum

        ''' <summary>
        ''' Stored as Short, with values 0, 1 and 2 in declaration order. A value created with New
        ''' is therefore Exception until it is assigned.
        ''' </summary>
        Public Enum GetStepTemplateReturnValue As Short
            <Attributes.EnumDescription("Exception")> [Exception]
            <Attributes.EnumDescription("FileNotFound")> FileNotFound
            <Attributes.EnumDescription("PathInvalid")> PathInvalid
        End Enum
    End Class

    Public Class clsSolid
        ''' <summary>
        ''' Holds the article rows for the current MNR. Load replaces it with the table returned by
        ''' the search, so any reference taken before Load goes stale.
        ''' </summary>
        Private _tblArtikel As New dsArtikel.tblArtikelDataTable
        Private _clsSolidHelpPicture As New clsSolidHelpPicture
        ''' <summary>
        ''' Loaded by MNR in Load and cleared in ClearMe. Every Add method except
        ''' AddStepFreigabeModell reads its ToolID to decide where the file goes.
        ''' </summary>
        Private _clsToolBase As New clsToolBase("", "de")
        ''' <summary>
        ''' Within this class, _Revision and _Version are only ever set to "" (here and in ClearMe).
        ''' Buffered files are therefore tagged with empty revision and version strings.
        ''' </summary>
        Private _Revision As String = ""
        Private _Version As String = ""
        ''' <summary>
        ''' Declared WithEvents so that HandleErrorOccurred is attached to its ErrorOccurred event.
        ''' Files added while ToolID is 0 are collected here rather than on the tool.
        ''' </summary>
        Private WithEvents _ToolFileBufferBase As New files.clsToolFileBufferBase()
        ''' <summary>
        ''' Set only by Load. An Add call made before Load passes "" as the MNR to the buffer.
        ''' </summary>
        Private _MNR As String = ""


        ''' <summary>
        ''' Errors raised by the file buffer are shown to the user in a modal message box. The Add
        ''' call that caused the error still returns according to the buffer's result.
        ''' </summary>
        Private Sub HandleErrorOccurred(ByVal ErrorArgs As Global.OBREREN.Global.ToolBox.ErrorHandling.ErrorArgs) Handles _ToolFileBufferBase.ErrorOccurred

            MsgBox(ErrorArgs.GetFormattedErrorText)

        End Sub

        ''' <summary>
        ''' Always returns True when no exception occurs: both branches below set bRueck to True. A
        ''' failed search is signalled by an empty article row, not by the return value.
        ''' </summary>
        Public Function Load(MNR As String, Revision As String, Version As String) As Boolean
            Dim bRueck As Boolean = False

            _MNR = MNR

            ' The article service is built for the OBREREN company on the SQL connection taken
            ' from the application settings.
            Dim ToolDorverenArtikel As New Artikel.DorverenArtikel(Dorveren.DorverenDefinition.Company.OBREREN, AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection)

            ' ClearMe runs before the tool record is loaded and the search runs. Values from a
            ' previous article therefore do not leak into the new one.
            ClearMe()

            _clsToolBase.Load(MNR)

            _tblArtikel = ToolDorverenArtikel.Search(Dorveren.DorverenDefinition.Artikel_Search.SearchForMNR, MNR)

            ' When the search does not return exactly one row, a blank row is appended. For
            ' example, 0 rows found leaves one empty row, and 2 rows found leaves 3. Callers such
            ' as GetHelpPic still get a non-empty table.
            If _tblArtikel.Rows.Count = 1 Then

                bRueck = True

            Else

                Debug.Print("Kein Artikel gefunden")

                ' NewtblArtikelRow only creates a row bound to the table's schema. The Rows.Add
                ' call on the next line is what actually puts it into the table.
                Dim NewRow As dsArtikel.tblArtikelRow = _tblArtikel.NewtblArtikelRow
                _tblArtikel.Rows.Add(NewRow)
                Debug.Print("Leerer Datensatz erzeugt")
                bRueck = True

            End If

            Debug.Print("clsSolid Load " & _tblArtikel.Rows.Count)

            Return bRueck

        End Function

        ''' <summary>
        ''' Returns Nothing when no help picture matches the article, or when loading the matched
        ''' picture fails. Load should have run first so that _tblArtikel holds the article row.
        ''' </summary>
        Public Function GetHelpPic(SolidStep As clsDefinition.SolidSTEP) As Image

            Dim bRueck As Image = Nothing

            Debug.Print("clsSolid GetHelpPic 1")

            ' Fills tblSolidHelpPicture with the candidate pictures for this step. The index that
            ' Parse returns below refers to rows of this list.
            _clsSolidHelpPicture.LoadList(SolidStep)

            Debug.Print("clsSolid Picture Count " & _clsSolidHelpPicture.tblSolidHelpPicture.Rows.Count & " Artikel " & _tblArtikel.Rows.Count)

            ' Parse compares the article rows with the loaded picture list. It returns a row index
            ' into tblSolidHelpPicture, and -1 means no match.
            Dim IndexTemplate As Integer = _clsSolidHelpPicture.Parse(_tblArtikel)

            If IndexTemplate = -1 Then

                bRueck = Nothing

            Else

                Debug.Print("clsSolid GetHelpPic 2")

                ' The picture is loaded by the ID in the tblSolidHelpPictureID column of the
                ' matched row. The Picture property is read only after Load reports True.
                If _clsSolidHelpPicture.Load(CInt(_clsSolidHelpPicture.tblSolidHelpPicture.Rows(IndexTemplate).Item("tblSolidHelpPictureID"))) = True Then

                    bRueck = _clsSolidHelpPicture.Picture

                Else

                End If

            End If

            Return bRueck

        End Function

        Public Function GetStepTemplate(FileName As String, Path As String) As clsDefinition.GetStepTemplateReturnValue

            Dim Return_Value As New clsDefinition.GetStepTemplateReturnValue

            Return_Value = clsDefinition.GetStepTemplateReturnValue.FileNotFound

            Return Return_Value

        End Function

        Public Function GetSolidTemplate(FilePath As String) As Boolean

            Dim bRueck As Boolean = False

            bRueck = True

            Return bRueck

        End Function

        Public Function GetSolidTemplate_DIN4003(FilePath As String) As Boolean

            Dim bRueck As Boolean = False

            bRueck = True

            Return bRueck

        End Function

        Public Function GetAssemblyTemplate(FilePath As String) As Boolean

            Dim bRueck As Boolean = False

            bRueck = True

            Return bRueck

        End Function

        Public Function GetAssemblyTemplate_DIN4003(FilePath As String) As Boolean

            Dim bRueck As Boolean = False

            bRueck = True

            Return bRueck

        End Function

        ''' <summary>
        ''' The file is tagged as a part template (SW_Template_SLDPRT) of class
        ''' SolidWorks_Templates. When ToolID is 0 it goes into the buffer with the current
        ''' revision, version and MNR; otherwise it is passed to the tool's Files.
        ''' </summary>
        Public Function AddTemplateSolid(FilePath As String, Theme As String) As Boolean


            Dim bRueck As Boolean = False



            Debug.Print("AddTemplateSolid mit Theme: " & Theme)

            ' A ToolID of 0 selects the buffer. Any other value delegates to _clsToolBase.Files,
            ' whose result is returned unchanged.
            If _clsToolBase.ToolID = 0 Then

                ' The buffer's Add reports failure with a negative number. For example, -1 gives
                ' False, while 0 or any positive value gives True.
                If _ToolFileBufferBase.Add(FilePath, DocTyp.Solid_Template, files.clsDefinition.FileClass.SolidWorks_Templates, files.clsDefinition.SubFileClass.SW_Template_SLDPRT, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddTemplateSolid(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' Same routing as AddTemplateSolid, but the sub-class is SW_Template_SLDPRT_4003, and the
        ''' tool-side call is AddTemplateSolid4003.
        ''' </summary>
        Public Function AddTemplateSolid4003(FilePath As String, Theme As String) As Boolean


            Dim bRueck As Boolean = False

            Debug.Print("AddTemplateSolid4003 mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Solid_Template, files.clsDefinition.FileClass.SolidWorks_Templates, files.clsDefinition.SubFileClass.SW_Template_SLDPRT_4003, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddTemplateSolid4003(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Assembly counterpart of AddTemplateSolid. DocTyp is Solid_Assembly_Template and the
        ''' sub-class is SW_Template_SLDASM; the buffer result is mapped to True or False the same
        ''' way.
        ''' </summary>
        Public Function AddTemplateAssembly(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddTemplateAssembly mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Solid_Assembly_Template, files.clsDefinition.FileClass.SolidWorks_Templates, files.clsDefinition.SubFileClass.SW_Template_SLDASM, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddTemplateAssembly(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Like AddTemplateAssembly, but with the SW_Template_SLDASM_4003 sub-class and the
        ''' matching tool method.
        ''' </summary>
        Public Function AddTemplateAssembly4003(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddTemplateAssembly4003 mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Solid_Assembly_Template, files.clsDefinition.FileClass.SolidWorks_Templates, files.clsDefinition.SubFileClass.SW_Template_SLDASM_4003, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddTemplateAssembly4003(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Buffers the file as a Mediapool_Bitmap in the Miscellaneous class with sub-class
        ''' Snapshot_Colored_R, or delegates to the tool when ToolID is not 0.
        ''' </summary>
        Public Function AddPictureColor_R(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddPictureColor_R mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Mediapool_Bitmap, files.clsDefinition.FileClass.Miscellaneous, files.clsDefinition.SubFileClass.Snapshot_Colored_R, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddPictureColor_R(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Same as AddPictureColor_R; only the sub-class differs (Snapshot_Colored_L).
        ''' </summary>
        Public Function AddPictureColor_L(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddPictureColor_L mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Mediapool_Bitmap, files.clsDefinition.FileClass.Miscellaneous, files.clsDefinition.SubFileClass.Snapshot_Colored_L, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddPictureColor_L(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Grayscale variant of the picture methods, using sub-class Snapshot_GrayScale_R.
        ''' </summary>
        Public Function AddPictureGray_R(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddPictureGray_R mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Mediapool_Bitmap, files.clsDefinition.FileClass.Miscellaneous, files.clsDefinition.SubFileClass.Snapshot_GrayScale_R, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddPictureGray_R(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Grayscale variant using sub-class Snapshot_GrayScale_L. Otherwise identical to the other
        ''' three picture methods.
        ''' </summary>
        Public Function AddPictureGray_L(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddPictureGray_L mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Mediapool_Bitmap, files.clsDefinition.FileClass.Miscellaneous, files.clsDefinition.SubFileClass.Snapshot_GrayScale_L, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddPictureGray_L(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Files the document under DocTyp.Viewing and FileClass.Viewing with sub-class Part.
        ''' AddViewing_OBJ_Assembly differs only in using the Assembly sub-class.
        ''' </summary>
        Public Function AddViewing_OBJ_Solid(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddViewing_OBJ_Solid mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Viewing, files.clsDefinition.FileClass.Viewing, files.clsDefinition.SubFileClass.Part, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddViewing_OBJ_Solid(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Viewing file for an assembly. The debug print runs before bRueck is declared, which does
        ''' not change the result.
        ''' </summary>
        Public Function AddViewing_OBJ_Assembly(FilePath As String, Theme As String) As Boolean

            Debug.Print("AddViewing_OBJ_Assembly mit Theme: " & Theme)

            Dim bRueck As Boolean = False

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.Viewing, files.clsDefinition.FileClass.Viewing, files.clsDefinition.SubFileClass.Assembly, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddViewing_OBJ_Assembly(FilePath, Theme)

            End If

            Return bRueck

        End Function

        ''' <summary>
        ''' Unlike the other Add methods, this one neither buffers the file nor delegates it to the
        ''' tool, and it does not use Theme. If the file exists, it is copied to the current user's
        ''' desktop under its own file name. True is returned whether or not the file existed, but
        ''' an exception from File.Copy propagates to the caller.
        ''' </summary>
        Public Function AddStepFreigabeModell(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddStepFreigabeModell mit Theme: " & Theme)

            Dim FI As New FileInfo(FilePath)

            If FI.Exists = True Then

                ' File.Copy with the overwrite flag replaces a file of that name already on the
                ' desktop.
                File.Copy(FilePath, Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, Path.GetFileName(FilePath)), True)

            End If

            bRueck = True

            Return bRueck

        End Function

        ''' <summary>
        ''' Exchange-format file: DocTyp.STL_Datei in FileClass.Exchange with sub-class Part. It
        ''' takes the buffer or the tool path by ToolID like the others.
        ''' </summary>
        Public Function AddSTL(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSTL mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STL_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Part, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTL(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' SAT exchange file for a part. AddSATAssy below is the same call with sub-class Assembly.
        ''' </summary>
        Public Function AddSAT(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSAT mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.SAT_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Part, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSAT(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' SAT exchange file filed under sub-class Assembly. DocTyp and FileClass are identical to
        ''' AddSAT.
        ''' </summary>
        Public Function AddSATAssy(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSATAssy mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.SAT_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Assembly, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSATAssy(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' STEP exchange file for a part. The STEP family shares DocTyp.STEP_Datei and
        ''' FileClass.Exchange and differs only in the sub-class, so the sub-class is what tells the
        ''' variants apart later.
        ''' </summary>
        Public Function AddSTEP(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSTEP mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Part, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEP(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' STEP part file with sub-class Part_4003. The debug print comes before the declaration
        ''' here, which does not change the result.
        ''' </summary>
        Public Function AddSTEP4003(FilePath As String, Theme As String) As Boolean

            Debug.Print("AddSTEP4003 mit Theme: " & Theme)

            Dim bRueck As Boolean = False

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Part_4003, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEP4003(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' STEP file for an assembly, under sub-class Assembly.
        ''' </summary>
        Public Function AddSTEPAssy(FilePath As String, Theme As String) As Boolean


            Dim bRueck As Boolean = False

            Debug.Print("AddSTEPAssy mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Assembly, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEPAssy(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' STEP assembly file under sub-class Assembly_4003, delegated to the tool's
        ''' AddSTEPAssy4003 when ToolID is not 0.
        ''' </summary>
        Public Function AddSTEPAssy4003(FilePath As String, Theme As String) As Boolean


            Dim bRueck As Boolean = False

            Debug.Print("AddSTEPAssy4003 mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Assembly_4003, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEPAssy4003(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' STEP assembly file filed under sub-class Assembly_using_Solid, as distinct from the
        ''' plain Assembly sub-class used by AddSTEPAssy.
        ''' </summary>
        Public Function AddSTEPAssySolid(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSTEPAssySolid mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Assembly_using_Solid, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEPAssySolid(FilePath, Theme)

            End If


            Return bRueck

        End Function

        ''' <summary>
        ''' 4003 variant of AddSTEPAssySolid, using sub-class Assembly_using_Solid_4003.
        ''' </summary>
        Public Function AddSTEPAssySolid4003(FilePath As String, Theme As String) As Boolean

            Dim bRueck As Boolean = False

            Debug.Print("AddSTEPAssySolid4003 mit Theme: " & Theme)

            If _clsToolBase.ToolID = 0 Then

                If _ToolFileBufferBase.Add(FilePath, DocTyp.STEP_Datei, files.clsDefinition.FileClass.Exchange, files.clsDefinition.SubFileClass.Assembly_using_Solid_4003, Theme, True, False, _Revision, _Version, _MNR) < 0 Then

                    bRueck = False

                Else

                    bRueck = True

                End If

            Else

                bRueck = _clsToolBase.Files.AddSTEPAssySolid4003(FilePath, Theme)

            End If


            ' Assigning to the function name sets the return value, just as Return bRueck does in
            ' the other methods. Execution then falls through to End Function.
            AddSTEPAssySolid4003 = bRueck

        End Function

        ''' <summary>
        ''' Resets the revision, version, article rows and tool state. _MNR is not reset here,
        ''' because Load sets it just before calling this.
        ''' </summary>
        Private Sub ClearMe()

            Debug.Print("clsSolid CLearMe")

            _Revision = ""
            _Version = ""

            ' Clears the rows of the current table object. Load then replaces that object with the
            ' search result, so this only affects references already held elsewhere.
            _tblArtikel.Rows.Clear()
            _clsToolBase.Clear()

        End Sub


    End Class


End Namespace
