// Stand-in for DevExpress.XtraReports.UI.XtraReport (DevExpress XtraReports): CreateDocument lays the bands out on
// pages row by row from DataSource/DataMember; ExportToPdf/ExportToImage hand the pages to DevExpress.XtraPrinting.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports.UI
{
    public class XtraReportDesignerOptions
    {
        public bool ShowPrintingWarnings { get; set; } = true;
    }

    public class XtraReport : XtraReportBase
    {
        ReportUnit _unit;
        bool _created;

        public XtraReport()
        {
            PrintingSystem = new PrintingSystem();
            PrintingSystem.EnsureDocument = () => { if (!_created) CreateDocument(); };
            Dpi = 100f;
        }

        public object DataSource { get; set; }
        public string DataSourceSchema { get; set; }
        public XtraReportDesignerOptions DesignerOptions { get; } = new XtraReportDesignerOptions();
        public string DisplayName { get; set; }
        public FormattingRuleSheet FormattingRuleSheet { get; } = new FormattingRuleSheet();
        public XRControlStyleSheet StyleSheet { get; } = new XRControlStyleSheet();
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public int PageWidth { get; set; } = 850;
        public int PageHeight { get; set; } = 1100;
        public PaperKind PaperKind { get; set; } = PaperKind.Letter;
        public ReportUnit ReportUnit
        {
            get => _unit;
            // Setting the unit here only switches Dpi (96 for pixels, 254 for tenths of a
            // millimeter, otherwise 100) and leaves PageWidth, PageHeight, Margins and control
            // sizes at their old numbers, unlike XtraReports, which converts those values to the
            // new unit when ReportUnit changes.
            set { _unit = value; Dpi = value == ReportUnit.Pixels ? 96f : value == ReportUnit.TenthsOfAMillimeter ? 254f : 100f; }
        }
        public ScriptLanguage ScriptLanguage { get; set; }
        public bool ShowPrintMarginsWarning { get; set; } = true;
        public float SnapGridSize { get; set; }
        public string Version { get; set; }
        public PrintingSystem PrintingSystem { get; }
        public PageList Pages => PrintingSystem.Pages;

        public event EventHandler DataSourceDemanded;
        public event PrintProgressEventHandler PrintProgress;

        public void CreateDocument()
        {
            _created = true;
            DataSourceDemanded?.Invoke(this, EventArgs.Empty);
            Pages.Clear();
            new Builder(this).Run();
        }

        public void ExportToPdf(string path) => ExportToPdf(path, null);
        public void ExportToPdf(string path, PdfExportOptions options)
        {
            using (var fs = File.Create(path)) ExportToPdf(fs, options);
        }
        public void ExportToPdf(Stream stream) => ExportToPdf(stream, null);
        public void ExportToPdf(Stream stream, PdfExportOptions options) => PrintingSystem.ExportToPdf(stream, options);
        public void ExportToImage(Stream stream, ImageExportOptions options) => PrintingSystem.ExportToImage(stream, options);

        internal void RaisePrintProgress(int pageIndex) => PrintProgress?.Invoke(this, new PrintProgressEventArgs(pageIndex));

        /// <summary>Rows a report or detail report band runs over: its DataMember table of the report's data source, filtered.</summary>
        internal List<DataRow> RowsOf(XtraReportBase band)
        {
            DataTable table = null;
            switch (DataSource)
            {
                case DataSet ds:
                    // A dotted DataMember is resolved here by its last segment as a table name,
                    // and all of that table's rows are returned, unlike XtraReports, which follows
                    // the data relation and gives a detail report only the rows related to the
                    // current master row.
                    table = string.IsNullOrEmpty(band.DataMember) ? (band == this && ds.Tables.Count > 0 ? ds.Tables[0] : null)
                        : ds.Tables[band.DataMember.Split('.').Last()];
                    break;
                case DataTable dt:
                    table = band == this || band.DataMember == dt.TableName ? dt : dt.DataSet?.Tables[band.DataMember];
                    break;
                case DataView dv:
                    table = dv.ToTable(); break;
            }
            if (table == null) return null;
            if (string.IsNullOrEmpty(band.FilterString)) return table.Rows.Cast<DataRow>().ToList();
            // FilterString is evaluated with DataTable.Select, so it must use ADO.NET expression
            // syntax, unlike XtraReports, which parses FilterString in its own criteria language;
            // an expression that Select rejects gives an empty row list, so the band prints no
            // rows.
            try { return table.Select(band.FilterString).ToList(); }
            catch (Exception ex) when (ex is EvaluateException || ex is SyntaxErrorException) { return new List<DataRow>(); }
        }
    }

    /// <summary>Lays the bands of one report out on pages (all lengths in points). The first control of a collection is
    /// the front-most, so controls are drawn last to first.</summary>
    internal class Builder
    {
        readonly XtraReport _r;
        readonly List<KeyValuePair<string, int>> _bookmarks = new List<KeyValuePair<string, int>>();
        readonly HashSet<Band> _entered = new HashSet<Band>();
        readonly Graphics _measure = Graphics.FromImage(new Bitmap(1, 1));
        Page _page;
        float _y, _top, _bottom;
        bool _breakPending;

        public Builder(XtraReport report) { _r = report; }

        float PageW => _r.Pt(_r.PageWidth);
        float PageH => _r.Pt(_r.PageHeight);
        float Left => _r.Pt(_r.Margins.Left);
        T BandOf<T>(XtraReportBase owner) where T : Band => owner.Bands.OfType<T>().FirstOrDefault(b => b.Visible);

        public void Run()
        {
            PrintReport(_r, null);
            if (_page != null) FinishPage();
            if (_r.Pages.Count == 0) { EnsurePage(); FinishPage(); }
        }

        void PrintReport(XtraReportBase rep, RowContext parent)
        {
            if (rep != _r && !rep.RaiseBeforePrint()) return;
            PrintBand(BandOf<ReportHeaderBand>(rep), parent, 0);
            PrintBand(BandOf<GroupHeaderBand>(rep), parent, 0);
            var rows = _r.RowsOf(rep);
            int count = rows?.Count ?? 1;
            for (int i = 0; i < count; i++)
            {
                var ctx = rows == null ? parent : new RowContext(rows[i], i, parent);
                if (rep is DetailReportBand drb) drb.CurrentRowIndex = i;
                rep.RaiseDataSourceRowChanged(i, count);
                PrintBand(BandOf<DetailBand>(rep), ctx, i);
                foreach (var sub in rep.Bands.OfType<DetailReportBand>().Where(b => b.Visible).OrderBy(b => b.Level).ToList())
                    PrintReport(sub, ctx);
            }
            PrintBand(BandOf<ReportFooterBand>(rep), parent, 0);
        }

        void EnsurePage()
        {
            if (_page != null) return;
            _page = new Page(PageW, PageH);
            _breakPending = false;
            _top = _r.Pt(_r.Margins.Top);
            var footer = BandOf<PageFooterBand>(_r);
            _bottom = PageH - _r.Pt(_r.Margins.Bottom) - (footer == null ? 0 : footer.Pt(footer.HeightF));
            var topMargin = BandOf<TopMarginBand>(_r);
            if (topMargin != null) PlaceAll(topMargin, 0, null, 0);
            _y = _top;
            var header = BandOf<PageHeaderBand>(_r);
            if (header != null && header.RaiseBeforePrint()) { PlaceAll(header, _y, null, 0); _y += header.Pt(header.HeightF); }
            _top = _y;
        }

        void FinishPage()
        {
            var footer = BandOf<PageFooterBand>(_r);
            if (footer != null && footer.RaiseBeforePrint()) PlaceAll(footer, _bottom, null, 0);
            var bottomMargin = BandOf<BottomMarginBand>(_r);
            if (bottomMargin != null) PlaceAll(bottomMargin, PageH - _r.Pt(_r.Margins.Bottom), null, 0);
            _r.Pages.Add(_page);
            _r.RaisePrintProgress(_r.Pages.Count - 1);
            _page = null;
        }

        void NewPage() { if (_page != null) FinishPage(); EnsurePage(); }

        void PrintBand(Band band, RowContext ctx, int rowIndex)
        {
            if (band == null || !band.Visible) return;
            if (!band.RaiseBeforePrint() || !band.Visible) return;
            bool first = _entered.Add(band);
            if (_breakPending || band.PageBreak == PageBreak.BeforeBand || (band.PageBreak == PageBreak.BeforeBandExceptFirstEntry && !first))
            {
                if (_page != null && (_breakPending || _y > _top)) FinishPage();
            }
            EnsurePage();
            float h = band.Pt(band.HeightF) + Growth(band, ctx);
            if (band.KeepTogether && _y + h > _bottom && _y > _top && h <= _bottom - _top) NewPage();
            // A band that does not fit is split: controls that end above the page bottom stay, the rest move on.
            var items = band.Controls.Reverse().ToList();
            float offset = 0;
            while (true)
            {
                float avail = _bottom - _y;
                if (h - offset <= avail || avail <= 0)
                {
                    foreach (var c in items) Place(c, Left, _y - offset + Math.Max(0, offset - c.Pt(c.LocationFloat.Y)), ctx, rowIndex);
                    _y += Math.Max(0, h - offset);
                    break;
                }
                float cut = offset + avail;
                var fit = items.Where(c => c.Pt(c.LocationFloat.Y + c.HeightF) <= cut).ToList();
                if (fit.Count == 0 && _y <= _top) fit = items.Where(c => c.Pt(c.LocationFloat.Y) < cut).ToList();
                foreach (var c in fit) { Place(c, Left, _y - offset + Math.Max(0, offset - c.Pt(c.LocationFloat.Y)), ctx, rowIndex); items.Remove(c); }
                offset = cut;
                NewPage();
            }
            if (band.PageBreak == PageBreak.AfterBand) _breakPending = true;
        }

        void PlaceAll(Band band, float y, RowContext ctx, int rowIndex)
        {
            foreach (var c in band.Controls.Reverse().ToList()) Place(c, Left, y, ctx, rowIndex);
        }

        /// <summary>Prints one control (and its children) with its top-left at origin + its location.</summary>
        void Place(XRControl c, float ox, float oy, RowContext ctx, int rowIndex)
        {
            if (!c.Visible) return;
            c.ApplyBindings(ctx);
            if (!c.RaiseBeforePrint() || !c.Visible) return;
            // A page break at the top of a page starts no other (empty) page.
            if (c is XRPageBreak) { _breakPending |= oy + c.Pt(c.LocationFloat.Y) > _top; return; }
            // Only Cancel keeps a control off its page; Visible set in PrintOnPage is for later prints.
            if (!c.RaisePrintOnPage(_r.Pages.Count)) return;
            var rect = new RectangleF(ox + c.Pt(c.LocationFloat.X), oy + c.Pt(c.LocationFloat.Y), c.Pt(c.WidthF), c.Pt(c.HeightF));
            PlaceAt(c, rect, ctx, rowIndex);
        }

        void PlaceAt(XRControl c, RectangleF rect, RowContext ctx, int rowIndex)
        {
            if (!string.IsNullOrEmpty(c.Bookmark)) _bookmarks.Add(new KeyValuePair<string, int>(c.Bookmark, _r.Pages.Count + 1));
            var style = c.RowStyle(ctx?.Index ?? rowIndex, _r);
            var brick = new Brick
            {
                Rect = rect,
                BackColor = style != null && !style.BackColor.IsEmpty ? style.BackColor : c.BackColor,
                Borders = c.Borders,
                BorderColor = c.BorderColor,
                BorderWidth = c.BorderWidth * 0.75f,
                Url = string.IsNullOrEmpty(c.NavigateUrl) ? null : c.NavigateUrl,
            };
            _page.Bricks.Add(brick);
            switch (c)
            {
                case XRPictureBox pb:
                    brick.Image = pb.Image; brick.Sizing = pb.Sizing; break;
                case XRLine line:
                    brick.IsLine = true; brick.LineWidth = line.LineWidth * 0.75f; brick.ForeColor = c.ForeColor; break;
                case XRTable table:
                    brick.Rect = PlaceTable(table, rect, ctx, rowIndex); return;
                case XRTableOfContents toc:
                    // a table of contents spans the page between the margins and pads its levels, not itself
                    brick.Rect = rect = new RectangleF(rect.X, rect.Y, PageW - _r.Pt(_r.Margins.Right) - rect.X, rect.Height);
                    SetText(brick, c, rect, LevelTitleAndEntries(toc)); break;
                case XRPageInfo pi:
                    SetText(brick, c, rect, ""); brick.PageInfo = pi.PageInfo; break;
                case XRLabel label:
                    SetText(brick, c, rect, c.Text); brick.Angle = label.Angle; break;
            }
            foreach (var child in c.Controls.Reverse().ToList()) Place(child, rect.X, rect.Y, ctx, rowIndex);
        }

        string LevelTitleAndEntries(XRTableOfContents toc) =>
            string.Join("\n", new[] { toc.LevelTitle.Text }.Concat(_bookmarks.Select(b => b.Key + " .... " + b.Value)));

        void SetText(Brick brick, XRControl c, RectangleF rect, string text)
        {
            var p = c is XRTableOfContents ? new PaddingInfo() : c.Padding;
            float k = 72f / (p.Dpi > 0 ? p.Dpi : 100f);
            brick.Text = text;
            brick.Font = c.Font;
            brick.ForeColor = c.ForeColor;
            brick.Alignment = c.TextAlignment;
            brick.TextRect = new RectangleF(rect.X + p.Left * k, rect.Y + p.Top * k, Math.Max(1, rect.Width - (p.Left + p.Right) * k), Math.Max(1, rect.Height - (p.Top + p.Bottom) * k));
        }

        /// <summary>Prints a table's cells; returns the table's rectangle, grown with its rows.</summary>
        RectangleF PlaceTable(XRTable table, RectangleF rect, RowContext ctx, int rowIndex)
        {
            float y = rect.Y;
            foreach (var row in Layout(table, rect, ctx))
            {
                float x0 = rect.X;
                foreach (var cell in row.Cells)
                {
                    if (cell.Item1.RaiseBeforePrint() && cell.Item1.Visible && cell.Item1.RaisePrintOnPage(_r.Pages.Count))
                        PlaceAt(cell.Item1, new RectangleF(x0, y, cell.Item2, row.Height), ctx, rowIndex);
                    x0 += cell.Item2;
                }
                y += row.Height;
            }
            return new RectangleF(rect.X, rect.Y, rect.Width, Math.Max(rect.Height, y - rect.Y));
        }

        class TableRowLayout { public float Height; public List<Tuple<XRTableCell, float>> Cells = new List<Tuple<XRTableCell, float>>(); }

        /// <summary>The visible rows of a table with their cells' widths (by WidthF, else by Weight) and their heights
        /// (by Weight), a row grown where a CanGrow cell's wrapped text needs more.</summary>
        List<TableRowLayout> Layout(XRTable table, RectangleF rect, RowContext ctx)
        {
            var rows = table.Rows.Where(r => r.Visible).ToList();
            double rowWeights = rows.Sum(r => r.Weight);
            float height = rect.Height > 0 ? rect.Height : 18f * rows.Count;
            var layout = new List<TableRowLayout>();
            foreach (var row in rows)
            {
                var rl = new TableRowLayout { Height = rowWeights > 0 ? (float)(height * row.Weight / rowWeights) : height / rows.Count };
                row.ApplyBindings(ctx);
                var cells = row.Cells.Where(x => x.Visible).ToList();
                bool byWidth = cells.All(x => x.WidthF > 0);
                double cellWeights = cells.Sum(x => byWidth ? x.WidthF : x.Weight);
                foreach (var cell in cells)
                {
                    float cw = cellWeights > 0 ? (float)(rect.Width * (byWidth ? cell.WidthF : cell.Weight) / cellWeights) : rect.Width / cells.Count;
                    cell.ApplyBindings(ctx);
                    rl.Cells.Add(Tuple.Create(cell, cw));
                    if (cell.CanGrow) rl.Height = Math.Max(rl.Height, TextHeight(cell, cw));
                }
                layout.Add(rl);
            }
            return layout;
        }

        /// <summary>The height (points) of a control's text wrapped to the width, with its padding.</summary>
        float TextHeight(XRControl c, float width)
        {
            if (string.IsNullOrEmpty(c.Text)) return 0;
            var p = c.Padding;
            float k = 72f / (p.Dpi > 0 ? p.Dpi : 100f), size = c.Font.SizeInPoints;
            using (var f = new Font(c.Font.FontFamily, size, c.Font.Style, GraphicsUnit.Pixel))
            {
                var lines = TextLayout.Wrap(c.Text, Math.Max(1, width - (p.Left + p.Right) * k), s => _measure.MeasureString(s, f, PointF.Empty, StringFormat.GenericTypographic).Width);
                return lines.Count * size * 1.15f + (p.Top + p.Bottom) * k;
            }
        }

        /// <summary>How much a band grows so that the rows of its tables fit their text.</summary>
        float Growth(Band band, RowContext ctx) =>
            band.Controls.OfType<XRTable>().Where(t => t.Visible).Select(t =>
            {
                var rect = new RectangleF(0, 0, t.Pt(t.WidthF), t.Pt(t.HeightF));
                return Layout(t, rect, ctx).Sum(r => r.Height) - (rect.Height > 0 ? rect.Height : 18f * t.Rows.Count(r => r.Visible));
            }).DefaultIfEmpty(0).Max();
    }
}
