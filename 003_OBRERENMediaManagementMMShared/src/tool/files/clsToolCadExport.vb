Imports OBREREN.Global.ToolBox.Dorveren.Artikel
Imports OBREREN.Global.ToolBox.Dorveren.DorverenDefinition

Namespace tool.files
  Public Class clsToolCadExport

    ''' <summary>
    ''' Each call appends rows here and nothing in this class clears the table, so a second call
    ''' adds the same files again.
    ''' </summary>
    Dim _CadExport As New dsFiles.CadExportDataTable
    Dim _Tool As New clsToolBase("OBREREN", "de")

    Public ReadOnly Property CadExport As dsFiles.CadExportDataTable
      Get
        Return _CadExport
      End Get
    End Property

    Public Event AnalyzeProgress(ByVal Progress As Integer)


    ''' <summary>
    ''' Returns False on every path, including a Nothing collection.
    ''' </summary>
    Public Function AnalyzeDimensions(ByVal FilesCollection As System.IO.FileInfo(),
                                      ByVal txtCADExportDXFPath As String,
                                      ByVal txtCADExportPNGPath As String) As Boolean

      Dim StepCounter As Integer = 0     'Fortschrittsbalken counter
      Dim errWarn As Boolean = False     'Fehler

      Dim origName As String             ' Ursprünglicher Dateiname mit Format
      Dim splittedNr() As String         ' Bestandteile des Dateinamens
      Dim xDorveren As New DorverenArtikel(Company.OBREREN, String.Concat(modObjects.AppSettings.NativSettingsObject.GetSettingsBasedDorverenSQLConnection(), ";Application Name='MMShared - clsToolCadExport'"))
      Dim DxfInfo As IO.FileInfo        'CADEXPORT-Altdaten
      Dim JpgInfo As IO.FileInfo        'JPG Info

      If IsNothing(FilesCollection) Then
        Return errWarn
      End If

      'Schleife durchs FileCollection
      For Each xFile As IO.FileInfo In FilesCollection

        If xFile.Name = "Thumbs.db" Then
          Continue For
        End If

        ' Drops the last four characters as a dot plus a three-letter extension, e.g.
        ' "123456_Z01_A.PDF" gives "123456_Z01_A". A name shorter than four characters throws.
        origName = xFile.Name.Substring(0, xFile.Name.Length - 4)                           ' Cut the Format
        ' At least two underscores are required because index 2 is read below. Files with fewer
        ' underscores are skipped, and parts after the third are ignored.
        splittedNr = origName.Split("_"c)                                                   ' Trenner "_" splitten
        If splittedNr.Length < 3 Then
          Continue For
        End If
        DxfInfo = New IO.FileInfo(txtCADExportDXFPath + "\" + origName + ".DXF")            ' cadexport Infos um Dateigröße und Änderungsdatum zu übertragen.
        JpgInfo = New IO.FileInfo(txtCADExportPNGPath + "\" + origName + ".PNG")

        Dim xRow As dsFiles.CadExportRow = _CadExport.NewCadExportRow

        With xRow
          .MNR = splittedNr(0)
          .Doc = splittedNr(1)
          ' With an empty third part, as in "123456_Z01_.PDF", Version is left unset.
          If splittedNr(2) <> "" Then
            .Version = splittedNr(2)
          End If

          .PDFFile = xFile.Name
          .KTXT = xDorveren.Get_KTXT_For_MNR(splittedNr(0))

          ' Only a loaded tool with ToolID of 0 or more turns this back on.
          .Katalog = False

          '------------------ suche ToolID -----------------------------
          If clsTool.CheckMNR(splittedNr(0)) = True Then
            _Tool.Load(splittedNr(0))

            'ist für Artikelnummer ein Fahrzeug hinterlegt?
            If _Tool.ToolID > -1 Then
              .Katalog = True
              .tblDocumentID = _Tool.ToolID
            End If
          End If
          '---------------- end ----------------------------------------


          'CAD-Export exists?
          If DxfInfo.Exists = True Then
            .DXFFile = DxfInfo.Name
          End If

          'JPG-PNG Preview exists?
          If JpgInfo.Exists = True Then
            .PNGFile = JpgInfo.Name
          End If

        End With

        _CadExport.Rows.Add(xRow)

        ' Thumbs.db is skipped before this point, so the progress value counts added rows and not
        ' input files.
        StepCounter += 1
        RaiseEvent AnalyzeProgress(StepCounter)
      Next

      Return errWarn
    End Function

  End Class
End Namespace
