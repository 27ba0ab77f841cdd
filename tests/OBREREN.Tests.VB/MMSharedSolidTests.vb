Imports System.Drawing
Imports System.Windows.Forms
Imports MM = OBREREN.MediaManagement.MMShared
Imports Solid = OBREREN.MediaManagement.MMShared.tool.solid

' The CAD solid workflow (tool.solid.clsSolid): help pictures entered through frmNeuanlage and
' clsSolidHelpPicture, the one matching the ERP article's STS values picked per step, and the
' produced STEP file stored with the catalogue tool, or in the file buffer while the article has no
' catalogue tool yet. ERP = DORVEREN, catalogue = MMKatalog, both on the SQL Server stand-in; the
' windows and message boxes open under Xvfb and are closed by the test.
<Collection("MMShared settings")>
Public Class MMSharedSolidTests

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    Private Shared Function Png(color As Color) As Byte()
        Using bmp As New Bitmap(4, 3), stream As New MemoryStream
            Using g = Graphics.FromImage(bmp)
                g.Clear(color)
            End Using
            bmp.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    ''' <summary>A help picture entered as the admin does it: step and description in frmNeuanlage, then picture and STS filter.</summary>
    Private Shared Function NewHelpPicture(pictures As Solid.clsSolidHelpPicture, stepSolid As Solid.clsDefinition.SolidSTEP, description As String, sts1 As String, color As Color) As Integer
        Using frm As New Solid.frmNeuanlage
            AddHandler frm.Shown, Sub()
                                      frm.cbStep.SelectedValue = stepSolid
                                      frm.txtDescription.Text = description
                                      CType(frm.Controls("cmdSave"), Button).PerformClick()
                                  End Sub
            Assert.Equal(DialogResult.Yes, frm.ShowDialog())
            Dim id = pictures.AddNew(CType(frm.cbStep.SelectedValue, Solid.clsDefinition.SolidSTEP), frm.txtDescription.Text)
            Assert.True(pictures.Load(id))
            pictures.STS1 = sts1
            pictures.abPicture = Png(color)
            Assert.True(pictures.Update())
            Return id
        End Using
    End Function

    <Fact>
    Public Sub HelpPictureChosenByArticleSTS_AndSolidStoredWithTool()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim theme = "Theme " & key
        Execute("MMKatalog", "INSERT INTO tblTheme (Name) VALUES (@p0)", theme)
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STS1, STS2) VALUES (@p0, @p1, @p2, @p3)", "M" & key, "Schaftfraeser " & key, "sf", "vhm")
        Dim sal = Insert("MMKatalog", "INSERT INTO tblSTSAllocation (FK_tblDocumentTranslationID) VALUES (@p0)", Insert("MMKatalog", "INSERT INTO tblDocumentTranslation (de) VALUES (@p0)", "Schaftfraeser"))
        Dim toolID = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, FK_tblSTSAllocationID, Enabled) VALUES (@p0, @p1, @p2, 1)", "M" & key, "Schaftfraeser " & key, sal)

        Dim errors As New List(Of String)
        Dim pictures As New Solid.clsSolidHelpPicture
        AddHandler pictures.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        Dim millID = NewHelpPicture(pictures, Solid.clsDefinition.SolidSTEP.Part_3_3, "Fraeser " & key, "sf", Color.Red)
        NewHelpPicture(pictures, Solid.clsDefinition.SolidSTEP.Part_3_3, "Bohrer " & key, "bo", Color.Blue)
        Assert.Empty(errors)
        Assert.Equal(Solid.clsDefinition.SolidSTEP.Part_3_3, CType(CInt(Execute("MMKatalog", "SELECT Step FROM tblSolidHelpPicture WHERE tblSolidHelpPictureID=@p0", millID)), Solid.clsDefinition.SolidSTEP))

        Dim workflow As New Solid.clsSolid
        Assert.True(workflow.Load("M" & key, "", ""))
        Using picture = CType(workflow.GetHelpPic(Solid.clsDefinition.SolidSTEP.Part_3_3), Bitmap)
            Assert.NotNull(picture)
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(1, 1).ToArgb())
        End Using
        ' No picture for a step that has none.
        Assert.Null(workflow.GetHelpPic(Solid.clsDefinition.SolidSTEP.Assy_4_4))

        ' The tool is in the catalogue, so the STEP file goes into its files (not the buffer).
        Dim stepFile = Path.Combine(Path.GetTempPath(), key & ".stp")
        Dim content = System.Text.Encoding.ASCII.GetBytes("ISO-10303-21; " & key)
        File.WriteAllBytes(stepFile, content)
        Assert.True(workflow.AddSTEP(stepFile, theme))
        Dim files As New MM.tool.files.clsToolFile(theme)
        Assert.True(files.LoadList(toolID))
        Assert.Equal(content, files.FileSTEP_Solid.FileStream.ToArray())
        File.Delete(stepFile)
    End Sub

    ''' <summary>Runs action while a window timer answers the program's message boxes; returns their captions.</summary>
    Private Shared Function AnsweringMessageBoxes(action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not f.InvokeRequired AndAlso f.GetType().Name.Contains("MessageBox")).ToList()
                                           shown.Add(box.Text)
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub ArticleNotInCatalogue_SolidGoesToFileBuffer()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim theme = "Theme " & key
        Execute("MMKatalog", "INSERT INTO tblTheme (Name) VALUES (@p0)", theme)
        Execute("DORVEREN", "INSERT INTO tblArtikel (MNR, KTXT, STS1) VALUES (@p0, @p1, @p2)", "N" & key, "Bohrer " & key, "bo")
        Dim stepFile = Path.Combine(Path.GetTempPath(), key & ".stp")
        File.WriteAllText(stepFile, "ISO-10303-21; " & key)

        ' Loading an article without a catalogue tool tells the user so (two message boxes).
        Dim workflow As New Solid.clsSolid
        Dim boxes = AnsweringMessageBoxes(Sub() Assert.True(workflow.Load("N" & key, "", "")))
        Assert.Equal(2, boxes.Count)

        Assert.True(workflow.AddSTEP(stepFile, theme))
        Assert.Equal(1, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblToolFileBuffer WHERE MNR=@p0 AND Name=@p1", "N" & key, key & ".stp")))
        File.Delete(stepFile)
    End Sub

    <Fact>
    Public Sub HelpPictureFilterChangedAndDeleted_ListFollows()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim errors As New List(Of String)
        Dim pictures As New Solid.clsSolidHelpPicture
        AddHandler pictures.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        Dim id = pictures.AddNew(Solid.clsDefinition.SolidSTEP.UCS_1_1, "UCS " & key)
        Assert.True(id > 0, String.Join("; ", errors))
        Dim listed = Function() pictures.tblSolidHelpPicture.Where(Function(r) r.tblSolidHelpPictureID = id).SingleOrDefault()
        Assert.NotNull(listed())

        Assert.True(pictures.Load(id))
        Assert.True(pictures.UpdateSTSField("m8", OBREREN.Global.Enums.Definitions.Enums.STSFields.STS4), String.Join("; ", errors))
        Assert.Equal("m8", listed().STS4)
        ' The loaded object keeps its old value until it is loaded again.
        Assert.Equal("", pictures.STS4)

        Assert.True(pictures.Delete(), String.Join("; ", errors))
        Assert.Null(listed())
        Assert.Equal(-1, pictures.tblSolidHelpPictureID)
    End Sub

    <Fact>
    Public Sub NewEntryWithoutDescription_IsRefused()
        Dim stillOpen = False
        Dim result As DialogResult
        Using frm As New Solid.frmNeuanlage
            Dim save = CType(frm.Controls("cmdSave"), Button)
            AddHandler frm.Shown, Sub()
                                      save.PerformClick()
                                      stillOpen = frm.Visible
                                      frm.txtDescription.Text = "Ebene setzen"
                                      save.PerformClick()
                                  End Sub
            Dim boxes = AnsweringMessageBoxes(Sub() result = frm.ShowDialog())
            Assert.Equal(1, boxes.Count)
        End Using
        Assert.True(stillOpen)
        Assert.Equal(DialogResult.Yes, result)
    End Sub

End Class
