// Stand-in for Xfinium.Pdf.PdfFixedDocument (commercial, not to be had): opens a PDF from a file or
// stream with PdfPig and hands out its pages.
using System.IO;
using UglyToad.PdfPig;

namespace Xfinium.Pdf
{
    public class PdfFixedDocument
    {
        public PdfPageCollection Pages { get; } = new PdfPageCollection();

        public PdfFixedDocument(string fileName) : this(File.ReadAllBytes(fileName)) { }

        public PdfFixedDocument(Stream stream) : this(ReadAll(stream)) { }

        private PdfFixedDocument(byte[] content)
        {
            var document = PdfDocument.Open(content);
            for (int i = 1; i <= document.NumberOfPages; i++)
                Pages.Add(new PdfPage(content, document.GetPage(i)));
        }

        private static byte[] ReadAll(Stream stream)
        {
            using (var ms = new MemoryStream())
            {
                stream.CopyTo(ms);
                return ms.ToArray();
            }
        }
    }
}
