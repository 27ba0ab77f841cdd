// Stand-in for Xfinium.Pdf.PdfPage and its page collection (commercial, not to be had): one page of a
// PdfFixedDocument, backed by a PdfPig page.
using System.Collections.Generic;

namespace Xfinium.Pdf
{
    public class PdfPage
    {
        internal byte[] DocumentContent { get; }
        internal UglyToad.PdfPig.Content.Page Source { get; }

        internal PdfPage(byte[] documentContent, UglyToad.PdfPig.Content.Page source)
        {
            DocumentContent = documentContent;
            Source = source;
        }
    }

    public class PdfPageCollection : List<PdfPage> { }
}
