Imports OBREREN.Global.ToolBox.Functions

' PrintHelper.PrintDocument prints an image on the default printer. stubs/Cups makes CUPS' cups-pdf printer the
' default; it writes each job as a PDF into its output folder.
Public Class ToolBoxPrintTests

    Private Const PdfOut As String = "/var/spool/cups-pdf/out"

    <Fact>
    Public Sub ImageIsPrintedOnTheDefaultPrinter()
        Dim image = Path.Combine(Path.GetTempPath(), "obreren-print-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Drawing.Bitmap(120, 60)
            Using g = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.SteelBlue)
            End Using
            bmp.Save(image, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim before = Directory.GetFiles(PdfOut, "*.pdf").Length

        Assert.True(PrintHelper.PrintDocument(image))

        Dim deadline = DateTime.Now.AddSeconds(30)
        Do While Directory.GetFiles(PdfOut, "*.pdf").Length = before AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(200)
        Loop
        Assert.True(Directory.GetFiles(PdfOut, "*.pdf").Length > before, "no PDF from the default printer")
        File.Delete(image)
    End Sub

End Class
