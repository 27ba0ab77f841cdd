' Builds an inventory of exported 3D solids. Each *.sat.zip file in the 3D export folder gives an
' MNR, and companion STEP, STL, GIF and BMP files are looked up by name in the 3D and graphics
' folders. One row per SAT file goes into SolidTable, holding the names of the companions that
' exist, catalog data and, for some MNRs, an ERP text. LoadProgressStep reports progress while the
' rows are built. Load appends without clearing, so Clear must run before a reload or rows repeat.
' DeleteExportedData removes the same file set for one MNR, and the count properties rescan the
' disk on every read.
Imports OBREREN.Global.ToolBox
Imports OBREREN.Global.Enums
Imports System.IO
Imports OBREREN.Global.Enums.enuExportTyp
Imports System.Windows.Forms

Public Class clsSolid

    ''' <summary>
    ''' ERP lookup, used only to fill KTXT for MNRs that SearchCompassDORVEREN_MNR reports as known to
    ''' Dorveren.
    ''' </summary>
    Dim _clsDorverenArtikel As New OBREREN.Global.ToolBox.Dorveren.Artikel.DorverenArtikel(Global.OBREREN.Global.ToolBox.Dorveren.DorverenDefinition.Company.OBREREN, modObjects.AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection)
    ''' <summary>
    ''' Gets one row for each SAT file found by LoadFileInfo. ClearMe empties it.
    ''' </summary>
    Private _dtSolid As New dsSolid.SolidListDataTable
    ''' <summary>
    ''' Holds the SAT files from the most recent load. Only LoadFileInfo reads it.
    ''' </summary>
    Private _afiSAT() As FileInfo
    Private _diSolidFolder3D As DirectoryInfo ' andere Eigenschaft mit Setting füllen
    Private _diSolidFolder3DGraphics As DirectoryInfo ' andere Eigenschaft mit Setting füllen

    ''' <summary>
    ''' Raised once with StepPosition 0 before the scan, once after each processed file and once at
    ''' the end. The same argument object is reused each time.
    ''' </summary>
    Public Event LoadProgressStep(ByVal EventArgs As LoadProgressStepEventArg)

    Public ReadOnly Property SolidTable As dsSolid.SolidListDataTable
        Get
            Return _dtSolid
        End Get
    End Property
    Public ReadOnly Property SolidFolder3D As DirectoryInfo
        Get
            Return _diSolidFolder3D
        End Get
    End Property
    Public ReadOnly Property SolidFolder3DGraphics As DirectoryInfo
        Get
            Return _diSolidFolder3DGraphics
        End Get
    End Property
    ''' <summary>
    ''' Each count property refreshes and rescans its folder on every read. The values reflect the
    ''' disk at that moment, not SolidTable, and the cost grows with the folder size.
    ''' </summary>
    Public ReadOnly Property GetSATCount As Integer
        Get
            _diSolidFolder3D.Refresh()
            Return _diSolidFolder3D.GetFiles("*.sat.zip").Length
        End Get
    End Property
    Public ReadOnly Property GetSTPCount As Integer
        Get
            _diSolidFolder3D.Refresh()
            Return _diSolidFolder3D.GetFiles("*.stp.zip").Length
        End Get
    End Property
    Public ReadOnly Property GetSTLCount As Integer
        Get
            _diSolidFolder3D.Refresh()
            Return _diSolidFolder3D.GetFiles("*.stl.zip").Length
        End Get
    End Property
    Public ReadOnly Property GetGifACount As Integer
        Get
            _diSolidFolder3D.Refresh()
            Return _diSolidFolder3D.GetFiles("*_A.gif").Length
        End Get
    End Property
    Public ReadOnly Property GetGifSCount As Integer
        Get
            _diSolidFolder3D.Refresh()
            Return _diSolidFolder3D.GetFiles("*_S.gif").Length
        End Get
    End Property
    ''' <summary>
    ''' These counts scan the graphics folder. The _A.gif files there are counted apart from the
    ''' _A.gif files in the 3D folder.
    ''' </summary>
    Public ReadOnly Property GetGifA1Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_A.gif").Length
        End Get
    End Property
    Public ReadOnly Property GetGifA2Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_A2.gif").Length
        End Get
    End Property
    Public ReadOnly Property GetS1Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_S.bmp").Length
        End Get
    End Property
    Public ReadOnly Property GetS2Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_S2.bmp").Length
        End Get
    End Property
    Public ReadOnly Property GetG1Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_G.bmp").Length
        End Get
    End Property
    Public ReadOnly Property GetG2Count As Integer
        Get
            _diSolidFolder3DGraphics.Refresh()
            Return _diSolidFolder3DGraphics.GetFiles("*_G2.bmp").Length
        End Get
    End Property


    ''' <summary>
    ''' Both folders are fixed from the settings here. A DirectoryInfo does not require the folder
    ''' to exist, and existence is checked only when loading.
    ''' </summary>
    Public Sub New()

        _diSolidFolder3D = New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder3D)
        _diSolidFolder3DGraphics = New DirectoryInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics)


    End Sub
    Public Sub Load()
        LoadFileInfo()
    End Sub

    Private Sub LoadFileInfo()

        ' One tool instance is reused for every MNR. Its Load result decides the Katalog and
        ' tblDocumentID columns.
        Dim clsT As New clsTool("OBREREN", "de")

        Dim e As New LoadProgressStepEventArg
        With e

            ' If either folder is missing, a message is shown and the method returns before any
            ' progress event, leaving the table as it was.
            If _diSolidFolder3D.Exists = False Or _diSolidFolder3DGraphics.Exists = False Then
                MessageBox.Show("Fehlerhafte Ordner Einstellungen.")
                Exit Sub
            End If

            ' StepPosition starts at 0 and grows by one for each processed file, so at the end it
            ' equals the number of rows added.
            .StepPosition = 0
            .StepDescription = "Analyse wird gestartet."
            RaiseEvent LoadProgressStep(e)
            _diSolidFolder3D.Refresh()

            _afiSAT = _diSolidFolder3D.GetFiles("*.sat.zip")

            Dim MNR As String


            For Each SolidFileInfo As FileInfo In _afiSAT

                If SolidFileInfo.Name = "Thumbs.db" Then Continue For

                With SolidFileInfo
                    ' Example: for "AB123.sat.zip", Extension is ".zip", so the first Replace
                    ' gives "AB123.sat" and the second gives "AB123". Replace removes every
                    ' occurrence, not only the suffix.
                    MNR = .Name.Replace(SolidFileInfo.Extension, "").Replace(".sat", "")
                End With


                ' Companion paths are built from the settings strings plus the MNR, for example
                ' AB123.stp.zip and AB123_DIN4003.stp.zip. These names must stay in step with the
                ' count patterns and DeleteExportedData.
                Dim fiSTEP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & ".stp.zip")
                Dim fiSTEPDIN4003 As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_DIN4003.stp.zip")
                Dim fiSTL As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & ".stl.zip")
                Dim fiGIFS As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_S.gif")
                Dim fiGIFA As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_A.gif")

                ' Graphics-folder names use the same MNR with the suffixes _A, _A2, _S, _S2, _G
                ' and _G2.
                Dim fiCADAGIF As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_A.gif")
                Dim fiCADA2GIF As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_A2.gif")

                Dim fiCADSBMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_S.bmp")
                Dim fiCADS2BMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_S2.bmp")

                Dim fiCADGBMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_G.bmp")
                Dim fiCADG2BMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_G2.bmp")




                With _dtSolid
                    ' The row is created detached, filled below, and attached only at Rows.Add.
                    Dim r As dsSolid.SolidListRow = .NewSolidListRow
                    r.MNR = MNR
                    r.SAT = SolidFileInfo.Name

                    ' KTXT is filled only for the Dorveren and Dorveren_Compass results. Any other
                    ' result leaves KTXT unset.
                    Select Case clsTool.SearchCompassDORVEREN_MNR(MNR.Trim)

                        Case SearchCompassDORVERENReturnValue.Dorveren
                            ' Lookups use the trimmed MNR, while the MNR column keeps the
                            ' untrimmed value.
                            r.KTXT = _clsDorverenArtikel.Get_KTXT_For_MNR(MNR.Trim)

                        Case SearchCompassDORVERENReturnValue.Dorveren_Compass
                            r.KTXT = _clsDorverenArtikel.Get_KTXT_For_MNR(MNR.Trim)

                    End Select

                    ' Katalog becomes True only when both CheckMNR and clsT.Load succeed. If
                    ' CheckMNR passes but Load fails, Katalog and tblDocumentID stay unset.
                    If clsTool.CheckMNR(MNR.Trim) = True Then
                        If clsT.Load(MNR.Trim) = True Then
                            r.Katalog = True
                            r.tblDocumentID = clsT.ToolID
                        End If
                    Else
                        r.Katalog = False
                    End If



                    ' Each file column gets the file name only when that file exists on disk;
                    ' otherwise it stays unset.
                    With fiSTEP
                        If .Exists Then
                            r._STEP = .Name
                        End If
                    End With

                    With fiSTEPDIN4003
                        If .Exists Then
                            r.STEPDIN4003 = .Name
                        End If
                    End With
                   
                    With fiSTL
                        If .Exists Then
                            r.STL = .Name
                        End If
                    End With

                    With fiGIFS
                        If .Exists Then
                            r.StaticAnimation = .Name
                        End If
                    End With
                    With fiGIFA
                        If .Exists Then
                            r.Animation = .Name
                        End If
                    End With

                    With fiCADAGIF
                        If .Exists Then
                            r.Pict_CAD_A_1 = .Name
                        End If
                    End With
                    With fiCADA2GIF
                        If .Exists Then
                            r.Pict_CAD_A_2 = .Name
                        End If
                    End With

                    With fiCADSBMP
                        If .Exists Then
                            r.Pict_CAD_S_1 = .Name
                        End If
                    End With
                    With fiCADS2BMP
                        If .Exists Then
                            r.Pict_CAD_S_2 = .Name
                        End If
                    End With

                    With fiCADGBMP
                        If .Exists Then
                            r.Pict_CAD_G_1 = .Name
                        End If
                    End With
                    With fiCADG2BMP
                        If .Exists Then
                            r.Pict_CAD_G_2 = .Name
                        End If
                    End With

                    .Rows.Add(r)
                End With

                ' Progress is reported after the row is added, so a listener sees the count of
                ' finished rows.
                .StepPosition += 1
                .StepDescription = "MNR " & MNR & " analysiert..."
                RaiseEvent LoadProgressStep(e)
            Next

            ' The final event keeps the last StepPosition and changes only the description.
            .StepDescription = "Analyse  abgeschlossen."
            RaiseEvent LoadProgressStep(e)

        End With
    End Sub

    ''' <summary>
    ''' Builds the same twelve paths that a load inspects, the SAT file plus eleven companions, and
    ''' deletes those that exist. Missing files are skipped, and SolidTable is not touched.
    ''' </summary>
    Public Shared Function DeleteExportedData(MNR As String) As Boolean
        Dim b As Boolean = False

        Dim fiSAT As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & ".sat.zip")

        Dim fiSTEP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & ".stp.zip")
        Dim fiSTEPDIN4003 As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_DIN4003.stp.zip")

        Dim fiSTL As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & ".stl.zip")

        Dim fiGIFS As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_S.gif")
        Dim fiGIFA As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3D & "\" & MNR & "_A.gif")

        Dim fiCADAGIF As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_A.gif")
        Dim fiCADA2GIF As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_A2.gif")

        Dim fiCADSBMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_S.bmp")
        Dim fiCADS2BMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_S2.bmp")

        Dim fiCADGBMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_G.bmp")
        Dim fiCADG2BMP As New FileInfo(AppSettings.NativSettingsObject.ExportFolder3DGraphics & "\" & MNR & "_G2.bmp")

        ' The SAT file is deleted first. If a later Delete throws, this MNR no longer appears on
        ' the next load, though some companions may remain.
        With fiSAT
            If .Exists Then .Delete()
        End With


        With fiSTEP
            If .Exists Then .Delete()
        End With

        With fiSTEPDIN4003
            If .Exists Then .Delete()
        End With

        With fiSTL
            If .Exists Then .Delete()
        End With

        With fiGIFS
            If .Exists Then .Delete()
        End With
        With fiGIFA
            If .Exists Then .Delete()
        End With

        With fiCADAGIF
            If .Exists Then .Delete()
        End With
        With fiCADA2GIF
            If .Exists Then .Delete()
        End With

        With fiCADSBMP
            If .Exists Then .Delete()
        End With
        With fiCADS2BMP
            If .Exists Then .Delete()
        End With

        With fiCADGBMP
            If .Exists Then .Delete()
        End With
        With fiCADG2BMP
            If .Exists Then .Delete()
        End With


        ' The result is True only after all deletions finish. A failing Delete throws instead of
        ' returning False.
        b = True
        Return b
    End Function


    Public Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        ' Empties the rows so a following Load does not add duplicates.
        _dtSolid.Rows.Clear()
    End Sub
End Class
