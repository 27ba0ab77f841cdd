// Stand-in for DevExpress.XtraReports.UI controls and bands (DevExpress XtraReports), as the report designer files of
// part 003 build them: only the members they set, with data bindings filled from the report's data rows.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using DevExpress.Utils;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports
{
    public enum ScriptLanguage { CSharp, VisualBasic, JScript }
}

namespace DevExpress.XtraReports.UI
{
    public enum PageBreak { None, BeforeBand, AfterBand, BeforeBandExceptFirstEntry, AfterBandExceptLastEntry }
    public enum ReportUnit { HundredthsOfAnInch, TenthsOfAMillimeter, Pixels }

    public class PrintOnPageEventArgs : EventArgs
    {
        public PrintOnPageEventArgs(int pageIndex, int pageCount) { PageIndex = pageIndex; PageCount = pageCount; }
        public int PageIndex { get; }
        public int PageCount { get; }
        public bool Cancel { get; set; }
    }
    public delegate void PrintOnPageEventHandler(object sender, PrintOnPageEventArgs e);

    public class DataSourceRowEventArgs : EventArgs
    {
        public DataSourceRowEventArgs(int currentRow, int rowCount) { CurrentRow = currentRow; RowCount = rowCount; }
        public int CurrentRow { get; }
        public int RowCount { get; }
    }
    public delegate void DataSourceRowEventHandler(object sender, DataSourceRowEventArgs e);

    public class StylePriority
    {
        public bool UseBackColor { get; set; } = true;
        public bool UseBorderColor { get; set; } = true;
        public bool UseBorderDashStyle { get; set; } = true;
        public bool UseBorderWidth { get; set; } = true;
        public bool UseBorders { get; set; } = true;
        public bool UseFont { get; set; } = true;
        public bool UseForeColor { get; set; } = true;
        public bool UsePadding { get; set; } = true;
        public bool UseTextAlignment { get; set; } = true;
    }

