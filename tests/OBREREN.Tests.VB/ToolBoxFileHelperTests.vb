Imports OBREREN.Global.Enums.Definitions
Imports OBREREN.Global.ToolBox.ErrorHandling
Imports OBREREN.Global.ToolBox.Functions

' FileHelper of part 002 (MIME/DocTyp/extension mapping, type from magic bytes, MD5, gzip, stream to bytes).
Public Class ToolBoxFileHelperTests

    ''' <summary>
    ''' Each assertion checks one direction of the mapping between the DocTyp enum, the MIME_Typ
    ''' enum, MIME text and file extensions, with one sample value per helper.
    ''' </summary>
    <Fact>
    Public Sub MapsBetweenMimeTypeDocTypAndExtension()
        Assert.Equal(Enums.MIME_Typ.PNG, FileHelper.GetMimeTypeFromDocType(Enums.DocTyp.PNG))
        Assert.Equal(Enums.DocTyp.PDF, FileHelper.GetDocTypFromMimeType(Enums.MIME_Typ.PDF))
        Assert.Equal("image/jpeg", FileHelper.GetMIME_Typ(Enums.MIME_Typ.JPG))
        ' TIFF maps to ".tif", not ".tiff", so an extension derived from a DocTyp need not match
        ' the enum member's name.
        Assert.Equal(".tif", FileHelper.GetExtensionFromDocType(Enums.DocTyp.TIFF))
        ' The extension is compared in lower case with the enum description, which carries the dot.
        Assert.Equal(Enums.DocTyp.PNG, FileHelper.GetDocTypFromExtension(".PNG"))
        ' This helper goes from an extension straight to MIME text, without the caller passing
        ' through either enum.
        Assert.Equal("image/jpeg", FileHelper.GetMIMETextFromExtension(".jpg"))
    End Sub

    <Fact>
    Public Sub UnknownExtensionGivesZeroAndRaisesErrorOccurred()
        ' FileHelper.ErrorOccurred is a shared event, so the handler is detached in Finally; left
        ' attached, it would keep capturing errors raised by later tests.
        Dim raised As ErrorArgs = Nothing
        Dim handler As FileHelper.ErrorOccurredEventHandler = Sub(e) raised = e
        AddHandler FileHelper.ErrorOccurred, handler
        Try
            ' An unknown extension does not throw; the call returns the enum's zero value, and the
            ' failure shows up only through ErrorOccurred.
            Assert.Equal(CType(0, Enums.DocTyp), FileHelper.GetDocTypFromExtension(".xyz"))
        Finally
            RemoveHandler FileHelper.ErrorOccurred, handler
        End Try
        Assert.NotNull(raised)
        ' ClassName names the helper that raised the event, and an exception object is attached to
        ' the ErrorArgs.
        Assert.Equal("FileHelper", raised.ClassName)
        Assert.NotNull(raised.SystemException)
    End Sub

    <Fact>
    Public Sub DetectsTypeFromMagicBytes()
        ' Only the leading bytes are compared, so a short buffer holding just the signature is
        ' enough.
        Assert.Equal(Enums.DocTyp.PNG, FileHelper.GetDocTypeFromByte(New Byte() {&H89, &H50, &H4E, &H47, &HD, &HA}))
        Assert.Equal(Enums.DocTyp.JPG, FileHelper.GetDocTypeFromByte(New Byte() {&HFF, &HD8, &HFF, &HE0, 0}))
        ' Two JPG headers that differ only in the fourth byte both map to JPG.
        Assert.Equal(Enums.DocTyp.JPG, FileHelper.GetDocTypeFromByte(New Byte() {&HFF, &HD8, &HFF, &HE1, 0}))
        Assert.Equal(Enums.DocTyp.GIF, FileHelper.GetDocTypeFromByte(Text.Encoding.ASCII.GetBytes("GIF89a")))
        Assert.Equal(Enums.DocTyp.BMP, FileHelper.GetDocTypeFromByte(Text.Encoding.ASCII.GetBytes("BM..")))
        Assert.Equal(Enums.DocTyp.TIFF, FileHelper.GetDocTypeFromByte(New Byte() {&H4D, &H4D, &H2A, 0}))
        ' Not recognised, and shorter than every signature: -1.
        Assert.Equal(CType(-1, Enums.DocTyp), FileHelper.GetDocTypeFromByte(New Byte() {&HFF, &HD8, &HFF, &HDB}))
        ' A one-byte buffer also gives -1 rather than an index error, so short input is safe to
        ' pass.
        Assert.Equal(CType(-1, Enums.DocTyp), FileHelper.GetDocTypeFromByte(New Byte() {&H89}))
    End Sub

    <Fact>
    Public Sub HashesZipsAndReadsStreams()
        Dim data = Text.Encoding.ASCII.GetBytes("abc")
        ' The digest is lower-case hex without separators; the byte array, FileInfo and path
        ' overloads must all give the same value for the same content.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", FileHelper.GenMD5Hash(data))

        Dim zipped = FileHelper.GZipByte(data)
        ' The output starts with the gzip header bytes, so GZipByte writes a full gzip stream, not
        ' raw deflate.
        Assert.Equal(New Byte() {&H1F, &H8B}, zipped.Take(2).ToArray())
        Assert.Equal(data, FileHelper.UnGZipByte(zipped))

        ' GetTempFileName creates an empty file; it is filled with the same three bytes and
        ' deleted in Finally.
        Dim path = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllBytes(path, data)
            Assert.Equal("900150983cd24fb0d6963f7d28e17f72", FileHelper.GenMD5Hash(New IO.FileInfo(path)))
            Assert.Equal("900150983cd24fb0d6963f7d28e17f72", FileHelper.GenMD5Hash(path))
            Using fs As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
                Assert.Equal(data, FileHelper.FileStreamToByte(fs))
            End Using
        Finally
            IO.File.Delete(path)
        End Try
        ' A missing file hashes to "".
        Assert.Equal("", FileHelper.GenMD5Hash(path))

        Using ms As New IO.MemoryStream()
            ms.Write(data, 0, data.Length)
            ' The stream is rewound before it is handed over, so the test passes whether the
            ' helper reads from the current position or copies the whole buffer.
            ms.Position = 0
            Assert.Equal(data, FileHelper.MemoryStreamToByte(ms))
        End Using
    End Sub

End Class
