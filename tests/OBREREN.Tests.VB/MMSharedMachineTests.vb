Imports MM = OBREREN.MediaManagement.MMShared

' Machines (vendor and type with their specifications), machine specifications with their
' categories, tools, suggestions and blacklist, machine groups with STS-based tool allocation, and the
' group and machine blacklists, on the MMKatalog database of the SQL Server stand-in. Each test writes
' its rows under a fresh key.
<Collection("MMShared settings")>
Public Class MMSharedMachineTests
    Implements IDisposable

    ' Message boxes the program opened during a test: closed at once, and none expected.
    Private ReadOnly _boxes As New MessageBoxWatch

    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _boxes.Dispose()
        Assert.Empty(_boxes.Texts)
    End Sub

    Private Shared Function Count(sql As String, ParamArray values As Object()) As Integer
        Return CInt(Execute("MMKatalog", sql, values))
    End Function

    ''' <summary>A machine group made as the program makes it; returns its ID.</summary>
    Private Shared Function NewGroup(name As String) As Integer
        Assert.True(New MM.clsGroupBase().Add(name))
        Return Count("SELECT tblGroupID FROM tblGroup WHERE Name=@p0", name)
    End Function

    <Fact>
    Public Sub Machine_LoadedWithSpecs_SpecRemovedAndDeleted()
        Dim key = MMSharedStandIns.NewKey()
        Dim first = MMSharedStandIns.AddMachine(key)
        Dim vendorTyp = Count("SELECT HerstellerTyp FROM tblSpezifikationTypHersteller WHERE tblSpezifikationTypHerstellerID=@p0", first)
        Dim spec2 = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Zweite " & key)
        Dim second = Insert("MMKatalog", "INSERT INTO tblSpezifikationTypHersteller (HerstellerTyp, Spezifikation) VALUES (@p0, @p1)", vendorTyp, spec2)

        Dim machine As New MM.clsMachine
        Assert.True(machine.Load(vendorTyp))
        Assert.Equal("Hersteller " & key & " - Typ " & key, machine.FriendlyName)
        Assert.Equal({first, second}, machine.ColSpecs.Keys.ToArray())
        Assert.Equal("Hersteller " & key & " - Typ " & key & " - Zweite " & key, machine.ColSpecs(second).FriendlyName)

        Dim list As New MM.clsMachineList
        Assert.True(list.Load())
        Assert.Equal(2, list.MachineList.Select("tblHerstellerTypID=" & vendorTyp).Length)

        ' One specification removed leaves the machine; deleting the machine takes its type and vendor.
        machine.RemoveSpec(first)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSpezifikationTypHersteller WHERE tblSpezifikationTypHerstellerID=@p0", first))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblHerstellerTyp WHERE tblHerstellerTypID=@p0", vendorTyp))
        Assert.Empty(_boxes.Texts)
        Dim vendor = Count("SELECT Hersteller FROM tblHerstellerTyp WHERE tblHerstellerTypID=@p0", vendorTyp)
        machine.delete()
        ' The last specification's delete already cleaned the machine up, so the machine's own vendor
        ' check finds its vendor gone and says so.
        Assert.Equal({"Kein Quelldatensatz für ID " & vendor & " gefunden"}, _boxes.Texts)
        _boxes.Texts.Clear()
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblHerstellerTyp WHERE tblHerstellerTypID=@p0", vendorTyp))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblTyp WHERE Typ=@p0", "Typ " & key))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblHersteller WHERE Hersteller=@p0", "Hersteller " & key))
    End Sub

    <Fact>
    Public Sub MachineSpec_ToolsSuggestionsGroupsAndDelete()
        Dim key = MMSharedStandIns.NewKey()
        Dim vendor = Insert("MMKatalog", "INSERT INTO tblHersteller (Hersteller) VALUES (@p0)", "Hersteller " & key)
        Dim typ = Insert("MMKatalog", "INSERT INTO tblTyp (Typ) VALUES (@p0)", "Typ " & key)
        Dim specification = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Spezifikation " & key)
        Dim kategorieTyp = Insert("MMKatalog", "INSERT INTO tblKategorieTyp (Name) VALUES (@p0)", "Typ " & key)
        Dim category = Insert("MMKatalog", "INSERT INTO tblKategorie (Typ, Kategorie) VALUES (@p0, @p1)", kategorieTyp, "Kategorie " & key)
        Dim tool = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", "M10A-" & key, "Halter " & key)
        Dim blacklisted = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", "M10B-" & key, "Bohrer " & key)

        ' A new machine is logged as new in the catalogue.
        Dim machine = MM.clsMachineSpec.Add(vendor, typ, specification)
        Assert.Equal(253, Count("SELECT fk_tblCatalogGUITranslation FROM tblCatalogWhatsNew WHERE fk_tblSpezifikationTypHerstellerID=@p0", machine))
        Dim isp = Insert("MMKatalog", "INSERT INTO tblSuggestionDefinition (Name, Typ) VALUES (@p0, 0)", "Vorschlag " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblSuggestionAllocation (FK_tblSpezifikationTypHerstellerID, FK_tblSuggestionDefinitionID) VALUES (@p0, @p1)", machine, isp)
        Dim groups = {NewGroup("Gruppe A " & key), NewGroup("Gruppe B " & key)}
        For Each group In groups
            SqlStandIn.Execute("MMKatalog", "INSERT INTO tblGroupMachines (SpezifikationTypHersteller, GroupID) VALUES (@p0, @p1)", machine, group)
        Next

        Dim spec As New MM.clsMachineSpec(machine, "de")
        Assert.Equal("Hersteller " & key & " - Typ " & key & " - Spezifikation " & key, spec.FriendlyName)
        Assert.Equal(groups, spec.Groups.Groups.Keys.ToArray())
        Assert.Equal({isp}, spec.Suggestions.Suggestions.Keys.ToArray())

        ' A tool goes into a category the machine did not have yet, once; a blacklisted tool does not.
        Assert.True(spec.CheckAddTool(tool, category))
        Assert.False(spec.CheckAddTool(tool, category))
        Assert.True(spec.CheckToolIsAllocatedInCategory(tool, category))
        Assert.True(spec.STSBlacklist.AddNew(blacklisted))
        Assert.False(spec.CheckAddTool(blacklisted, category))
        Assert.False(spec.CheckToolIsAllocated(blacklisted))
        Assert.False(spec.CheckBlacklisting(True))
        Assert.True(spec.Load())
        Assert.Equal({"M10A-" & key}, spec.ToolList.Select(Function(r) r.MNR).ToArray())

        ' The tool, the suggestion and one group are taken away again.
        Assert.True(spec.RemoveTool(category, tool, False))
        Assert.False(spec.CheckToolIsAllocated(tool))
        Assert.True(spec.RemoveSuggestion(isp))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSuggestionAllocation WHERE FK_tblSpezifikationTypHerstellerID=@p0", machine))
        spec.RemoveFromGroup(groups(0))
        Assert.Equal({groups(1)}, spec.Groups.Groups.Keys.ToArray())
        Assert.Empty(_boxes.Texts)

        ' Deleting the machine leaves it in no group, which the program points out; its blacklist,
        ' categories and, as it was the only specification, vendor and type go with it.
        Assert.True(spec.delete())
        Assert.Equal({"Maschine Hersteller " & key & " - Typ " & key & " - Spezifikation " & key & " gehört keiner Gruppe mehr an. Bitte prüfen!"}, _boxes.Texts)
        _boxes.Texts.Clear()
        Assert.Equal({0, 0, 0, 0, 0},
                     {Count("SELECT COUNT(*) FROM tblSpezifikationTypHersteller WHERE tblSpezifikationTypHerstellerID=@p0", machine),
                      Count("SELECT COUNT(*) FROM tblMachineSTSAllocationBlackList WHERE fk_tblSpezifikationTypHerstellerID=@p0", machine),
                      Count("SELECT COUNT(*) FROM tblSpezifikationSetKategorie WHERE SpezifikationSet=@p0", machine),
                      Count("SELECT COUNT(*) FROM tblGroupMachines WHERE SpezifikationTypHersteller=@p0", machine),
                      Count("SELECT COUNT(*) FROM tblHersteller WHERE tblHerstellerID=@p0", vendor)})
    End Sub

    <Fact>
    Public Sub GroupAndMachineBlacklists_AddedFoundRemoved()
        Dim key = MMSharedStandIns.NewKey()
        Dim machine = MMSharedStandIns.AddMachine(key)
        Dim ssk = MMSharedStandIns.AddCategory(machine, "Kategorie " & key)
        Dim tool = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", "M12-" & key, "Halter " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblKategorieSetDocument (KategorieSet, Document) VALUES (@p0, @p1)", ssk, tool)
        Dim groupID = NewGroup("Gruppe " & key)
        SqlStandIn.Execute("MMKatalog", "INSERT INTO tblGroupMachines (SpezifikationTypHersteller, GroupID) VALUES (@p0, @p1)", machine, groupID)

        ' Group blacklist: a tool put on it dates the group's blacklist today, and the group finds it
        ' still allocated in its machine.
        Dim group As New MM.clsGroup
        Assert.True(group.Load(groupID))
        Assert.False(group.STSAllocationBlackList.Exists(tool))
        Assert.True(group.STSAllocationBlackList.AddNew(tool))
        Assert.False(group.STSAllocationBlackList.AddNew(tool))
        Assert.True(group.STSAllocationBlackList.Exists(tool))
        Assert.Equal(Date.Today, CDate(Execute("MMKatalog", "SELECT BlacklistDate FROM tblGroup WHERE tblGroupID=@p0", groupID)))
        Assert.True(group.CheckBlacklisting(True))
        Dim groupEntry = group.STSAllocationBlackList.BlackList.Single()
        Assert.Equal({"M12-" & key}, New MM.clsGroupSTSTAllocationBlackList().BlackListComplete.Where(Function(r) r.fk_tblGroupID = groupID).Select(Function(r) r.MNR).ToArray())
        Assert.True(group.STSAllocationBlackList.Remove(groupEntry.tblGroupSTSAllocationBlackListID))
        Assert.False(group.STSAllocationBlackList.Exists(tool))
        Assert.False(group.CheckBlacklisting(True))

        ' Machine blacklist: the same for one machine, listed with the tool's MNR, then cleared.
        Dim blacklist As New MM.clsMachineSTSTAllocationBlackList
        Assert.True(blacklist.Load(machine))
        Assert.True(blacklist.AddNew(tool))
        Assert.True(blacklist.Exists(tool))
        Assert.Equal({"M12-" & key}, blacklist.BlackListComplete.Where(Function(r) r.fk_tblSpezifikationTypHerstellerID = machine).Select(Function(r) r.MNR).ToArray())
        Dim spec As New MM.clsMachineSpec(machine, "de")
        Assert.True(spec.CheckBlacklisting(True))
        Assert.True(blacklist.Remove(blacklist.BlackList.Single().tblMachineSTSAllocationBlackListID))
        Assert.False(blacklist.Exists(tool))
        Assert.True(blacklist.AddNew(tool))
        Assert.True(blacklist.delete())
        Assert.False(blacklist.Exists(tool))
    End Sub

    ''' <summary>
    ''' Two ERP articles of one STS class of their own, as enabled catalogue tools created before the
    ''' group's blacklist date, and a group with one allocation rule per STS2 value (A: first category,
    ''' B: second). Returns the tool IDs; the group, categories and class come back through the ByRef names.
    ''' </summary>
    Private Shared Function AddGroupWithRules(key As String, ByRef groupID As Integer, ByRef categories As Integer()) As Integer()
        Dim sts1 = "K" & key
        Dim tools As New List(Of Integer)
        For Each sts2 In {"A", "B"}
            MMSharedStandIns.AddArticle("M11" & sts2 & "-" & key, "Werkzeug " & sts2 & " " & key, sts1, sts2, "", "", "")
            tools.Add(Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Enabled, Created) VALUES (@p0, @p1, 1, @p2)", "M11" & sts2 & "-" & key, "Werkzeug " & sts2 & " " & key, New Date(2004, 6, 1)))
        Next
        Dim kategorieTyp = Insert("MMKatalog", "INSERT INTO tblKategorieTyp (Name) VALUES (@p0)", "Typ " & key)
        categories = {Insert("MMKatalog", "INSERT INTO tblKategorie (Typ, Kategorie) VALUES (@p0, @p1)", kategorieTyp, "Bohren " & key),
                      Insert("MMKatalog", "INSERT INTO tblKategorie (Typ, Kategorie) VALUES (@p0, @p1)", kategorieTyp, "Fraesen " & key)}
        groupID = NewGroup("Gruppe " & key)
        SqlStandIn.Execute("MMKatalog", "UPDATE tblGroup SET BlacklistDate=@p0 WHERE tblGroupID=@p1", New Date(2004, 12, 31), groupID)
        For i = 0 To 1
            SqlStandIn.Execute("MMKatalog", "INSERT INTO tblGroupSTSAllocation (fk_tblGroupID, Description, STS1, STS2, fk_tblKategorieID) VALUES (@p0, @p1, @p2, @p3, @p4)",
                               groupID, "Regel " & i, sts1, {"A", "B"}(i), categories(i))
        Next
        Return tools.ToArray()
    End Function

    Private Shared Function ToolsOf(machine As Integer) As String()
        Return New MM.clsMachineSpec(machine, "de").ToolList.Select(Function(r) r.MNR & ":" & r.Kategorie).OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared Sub ClickOK(form As Windows.Forms.Form)
        form.Controls.OfType(Of Windows.Forms.Button)().Single(Function(b) b.Text = "OK").PerformClick()
    End Sub

    <Fact>
    Public Sub GroupMachines_AddedInDialogs_GetToolsByStsRules()
        Dim key = MMSharedStandIns.NewKey()
        Dim groupID As Integer, categories As Integer() = Nothing
        AddGroupWithRules(key, groupID, categories)
        Dim machine = MMSharedStandIns.AddMachine(key)
        Dim expected = {"M11A-" & key & ":Bohren " & key, "M11B-" & key & ":Fraesen " & key}

        ' An existing machine picked in the selection dialog joins the group and gets the group's tools.
        Dim group As New MM.clsGroup
        Assert.True(group.Load(groupID))
        Using OpenWindow.WhenShown(Of MM.dlgMachineSelect)(
            Sub(dialog)
                dialog.Controls.OfType(Of Windows.Forms.ListBox)().Single().SelectedValue = machine
                ClickOK(dialog)
            End Sub)
            group.AddExistingMachineSpec(True)
        End Using
        Assert.Equal({machine}, group.MachineList.AsEnumerable().Select(Function(r) CInt(r("tblSpezifikationTypHerstellerID"))).ToArray())
        Assert.Equal(expected, ToolsOf(machine))

        ' A copy of it with another specification, chosen in the add dialog, gets them too.
        Dim vendor = CInt(Execute("MMKatalog", "SELECT tblHerstellerID FROM tblHersteller WHERE Hersteller=@p0", "Hersteller " & key))
        Dim typ = CInt(Execute("MMKatalog", "SELECT tblTypID FROM tblTyp WHERE Typ=@p0", "Typ " & key))
        Dim otherSpec = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Kopie " & key)
        Using OpenWindow.WhenShown(Of MM.dlgMachineAdd)(
            Sub(dialog)
                Dim boxes = dialog.Controls.OfType(Of Windows.Forms.ComboBox)().ToArray()
                boxes(0).SelectedValue = vendor
                boxes(1).SelectedValue = typ
                boxes(2).SelectedValue = otherSpec
                ClickOK(dialog)
            End Sub)
            group.CopyExistingMachineSpec(machine, True)
        End Using
        Dim copy = CInt(Execute("MMKatalog", "SELECT tblSpezifikationTypHerstellerID FROM tblSpezifikationTypHersteller WHERE Spezifikation=@p0", otherSpec))
        Assert.Equal(2, group.MachineList.Rows.Count)
        Assert.Equal(expected, ToolsOf(copy))

        ' A new machine joins without taking tools when no actualisation is asked for.
        Dim newSpec = Insert("MMKatalog", "INSERT INTO tblSpezifikation (Spezifikation) VALUES (@p0)", "Neu " & key)
        Using OpenWindow.WhenShown(Of MM.dlgMachineAdd)(
            Sub(dialog)
                Dim boxes = dialog.Controls.OfType(Of Windows.Forms.ComboBox)().ToArray()
                boxes(0).SelectedValue = vendor
                boxes(1).SelectedValue = typ
                boxes(2).SelectedValue = newSpec
                ClickOK(dialog)
            End Sub)
            group.AddNewMachineSpec(False)
        End Using
        Dim added = CInt(Execute("MMKatalog", "SELECT tblSpezifikationTypHerstellerID FROM tblSpezifikationTypHersteller WHERE Spezifikation=@p0", newSpec))
        Assert.Equal(3, group.MachineList.Rows.Count)
        Assert.Empty(ToolsOf(added))
    End Sub

    <Fact>
    Public Sub GroupStsRules_EditedCopiedAndPreviewed()
        Dim key = MMSharedStandIns.NewKey()
        Dim groupID As Integer, categories As Integer() = Nothing
        Dim tools = AddGroupWithRules(key, groupID, categories)
        Dim otherGroupID = NewGroup("Andere Gruppe " & key)

        Dim group As New MM.clsGroup
        Assert.True(group.Load(groupID))
        Dim rules = group.GroupSTSAllocation
        Dim ruleB = rules.GroupAllocation.Single(Function(r) r.STS2 = "B").tblGroupSTSAllocationID
        Assert.True(rules.Copy(ruleB))
        Dim copied = rules.GroupAllocation.Max(Function(r) r.tblGroupSTSAllocationID)
        Assert.True(rules.Update(copied, "STS3", "X"))
        Assert.True(rules.ChangeCategory(copied, categories(0)))
        Assert.Equal({"Bohren " & key, "X"}, {rules.GroupAllocation.Single(Function(r) r.tblGroupSTSAllocationID = copied).Kategorie, rules.GroupAllocation.Single(Function(r) r.tblGroupSTSAllocationID = copied).STS3})
        Assert.True(rules.delete(copied))
        Assert.True(rules.delete(ruleB))
        Assert.Equal({"A"}, rules.GroupAllocation.Select(Function(r) r.STS2).ToArray())

        ' The rules copied to another group picked in the group selection dialog.
        Using OpenWindow.WhenShown(Of MM.dlgMachineGroupSelection)(
            Sub(dialog)
                dialog.Controls.OfType(Of Windows.Forms.ListBox)().Single().SelectedValue = otherGroupID
                ClickOK(dialog)
            End Sub)
            Assert.Equal(otherGroupID, rules.CopyAdvanced())
        End Using
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblGroupSTSAllocation WHERE fk_tblGroupID=@p0 AND STS2='A'", otherGroupID))

        ' The analysis of the group's tools: only the tool with STS2 A still has a rule. Its log and
        ' the preview of the allocation open as the group shows them.
        Dim analyzer As New MM.clsToolListAnalyzeMachineAllocation With {.GroupID = groupID, .Tools = New Queue(Of Integer)(tools)}
        analyzer.Analyze()
        Dim result = analyzer.Result("Gruppe " & key)
        Assert.Equal({"Werkzeug A " & key & ":Bohren " & key}, result.ToolAllocation.Select(Function(r) r.KTXT & ":" & r.Kategorie).ToArray())

        Dim shownLog As String() = Nothing
        Using OpenWindow.WhenShown(Of MM.frmCommonLog)(
            Sub(form) shownLog = {form.Controls.OfType(Of Windows.Forms.Label)().Single().Text, form.Controls.OfType(Of Windows.Forms.TextBox)().Single().Text})
            Dim log As New MM.frmCommonLog With {.Header = "Analyse Resultat", .LogText = analyzer.LogText.ToString()}
            log.ShowDialog()
        End Using
        Assert.Equal("Analyse Resultat", shownLog(0))
        Assert.StartsWith("Start: " & Format(Date.Today, "dd.MM.yyyy"), shownLog(1))

        Using preview As New MM.frmSTSAllocationPreview With {.Groups = analyzer.Result}
            preview.Show()
            Dim list = preview.Controls.OfType(Of Windows.Forms.ListView)().Single()
            Assert.Equal({"Gruppe " & key}, list.Items.Cast(Of Windows.Forms.ListViewItem)().Select(Function(i) i.Text).ToArray())
            list.Items(0).Selected = True
            Windows.Forms.Application.DoEvents()
            Dim grid = preview.Controls.OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single()
            Assert.Same(result.ToolAllocation, grid.DataSource)
            preview.Close()
        End Using

        ' A group without machines is deleted with its rules.
        Dim other As New MM.clsGroup
        Assert.True(other.Load(otherGroupID))
        Assert.True(other.delete())
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblGroupSTSAllocation WHERE fk_tblGroupID=@p0", otherGroupID))
    End Sub

End Class
