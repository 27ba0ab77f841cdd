Imports System.Drawing
Imports System.Windows.Forms
Imports MM = OBREREN.MediaManagement.MMShared

' Themes and title graphics, partner lookup by postcode, translations: rows written through
' part 003's own classes on the MMKatalog database of the SQL Server stand-in, and read back.
<Collection("MMShared settings")>
Public Class MMSharedCatalogDataTests

    Public Sub New()
        ' Connects the shared settings before any catalogue class is used.
        MMSharedStandIns.Connect()
    End Sub

    Private Shared Function NewKey() As String
        ' Ten hex characters from a new GUID keep the names of each run apart from older rows.
        Return Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>
    ''' Builds a 4×3 PNG of one colour. The pixels read back later, (1,1) and (2,2), lie inside it.
    ''' </summary>
    Private Shared Function Png(color As Color) As Byte()
        Using bmp As New Bitmap(4, 3), ms As New MemoryStream
            Using g = Graphics.FromImage(bmp)
                g.Clear(color)
            End Using
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>Shows a picking dialog modelessly, selects the grid rows whose column holds the given IDs, presses OK, closes it.</summary>
    Private Shared Sub PickAndConfirm(form As Form, ParamArray picks As (Grid As String, Column As String, ID As Integer)())
        ' The form is shown without a modal loop so the code can drive it. DoEvents lets its Load
        ' handler bind the grids before rows are searched.
        form.Show()
        Application.DoEvents()
        For Each pick In picks
            ' Find with True searches nested controls. Single fails unless exactly one control has
            ' that name.
            Dim grid = CType(form.Controls.Find(pick.Grid, True).Single(), DataGridView)
            ' The row is found by the ID in its bound DataRowView. Single fails when the ID is
            ' missing or appears twice.
            Dim row = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(CType(r.DataBoundItem, DataRowView)(pick.Column)) = pick.ID)
            ' Clearing first leaves only the picked row selected, whatever the grid selected on
            ' binding.
            grid.ClearSelection()
            row.Selected = True
        Next
        ' DoEvents lets the click be handled before Close, and the caller then reads DialogResult
        ' and the picked IDs.
        CType(form.Controls.Find("cmdOK", True).Single(), Button).PerformClick()
        Application.DoEvents()
        form.Close()
    End Sub

    <Fact>
    Public Sub ThemeWithTitleAndCartGraphics_PickedInDialogs()
        Dim key = NewKey()
        Dim themes As New MM.clsTheme
        Assert.True(themes.AddNew("Theme " & key))
        ' The theme's ID is found by its unique name, because AddNew returns only success.
        Dim themeID = MM.clsThemeBase.SearchID("Theme " & key, MM.clsThemeBase.ThemeSearchTyp.Name)
        Assert.Contains(themes.ThemeList.AsEnumerable(), Function(r) r.tblThemeID = themeID AndAlso r.Name = "Theme " & key)
        Assert.True(themes.Load(themeID))
        ' SCOPE_IDENTITY returns the ID of the specification row just inserted.
        Dim specID = CInt(Execute("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0); SELECT SCOPE_IDENTITY()", "Spec " & key))

        ' Title graphic per theme and specification: inserted empty, then loaded, given a picture and saved.
        Dim title As New MM.clsThemeTitleGfx
        ' AddNew returns the new title graphic's ID, which Load then uses.
        Dim titleID = title.AddNew(themeID, specID)
        Assert.True(title.Load(titleID))
        title.PictureBinary = Png(Color.Red)
        Assert.True(title.Save())
        Assert.Contains(title.ThemeTitleList.AsEnumerable(), Function(r) r.tblThemeTitleGfxID = titleID AndAlso r.Theme = "Theme " & key AndAlso r.Spezifikation = "Spec " & key)
        Using picture = CType(MM.clsThemeTitleGfxBase.GetPicture("Theme " & key, specID), Bitmap)
            ' Pixel (1,1) must be the red written through Save, which proves the bytes came back
            ' as a picture.
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(1, 1).ToArgb())
        End Using
        ' For a specification ID that has no title graphic for this theme, GetPicture returns
        ' Nothing.
        Assert.Null(MM.clsThemeTitleGfxBase.GetPicture("Theme " & key, specID + 1))

        ' Cart title graphic per theme.
        Dim cart As New MM.clsThemeCartTitleGfx
        Assert.True(cart.AddNew(themeID))
        ' The cart entry is found by theme name, because AddNew here returns only success.
        Dim cartRow = cart.ThemeCartTitleList.AsEnumerable().Single(Function(r) r.Theme = "Theme " & key)
        Assert.True(cart.Load(cartRow.tblThemeCartTitleGfxID))
        cart.PictureBinary = Png(Color.Blue)
        Assert.True(cart.Save())
        Using picture = CType(MM.clsThemeCartTitleGfxBase.GetPicture("Theme " & key), Bitmap)
            Assert.Equal(Color.Blue.ToArgb(), picture.GetPixel(2, 2).ToArgb())
        End Using

        ' The pick dialogs list the themes (and specifications) and return the chosen IDs.
        Using dialog As New MM.frmThemeCartTitle
            ' The theme is picked in grid ugKategorie by its tblThemeID column.
            PickAndConfirm(dialog, ("ugKategorie", "tblThemeID", themeID))
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal(themeID, dialog.tblThemeID)
        End Using
        Using dialog As New MM.frmSpezificationThemeTitle
            ' The specification is picked first, then the theme, each in its own grid. The dialog
            ' must return both IDs.
            PickAndConfirm(dialog, ("ugSpezifikation", "tblSpezifikationID", specID), ("ugKategorie", "tblThemeID", themeID))
            Assert.Equal({themeID, specID}, {dialog.tblThemeID, dialog.tblSpezifikationID})
        End Using
    End Sub

    <Fact>
    Public Sub ThemeSearch_UnknownNameGivesMinusOne()
        ' An unknown name and Nothing both give -1.
        Assert.Equal(-1, MM.clsThemeBase.SearchID("no such theme " & NewKey(), MM.clsThemeBase.ThemeSearchTyp.Name))
        Assert.Equal(-1, MM.clsThemeBase.SearchID(Nothing, MM.clsThemeBase.ThemeSearchTyp.Name))
    End Sub

    <Fact>
    Public Sub PartnerFoundByCountryAndPostcodeRange()
        Dim key = NewKey()
        ' A country name unique to this run means SearchPartners can only find this partner.
        Dim country = "L" & key
        Dim partners As New MM.clsDBLormenia
        Assert.True(partners.AddNewPartner("Partner " & key))
        Dim partnerID = partners.tblLormeniaPartners.AsEnumerable().Single(Function(r) r.Beschreibung = "Partner " & key).tblLormeniaPartnersID

        ' Loading the partner first gives UpdatePartners and AddNewPLZ the partner they act on.
        Assert.True(partners.Load(partnerID))
        Assert.True(partners.UpdatePartners("EMail", key & "@partner.example"))
        Assert.True(partners.AddNewPLZ(country))
        ' Reloading fills tblLormeniaPLZ with the area just added, so Single finds it.
        Assert.True(partners.Load(partnerID))
        Dim area = partners.tblLormeniaPLZ.Single()
        Assert.True(partners.UpdatePLZ("PLZA", "70000", area.tblLormeniaPLZID))
        Assert.True(partners.UpdatePLZ("PLZE", "79999", area.tblLormeniaPLZID))

        ' "72488" lies between "70000" and "79999". An empty postcode still finds the partner by
        ' country alone.
        Assert.Equal(partnerID, partners.SearchPartners(country, "72488"))
        Assert.Equal(partnerID, partners.SearchPartners(country, ""))
        Assert.Contains(partners.LoadLanguages().AsEnumerable(), Function(r) CStr(r("Land")) = country)

        Dim found As New MM.clsDBLormeniaBase
        ' The upper bound "79999" itself still matches.
        Assert.True(found.Load(partners.SearchPartners(country, "79999")))
        Assert.Equal({"Partner " & key, key & "@partner.example"}, {found.Beschreibung, found.EMail})
    End Sub

    <Fact>
    Public Sub PostcodeOutsideRangeOrNoCountry_FindsNoPartner()
        Dim key = NewKey()
        Dim partners As New MM.clsDBLormenia
        partners.AddNewPartner("Partner " & key)
        Assert.True(partners.Load(partners.tblLormeniaPartners.AsEnumerable().Single(Function(r) r.Beschreibung = "Partner " & key).tblLormeniaPartnersID))
        partners.AddNewPLZ("L" & key)
        ' Reloading brings in the new area row, whose ID the two updates need.
        partners.Load(partners.DBLormeniaPartnersID)
        partners.UpdatePLZ("PLZA", "10000", partners.tblLormeniaPLZ.Single().tblLormeniaPLZID)
        partners.UpdatePLZ("PLZE", "19999", partners.tblLormeniaPLZ.Single().tblLormeniaPLZID)

        ' Ranges compare as text: "9" lies after "19999".
        Assert.Equal(-1, partners.SearchPartners("L" & key, "20000"))
        Assert.Equal(-1, partners.SearchPartners("L" & key, "9"))
        ' An empty country finds no partner even though the postcode is given.
        Assert.Equal(-1, partners.SearchPartners("", "12345"))
        ' Without a loaded partner no area can be added.
        Assert.False(New MM.clsDBLormeniaBase().AddNewPLZ("L" & key))
    End Sub

    <Fact>
    Public Sub CategoryTranslation_AddedTranslatedCopiedAndAnalysed()
        Dim key = NewKey()
        ' The constructor takes the name of the translation table to work on.
        Dim tr As New MM.clsDBTranslationBase("tblKategorieTranslation")
        Assert.True(tr.AddNew("Bohrer " & key))
        Assert.True(tr.LoadWithName("Bohrer " & key, "de"))
        Dim id = tr.DBTranslationID
        ' Right after AddNew, the entry is listed by Analyse("en"), and it drops out once its
        ' English text is set.
        Assert.Contains(tr.Analyse("en").AsEnumerable(), Function(r) CInt(r("ID")) = id)

        ' CheckChange is True while the given text differs from the stored one, and False once
        ' they are equal.
        Assert.True(tr.CheckChange("Drill " & key, "en"))
        Assert.True(tr.Update("en", "Drill " & key))
        Assert.False(tr.CheckChange("Drill " & key, "en"))
        Assert.DoesNotContain(tr.Analyse("en").AsEnumerable(), Function(r) CInt(r("ID")) = id)

        Assert.True(tr.Load(id))
        Assert.Equal("Bohrer " & key, tr.Name)
        Assert.Equal("Drill " & key, tr.FullTranslationCollection("en"))
        ' A language without text gives an empty string, and the table's ID column is not one of
        ' the collection's keys.
        Assert.Equal("", tr.FullTranslationCollection("fr"))
        Assert.False(tr.FullTranslationCollection.ContainsKey("tblKategorieTranslationID"))

        ' A copy with "Bohrer" replaced by "Fraeser" in every language.
        Assert.True(tr.CopyWithReplace("Bohrer", "Fraeser"))
        ' After the copy, the object holds -1, so the copy must be loaded by its new name.
        Assert.Equal(-1, tr.DBTranslationID)
        Dim copy As New MM.clsDBTranslationBase("tblKategorieTranslation")
        Assert.True(copy.LoadWithName("Fraeser " & key, "de"))
        Assert.NotEqual(id, copy.DBTranslationID)
        ' The English text is copied unchanged because it does not contain "Bohrer".
        Assert.Equal("Drill " & key, copy.FullTranslationCollection("en"))
        Assert.True(copy.Delete())
        Assert.Equal(-1, copy.DBTranslationID)
    End Sub

    <Fact>
    Public Sub GuiTextsAndLanguages()
        Dim key = NewKey()
        Dim gui As New MM.clsGUITranslationBase("tblCatalogGUITranslation")
        Assert.True(gui.AddNew("Label" & key))
        ' The ID is read from the table, because AddNew returns only success.
        Dim id = CInt(Execute("MMKatalog", "SELECT tblCatalogGUITranslationID FROM tblCatalogGUITranslation WHERE Name=@p0", "Label" & key))
        Assert.True(gui.Load(id))
        Assert.True(gui.Update("fr", "Ligne 1" & vbCrLf & "Ligne 2"))
        Assert.Equal("Ligne 1" & vbCrLf & "Ligne 2", gui.GetByName("Label" & key, "fr"))
        ' GetByNameHTML turns the CRLF line break into </br>.
        Assert.Equal("Ligne 1</br>Ligne 2", gui.GetByNameHTML("Label" & key, "fr"))
        ' A language code that is no column name is refused.
        Assert.Equal("", gui.GetByName("Label" & key, "fr;drop"))

        ' A language row is written straight to tblSprache so that GetLanguages must return it
        ' with its culture.
        Execute("MMKatalog", "INSERT INTO tblSprache (Sprache, Beschreibung, Culture) VALUES (@p0, @p1, @p2)", "x" & key, "Sprache " & key, "fr-FR")
        Assert.Contains(MM.clsSupportFunctions.GetLanguages().AsEnumerable(), Function(r) CStr(r("Sprache")) = "x" & key AndAlso CStr(r("Culture")) = "fr-FR")
    End Sub

    <Fact>
    Public Sub TranslationWithoutEntry_RefusesWrites()
        Dim tr As New MM.clsDBTranslationBase("tblKategorieTranslation")
        ' With an empty name and no entry loaded, every write returns False.
        Assert.False(tr.AddNew(""))
        Assert.False(tr.Update("en", "x"))
        Assert.False(tr.Delete())
        Assert.False(tr.CopyWithReplace("a", "b"))
    End Sub

End Class
