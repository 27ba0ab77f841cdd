// Stand-in for Xfinium.Pdf.Content.PdfContentExtractor and its text fragments (commercial, not to be
// had). A fragment is a run of letters, in content order, on one baseline with gaps of less than one
// em; gaps wider than a fifth of an em without a space letter get a space. Corners use a top-left
// origin with Y down: 0 top-left, 1 top-right, 2 bottom-right, 3 bottom-left; the box runs from 0.8 em
// above to 0.2 em below the baseline.
using System;
using System.Collections.Generic;
using System.Text;
using UglyToad.PdfPig.Content;

namespace Xfinium.Pdf.Content
{
    public class PdfContentExtractor
    {
        private readonly PdfPage _page;

        public PdfContentExtractor(PdfPage page)
        {
            _page = page;
        }

        public PdfTextFragmentCollection ExtractTextFragments()
        {
            var fragments = new PdfTextFragmentCollection();
            double height = _page.Source.Height;
            var text = new StringBuilder();
            Letter first = null, last = null;

            foreach (var letter in _page.Source.Letters)
            {
                if (last != null)
                {
                    double em = Math.Max(last.PointSize, 1);
                    double gap = letter.StartBaseLine.X - last.EndBaseLine.X;
                    bool sameLine = Math.Abs(letter.StartBaseLine.Y - last.StartBaseLine.Y) < 0.1 * em;
                    if (!sameLine || gap >= em || gap < -0.2 * em)
                    {
                        fragments.Add(MakeFragment(text.ToString(), first, last, height));
                        text.Clear();
                        first = null;
                    }
                    else if (gap > 0.2 * em && letter.Value != " " && last.Value != " ")
                    {
                        text.Append(' ');
                    }
                }
                if (first == null) first = letter;
                text.Append(letter.Value);
                last = letter;
            }
            if (first != null) fragments.Add(MakeFragment(text.ToString(), first, last, height));
            return fragments;
        }

        private static PdfTextFragment MakeFragment(string text, Letter first, Letter last, double pageHeight)
        {
            double size = first.PointSize;
            double top = pageHeight - (first.StartBaseLine.Y + 0.8 * size);
            double bottom = pageHeight - (first.StartBaseLine.Y - 0.2 * size);
            double left = first.StartBaseLine.X, right = last.EndBaseLine.X;
            return new PdfTextFragment(text, new List<PdfPoint>
            {
                new PdfPoint(left, top), new PdfPoint(right, top), new PdfPoint(right, bottom), new PdfPoint(left, bottom)
            });
        }
    }

    public class PdfTextFragment
    {
        public string Text { get; }
        public List<PdfPoint> FragmentCorners { get; }

        internal PdfTextFragment(string text, List<PdfPoint> corners)
        {
            Text = text;
            FragmentCorners = corners;
        }
    }

    public class PdfTextFragmentCollection : List<PdfTextFragment> { }
}