    public class XRControlStyle : Component
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Empty;
        public BorderSide Borders { get; set; }
        public PaddingInfo Padding { get; set; }
    }

    public class XRControlStyles
    {
        public XRControlStyle EvenStyle { get; set; }
        public XRControlStyle OddStyle { get; set; }
    }

    public class XRControlStyleSheet : Collection<XRControlStyle>
    {
        public void AddRange(XRControlStyle[] styles) { foreach (var s in styles) Add(s); }
    }

    public class FormattingRule : Component
    {
        public string Name { get; set; }
    }

    public class FormattingRuleSheet : Collection<FormattingRule>
    {
        public void AddRange(FormattingRule[] rules) { foreach (var r in rules) Add(r); }
    }

    /// <summary>Binds a control property (Text, Image, ImageUrl, Bookmark, NavigateUrl) to "Table.Column" of the data rows.</summary>
    public class XRBinding
    {
        public XRBinding(string propertyName, object dataSource, string dataMember) : this(propertyName, dataSource, dataMember, null) { }
        public XRBinding(string propertyName, object dataSource, string dataMember, string formatString)
        {
            PropertyName = propertyName; DataSource = dataSource; DataMember = dataMember; FormatString = formatString;
        }
        public string PropertyName { get; }
        public object DataSource { get; }
        public string DataMember { get; }
        public string FormatString { get; }

        /// <summary>The value from the nearest current row of the named table (or, failing that, any current row with the column).</summary>
        internal object GetValue(RowContext ctx)
        {
            int dot = DataMember.LastIndexOf('.');
            string table = dot < 0 ? null : DataMember.Substring(0, dot), column = DataMember.Substring(dot + 1);
            DataRow found = null;
            for (var c = ctx; c != null; c = c.Parent)
            {
                if (c.Row == null || !c.Row.Table.Columns.Contains(column)) continue;
                if (c.Row.Table.TableName == table) return c.Row[column];
                if (found == null) found = c.Row;
            }
            return found?[column];
        }
    }

    public class XRBindingCollection : Collection<XRBinding>
    {
        public void AddRange(XRBinding[] bindings) { foreach (var b in bindings) Add(b); }
    }

    internal class RowContext
    {
        public RowContext(DataRow row, int index, RowContext parent) { Row = row; Index = index; Parent = parent; }
        public DataRow Row { get; }
        public int Index { get; }
        public RowContext Parent { get; }
    }

    public class XRControlCollection : Collection<XRControl>
    {
        readonly XRControl _owner;
        internal XRControlCollection(XRControl owner) { _owner = owner; }
        public void AddRange(XRControl[] controls) { foreach (var c in controls) Add(c); }
        public void SetChildIndex(XRControl control, int index)
        {
            if (!Items.Remove(control)) return;
            Items.Insert(Math.Min(index, Items.Count), control);
        }
        protected override void InsertItem(int index, XRControl item)
        {
            if (Items.Contains(item)) return;
            if (item.Parent != null && item.Parent != _owner) item.Parent.Controls.Remove(item);
            item.SetParent(_owner);
            base.InsertItem(index, item);
        }
        protected override void RemoveItem(int index) { this[index].SetParent(null); base.RemoveItem(index); }
    }

    public class XRControl : Component, ISupportInitialize
    {
        XRControl _parent;
        Font _font;
        Color? _foreColor;
        TextAlignment? _textAlignment;

        public XRControl() { Controls = new XRControlCollection(this); }

        public string Name { get; set; }
        public float Dpi { get; set; }
        public PointFloat LocationFloat { get; set; }
        public SizeF SizeF { get; set; }
        public float WidthF { get => SizeF.Width; set => SizeF = new SizeF(value, SizeF.Height); }
        public virtual float HeightF { get => SizeF.Height; set => SizeF = new SizeF(SizeF.Width, value); }
        public XRControlCollection Controls { get; }
        public XRBindingCollection DataBindings { get; } = new XRBindingCollection();
        public virtual string Text { get; set; } = "";
        public Font Font { get => _font ?? _parent?.Font ?? DefaultFont; set => _font = value; }
        static readonly Font DefaultFont = new Font("Times New Roman", 9.75f);
        public Color ForeColor { get => _foreColor ?? _parent?.ForeColor ?? Color.Black; set => _foreColor = value; }
        public TextAlignment TextAlignment { get => _textAlignment ?? _parent?.TextAlignment ?? TextAlignment.TopLeft; set => _textAlignment = value; }
        public Color BackColor { get; set; } = Color.Empty;
        public BorderSide Borders { get; set; }
        public Color BorderColor { get; set; } = Color.Black;
        public float BorderWidth { get; set; } = 1f;
        public BorderDashStyle BorderDashStyle { get; set; }
        public PaddingInfo Padding { get; set; }
        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool Multiline { get; set; }
        public bool KeepTogether { get; set; }
        public string Bookmark { get; set; } = "";
        public string NavigateUrl { get; set; } = "";
        public StylePriority StylePriority { get; } = new StylePriority();
        public XRControlStyles Styles { get; } = new XRControlStyles();
        public string EvenStyleName { get; set; } = "";
        public string OddStyleName { get; set; } = "";
        public XRControl Parent { get => _parent; set { if (value == null) _parent?.Controls.Remove(this); else value.Controls.Add(this); } }

        public event PrintOnPageEventHandler PrintOnPage;
        public event System.Drawing.Printing.PrintEventHandler BeforePrint;

        public void BeginInit() { }
        public void EndInit() { }

        internal void SetParent(XRControl parent) { _parent = parent; }
        internal float EffectiveDpi => Dpi > 0 ? Dpi : _parent?.EffectiveDpi ?? 100f;
        internal float Pt(float value) => value * 72f / EffectiveDpi;

        internal bool RaiseBeforePrint()
        {
            var e = new System.Drawing.Printing.PrintEventArgs();
            BeforePrint?.Invoke(this, e);
            return !e.Cancel;
        }

        internal bool RaisePrintOnPage(int pageIndex)
        {
            var e = new PrintOnPageEventArgs(pageIndex, 0);
            PrintOnPage?.Invoke(this, e);
            return !e.Cancel;
        }

        internal void ApplyBindings(RowContext ctx)
        {
            foreach (var b in DataBindings)
            {
                object v = b.GetValue(ctx);
                if (v == DBNull.Value) v = null;
                switch (b.PropertyName)
                {
                    case "Text": Text = v == null ? "" : string.IsNullOrEmpty(b.FormatString) ? Convert.ToString(v) : string.Format(b.FormatString, v); break;
                    case "Bookmark": Bookmark = Convert.ToString(v); break;
                    case "NavigateUrl": NavigateUrl = Convert.ToString(v); break;
                    case "Image":
                    case "ImageUrl":
                        if (this is XRPictureBox pb) pb.Image = ToImage(v); break;
                }
            }
        }

        static Image ToImage(object v)
        {
            if (v is Image img) return img;
            if (v is byte[] bytes && bytes.Length > 0) return Image.FromStream(new MemoryStream(bytes));
            if (v is string path && File.Exists(path)) return Image.FromFile(path);
            return null;
        }

        internal XRControlStyle RowStyle(int rowIndex, XtraReport report)
        {
            var style = rowIndex % 2 == 0 ? Styles.EvenStyle : Styles.OddStyle;
            string name = rowIndex % 2 == 0 ? EvenStyleName : OddStyleName;
            if (style == null && !string.IsNullOrEmpty(name) && report != null) style = report.StyleSheet.FirstOrDefault(s => s.Name == name);
            return style;
        }
    }

    public class XRLabel : XRControl
    {
        public float Angle { get; set; }
    }

    public class XRPictureBox : XRControl
    {
        public Image Image { get; set; }
        public string ImageUrl { get; set; } = "";
        public ImageSizeMode Sizing { get; set; }
    }

    public class XRLine : XRControl
    {
        public int LineWidth { get; set; } = 1;
    }

    public class XRPanel : XRControl { }

    public class XRPageBreak : XRControl { }

    public class XRPageInfo : XRControl
    {
        public PageInfo PageInfo { get; set; } = PageInfo.NumberOfTotal;
    }

    public class XRTableOfContentsLevel
    {
        public float Height { get; set; }
        public string Text { get; set; } = "";
    }

    /// <summary>Lists the bookmarks printed before it, with their page numbers.</summary>
    public class XRTableOfContents : XRControl
    {
        public XRTableOfContentsLevel LevelDefault { get; } = new XRTableOfContentsLevel();
        public XRTableOfContentsLevel LevelTitle { get; } = new XRTableOfContentsLevel { Text = "Table of Contents" };
    }

    public class XRTableCell : XRLabel
    {
        public double Weight { get; set; } = 1.0;
    }

    public class XRTableCellCollection : Collection<XRTableCell>
    {
        readonly XRTableRow _row;
        internal XRTableCellCollection(XRTableRow row) { _row = row; }
        public void AddRange(XRTableCell[] cells) { foreach (var c in cells) Add(c); }
        protected override void InsertItem(int index, XRTableCell item) { item.SetParent(_row); base.InsertItem(index, item); }
    }

    public class XRTableRow : XRControl
    {
        public XRTableRow() { Cells = new XRTableCellCollection(this); }
        public XRTableCellCollection Cells { get; }
        public double Weight { get; set; } = 1.0;
    }

    public class XRTableRowCollection : Collection<XRTableRow>
    {
        readonly XRTable _table;
        internal XRTableRowCollection(XRTable table) { _table = table; }
        public void AddRange(XRTableRow[] rows) { foreach (var r in rows) Add(r); }
        protected override void InsertItem(int index, XRTableRow item) { item.SetParent(_table); base.InsertItem(index, item); }
    }

    public class XRTable : XRControl
    {
        public XRTable() { Rows = new XRTableRowCollection(this); }
        public XRTableRowCollection Rows { get; }
    }

    public abstract class Band : XRControl
    {
        public bool Expanded { get; set; } = true;
        public PageBreak PageBreak { get; set; }
        public override float HeightF { get; set; }
    }

    public class DetailBand : Band { }
    public class TopMarginBand : Band { }
    public class BottomMarginBand : Band { }
    public class PageHeaderBand : Band { }
    public class PageFooterBand : Band { }
    public class ReportHeaderBand : Band { }
    public class ReportFooterBand : Band { }
    public class GroupHeaderBand : Band { }

    /// <summary>A band with its own bands that repeats them for each row of its data.</summary>
    public abstract class XtraReportBase : Band
    {
        public XRControlCollection Bands => Controls;
        public string DataMember { get; set; } = "";
        public string FilterString { get; set; } = "";
        public event DataSourceRowEventHandler DataSourceRowChanged;
        internal void RaiseDataSourceRowChanged(int row, int count) => DataSourceRowChanged?.Invoke(this, new DataSourceRowEventArgs(row, count));
    }

    public class DetailReportBand : XtraReportBase
    {
        public int Level { get; set; }
        public int CurrentRowIndex { get; internal set; }
    }
}
