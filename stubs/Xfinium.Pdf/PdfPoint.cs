// Stand-in for Xfinium.Pdf.PdfPoint (commercial, not to be had): a point in page coordinates.
namespace Xfinium.Pdf
{
    public class PdfPoint
    {
        public double X { get; }
        public double Y { get; }

        public PdfPoint(double x, double y)
        {
            X = x;
            Y = y;
        }
    }
}
