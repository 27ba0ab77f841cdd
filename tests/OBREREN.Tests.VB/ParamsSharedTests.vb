Imports OBREREN.Global.ToolBox.Settings
Imports OBREREN.MediaManagement.Params.ParamsShared

' Dimension definitions, one definition record and the allocation rules on the MMKatalog
' database of the SQL Server stand-in (SqlStandIn).
' One class, so the tests share modObjects.AppSettings one after the other.
Public Class ParamsSharedTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary folder as Vorlagen, where the drawings are written. Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly _vorlagen As String = Path.Combine(Path.GetTempPath(), "params-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' A unique Comment lets Row and Single pick this test's definitions out of the shared
    ''' MMKatalog database.
    ''' </summary>
    Private ReadOnly _name As String = "Test " & Guid.NewGuid().ToString("N")

    Public Sub New()
        Directory.CreateDirectory(_vorlagen)
        Dim settings As New clsMyAppSettings
        settings.CheckDBVersion()
        settings.Vorlagen = _vorlagen
        With settings.KatalogSQLSettings
            .Server = SqlStandIn.Server
            .AuthTyp = SettingsDefinition.SqlAuthType.SQL
            .User = SqlStandIn.User
            .Password = SqlStandIn.Password
        End With
        modObjects.AppSettings = New clsAppSettingsWrapper("OBREREN.Tests.Params", settings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deleting recursively also removes the drawings and the TIFF the tests wrote there.
        Directory.Delete(_vorlagen, True)
    End Sub

    ''' <summary>
    ''' Returns this test's definition row by its unique Comment, or Nothing once the row is
    ''' deleted.
    ''' </summary>
    Private Function Row(def As clsParamsDefinition) As dsParams.tblDimensioningRow
        Return def.Dimensioning.FirstOrDefault(Function(r) r.Comment = _name)
    End Function

    <Fact>
    Public Sub ParamsDefinition_AddSaveUpdateUsageUnusedDrawingsDelete()
        ' Both files are put in Vorlagen, but only used.png is later referenced by the definition.
        ' The unused list must therefore hold unused.png and not used.png.
        File.WriteAllText(Path.Combine(_vorlagen, "used.png"), "x")
        File.WriteAllText(Path.Combine(_vorlagen, "unused.png"), "x")
        Dim def As New clsParamsDefinition
        Dim errors As New List(Of String)
        AddHandler def.ErrorHandling, Sub(e) errors.Add(e.FunctionName & ": " & e.SystemException?.Message)

        ' Added in memory; the row-changed handler checks the drawing in Vorlagen ("missing.png" is not there).
        Assert.True(def.AddNewRowToTblDimensioning("missing.png", _name, "L=10"))
        ' NoPicture follows the Picture column: True for a file missing from Vorlagen, False once
        ' it names a file that exists.
        Assert.True(Row(def).NoPicture)
        Row(def).Picture = "used.png"
        Assert.False(Row(def).NoPicture)

        ' SaveDefinition writes the in-memory row, after which the row carries its database ID
        ' above zero.
        Assert.True(def.SaveDefinition(), String.Join("; ", errors))
        Dim id = Row(def).tblDimensioningID
        Assert.True(id > 0)
        Assert.Equal("L=10", Row(def).Dimensioning)

        ' UpdateCell writes a single column by ID straight to the database. LoadDefinition must
        ' reload before the row shows "L=20".
        Assert.True(def.UpdateCell(id, "Dimensioning", "L=20"))
        Assert.True(def.LoadDefinition())
        Assert.Equal("L=20", Row(def).Dimensioning)

        Assert.True(def.RefreshUnUsedDrawings())
        Dim unused = def.TableUnusedDrawings.Select(Function(r) r.FileName).ToList()
        Assert.Contains("unused.png", unused)
        Assert.DoesNotContain("used.png", unused)

        ' The new definition has no allocation rule yet, so it must appear in the list without
        ' allocation.
        Assert.True(def.LoadWithNoAllocation())
        Assert.Contains(def.DimensioningWithoutAllocation, Function(r) r.tblDimensioningID = id)

        ' Usage: documents that point at the definition, moved to another one by ReplaceDimID.
        ' Other tests' tools may name the same definition ID, so only the added document is counted.
        Dim usedBefore = def.CheckForDeleteIntblDocument(id)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, FK_tblDimensioningID) VALUES (@p0, @p1, @p2)", _name, "Bohrer D1", id)
        Assert.Equal(usedBefore + 1, def.CheckForDeleteIntblDocument(id))
        Assert.True(def.LadeZuordnung(id))
        Assert.Contains(_name & "|Bohrer D1", def.TableForGrid.Select(Function(r) r.MNR & "|" & r.KTXT))
        Dim other As New clsParamsDefinitionBase
        Dim otherID = other.AddNew(_name & " neu")
        ' Moves every referring document to the other definition. A second call returns False
        ' because no document points at the old ID any more.
        Assert.True(def.ReplaceDimID(id, otherID))
        Assert.Equal(0, def.CheckForDeleteIntblDocument(id))
        Assert.False(def.ReplaceDimID(id, otherID))

        ' DeleteRow removes the definition, so Row finds nothing; the error list must still be
        ' empty.
        Assert.True(def.DeleteRow(id))
        Assert.Null(Row(def))
        Assert.Empty(errors)
    End Sub

    <Fact>
    Public Sub ParamsDefinition_CatalogPictureFromTif()
        Dim tif = Path.Combine(_vorlagen, "skizze.tif")
        ' A 200 by 100 bitmap is saved as TIFF to serve as the source drawing.
        Using bmp As New Drawing.Bitmap(200, 100)
            bmp.Save(tif, Drawing.Imaging.ImageFormat.Tiff)
        End Using
        Dim def As New clsParamsDefinition
        Dim id = New clsParamsDefinitionBase().AddNew(_name)

        ' CreateKatalogPicForTif returns the catalogue picture as bytes, which
        ' SaveKatalogPictureForID stores on the definition.
        Dim jpeg = def.CreateKatalogPicForTif(tif)
        Assert.True(def.SaveKatalogPictureForID(id, jpeg))

        Dim record As New clsParamsDefinitionBase
        Assert.True(record.Load(id))
        Using img = record.Picture_Katalog
            ' The stored picture is a 1000 by 700 JPEG, whatever the 200 by 100 source size.
            Assert.Equal(New Drawing.Size(1000, 700), img.Size)
            Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
        End Using
        ' After the picture is deleted, the record still loads and is then removed.
        Assert.True(def.DeleteKatalogPictureForID(id))
        Assert.True(record.Load(id))
        Assert.True(record.Delete())
    End Sub

    <Fact>
    Public Sub ParamsDefinitionBase_AddLoadUpdateDelete()
        Dim record As New clsParamsDefinitionBase
        ' Only DataChanged events raised by this object are counted. The other definition's AddNew
        ' uses a separate object.
        Dim changed = 0
        AddHandler record.DataChanged, Sub() changed += 1

        Dim id = record.AddNew(_name)
        Assert.True(id > 0)
        Assert.True(record.Load(id))
        Assert.Equal(_name, record.Comment)
        ' A freshly added definition has no document translation, which reads as -1.
        Assert.Equal(-1, record.DocumentTranslationID)

        record.PrintOnDemandTyp = 2
        Assert.True(record.Update())
        ' UpdateCell writes the Dimensioning column, and it is read back through the Dimension
        ' property after Load.
        Assert.True(record.UpdateCell(id, "Dimensioning", "B=5"))
        Assert.True(record.Load(id))
        Assert.Equal(2, record.PrintOnDemandTyp)
        Assert.Equal("B=5", record.Dimension)

        ' Another definition loaded into the same object does not keep this one's picture.
        record.abPictureKatalog = {1, 2, 3}
        ' The picture bytes are saved, so the next Load must clear them rather than carry them
        ' over.
        Assert.True(record.Update())
        Assert.True(record.Load(New clsParamsDefinitionBase().AddNew(_name & "-2")))
        Assert.Null(record.abPictureKatalog)
        ' This deletes the second definition that is loaded now, then reloads the first one.
        Assert.True(record.Delete() AndAlso record.Load(id))

        Assert.True(record.Delete())
        ' Delete resets the ID to -1, so a second Delete on the same object returns False.
        Assert.Equal(-1, record.tblDimensioningID)
        Assert.False(record.Delete())
        Assert.Equal(5, changed)
    End Sub

    <Fact>
    Public Sub ParamsDefinitionBase_DuplicateName_RaisesErrorAndReturnsMinusOne()
        Dim record As New clsParamsDefinitionBase
        Dim errors As New List(Of String)
        AddHandler record.ErrorOccurred, Sub(e) errors.Add(e.FunctionName & ": " & e.FriendlyErrorText)
        Dim id = record.AddNew(_name)

        ' A second AddNew with the same name returns -1 and raises ErrorOccurred once, with the
        ' two-line message.
        Assert.Equal(-1, record.AddNew(_name))
        Assert.Equal({"AddNew: Speichern fehlgeschlagen." & vbNewLine & "Ein Datensatz mit identischem Namen existiert bereits."}, errors.ToArray())
        ' Removes the definition this test added.
        Assert.True(record.Load(id) AndAlso record.Delete())
    End Sub

    <Fact>
    Public Sub ParamsAllocation_AddUpdateLoadDelete()
        Dim dimID = New clsParamsDefinitionBase().AddNew(_name)
        Dim allocation As New clsParamsAllocation
        ' A unique STS1 value makes LoadAllocation below find only this test's rule.
        Dim sts1 = "sts-" & Guid.NewGuid().ToString("N")

        ' AddAllocation adds a rule for the definition to Allocation, where Single finds its ID.
        Assert.True(allocation.AddAllocation(dimID))
        Dim allocID = allocation.Allocation.Where(Function(r) r.fk_tblDimensioningID = dimID).Single().tblDimensionAllocationID
        Assert.True(allocation.UpdateAllocation("STS1", sts1, allocID))
        Assert.True(allocation.UpdateAllocation("STS2", "hss#", allocID))
        ' A column name that is not a known one, here "STS1]", makes UpdateAllocation return
        ' False.
        Assert.False(allocation.UpdateAllocation("STS1]", "x", allocID))

        ' Loading by the STS1 value brings back one rule, carrying the definition's Comment and
        ' the STS2 set above.
        Assert.True(allocation.LoadAllocation(sts1))
        Dim rule = allocation.Allocation.Single()
        Assert.Equal({_name, "hss#"}, {rule.Comment, rule.STS2})

        Assert.True(allocation.DeleteAllocation(allocID))
        ' Once the rule is deleted, LoadAllocation with the same STS1 value returns False.
        Assert.False(allocation.LoadAllocation(sts1))
        Dim record As New clsParamsDefinitionBase
        ' Removes the definition the rule pointed at.
        Assert.True(record.Load(dimID) AndAlso record.Delete())
    End Sub

End Class
