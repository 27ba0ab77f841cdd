Imports MM = OBREREN.MediaManagement.MMShared

' Pending parameter strings in the params buffer (tool.params.clsParamsBuffer) moved onto their
' catalogue tools by Datenuebernahme through clsParams, on the MMKatalog database of the SQL Server
' stand-in.
<Collection("MMShared settings")>
Public Class ParamsBufferTests

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so Connect runs before every test.
    ''' </summary>
    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub BufferedParams_TransferredToTheirTool()
        ' Every MNR here is "M" or "N" plus this key. Filtering on EndsWith(key) then ignores
        ' buffer rows left by other tests.
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        ' The new definition's ID is what both buffer entries carry and what the transfer must
        ' write onto the tool.
        Dim dimID = Insert("MMKatalog", "INSERT INTO tblDimensioning (Comment, Dimensioning) VALUES (@p0, @p1)", "Fraeser " & key, "D1;L1")
        ' Only the "M" MNR gets a catalogue tool, with the old Dimension "D1=6" and no definition
        ' ID. The "N" MNR has no tool.
        Dim toolID = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT, Dimension) VALUES (@p0, @p1, @p2)", "M" & key, "Fraeser " & key, "D1=6")

        Dim errors As New List(Of String)
        Dim buffer As New MM.tool.params.clsParamsBuffer
        ' Errors raised by the buffer are collected so that a failing assert shows them as its
        ' message.
        AddHandler buffer.ErrorOccurred, Sub(e) errors.Add(e.GetFormattedErrorText())
        ' AddNew returns the new buffer entry's ID, which must be above zero.
        Dim pending = buffer.AddNew("M" & key, "D1=8;L1=79", dimID)
        Dim waiting = buffer.AddNew("N" & key, "D1=10;L1=90", dimID)
        Assert.True(pending > 0 AndAlso waiting > 0, String.Join("; ", errors))
        ' SearchMNR returns the entry ID for an MNR, and 0 when there is none.
        Assert.Equal(pending, buffer.SearchMNR("M" & key))

        ' The list marks the entry whose tool is in the catalogue; only that one is transferred.
        Assert.True(buffer.LoadList(), String.Join("; ", errors))
        ' ToDictionary throws if one MNR is listed twice, so this also checks that each entry
        ' appears once.
        Dim listed = buffer.ParamsBufferWithChk.Where(Function(r) r.MNR.EndsWith(key)).ToDictionary(Function(r) r.MNR, Function(r) r.Chk)
        Assert.Equal(New Boolean() {True, False}, {listed("M" & key), listed("N" & key)})
        Assert.True(buffer.Datenuebernahme(), String.Join("; ", errors))

        ' After the transfer, the tool's Dimension holds the buffered string in place of "D1=6",
        ' and its definition ID is the entry's dimID.
        Assert.Equal(New Object() {"D1=8;L1=79", dimID}, {Execute("MMKatalog", "SELECT Dimension FROM tblDocument WHERE tblDocumentID=@p0", toolID),
                                                          CInt(Execute("MMKatalog", "SELECT FK_tblDimensioningID FROM tblDocument WHERE tblDocumentID=@p0", toolID))})
        Assert.True(buffer.LoadList(), String.Join("; ", errors))
        ' The transferred entry is gone from the buffer, while the unchecked "N" entry is still
        ' waiting.
        Assert.Equal({"N" & key}, buffer.ParamsBufferWithChk.Where(Function(r) r.MNR.EndsWith(key)).Select(Function(r) r.MNR).ToArray())
    End Sub

    <Fact>
    Public Sub NothingChecked_NothingTransferred()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim buffer As New MM.tool.params.clsParamsBuffer
        ' The "N" MNR has no catalogue tool, so LoadList leaves its entry unchecked.
        Dim id = buffer.AddNew("N" & key, "D1=10", 1)
        Assert.True(buffer.LoadList("N" & key))
        ' With no checked entry Datenuebernahme returns False, and the entry stays in
        ' tblParamsBuffer.
        Assert.False(buffer.Datenuebernahme())
        Assert.Equal(1, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblParamsBuffer WHERE tblParamsBufferID=@p0", id)))
    End Sub

    <Fact>
    Public Sub BufferEntry_UpdatedAndDeleted()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim buffer As New MM.tool.params.clsParamsBuffer
        Dim id = buffer.AddNew("M" & key, "D1=8", 1)
        ' Load fills the object from the entry with this ID, and Update writes those properties
        ' back to that entry.
        Assert.True(buffer.Load(id))
        buffer.ParamsValueString = "D1=12"
        Assert.True(buffer.Update())
        Assert.Equal("D1=12", Execute("MMKatalog", "SELECT ParamsValueString FROM tblParamsBuffer WHERE tblParamsBufferID=@p0", id))
        ' Update keeps the parameter set that Load read.
        Assert.Equal(1, Execute("MMKatalog", "SELECT fk_tblDimensioningID FROM tblParamsBuffer WHERE tblParamsBufferID=@p0", id))
        Assert.True(buffer.Delete())
        ' Delete resets the object's ID to -1, and afterwards SearchMNR finds nothing for the MNR.
        Assert.Equal(-1, buffer.tblParamsBufferID)
        Assert.Equal(0, buffer.SearchMNR("M" & key))
    End Sub

    <Fact>
    Public Sub ToolGoneBeforeTransfer_ListedInFailureWindow()
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 10)
        ' The tool exists when LoadList runs, so the entry is checked. The tool is then deleted,
        ' so loading it fails inside Datenuebernahme.
        Dim toolID = Insert("MMKatalog", "INSERT INTO tblDocument (MNR, KTXT) VALUES (@p0, @p1)", "M" & key, "Fraeser " & key)
        Dim buffer As New MM.tool.params.clsParamsBuffer
        Dim id = buffer.AddNew("M" & key, "D1=8", 1)
        Assert.True(buffer.LoadList("M" & key))
        Execute("MMKatalog", "DELETE FROM tblDocument WHERE tblDocumentID=@p0", toolID)

        ' The failures are shown in a window (MNR | reason); the test reads and closes it (windows of this thread only).
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks on this thread's message loop, which keeps running while the
        ' failure window is open. This lets the handler read and close that window.
        Using timer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' InvokeRequired is False only for forms created on this
                                       ' thread. ToList takes a copy because closing a window
                                       ' changes OpenForms during the loop.
                                       For Each window In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(f) Not f.InvokeRequired).ToList()
                                           ' The ListBoxes are searched inside the window's first
                                           ' control.
                                           For Each list In window.Controls(0).Controls.OfType(Of Windows.Forms.ListBox)()
                                               shown.AddRange(list.Items.Cast(Of Object)().Select(Function(item) list.GetItemText(item)))
                                           Next
                                           window.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' Datenuebernahme still returns True although its only checked entry failed.
            Assert.True(buffer.Datenuebernahme())
        End Using

        ' The window lists the MNR and then the reason as separate items.
        Assert.Equal({"M" & key, "Laden fehlgeschlagen."}, shown.ToArray())
        ' The failed entry stays in the buffer.
        Assert.Equal(1, CInt(Execute("MMKatalog", "SELECT COUNT(*) FROM tblParamsBuffer WHERE tblParamsBufferID=@p0", id)))
    End Sub

End Class
