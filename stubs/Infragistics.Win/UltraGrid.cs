// Stand-in for Infragistics.Win / Infragistics.Win.UltraWinGrid (Infragistics UltraWinGrid) and its Excel exporter,
// as the forms frmSTSAllocationPreview, frmSpezificationThemeTitle and frmThemeCartTitle of part 003 use them:
// a WinForms DataGridView whose columns come from the designer's band; the export writes an .xlsx through ClosedXML.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win
{
    /// <summary>
    /// A DataGridView subclass that mimics the UltraWinGrid members. Adding a band to
    /// DisplayLayout.BandsSerializer rebuilds the grid's columns from that band. When binding
    /// completes, the grid applies the first ascending or descending column sort, fills unbound
    /// column defaults and raises InitializeRow for each row. The exporter writes the visible
    /// columns, in display order, to an .xlsx workbook through ClosedXML.
    /// </summary>
    public enum DefaultableBoolean { Default, True, False }
    public enum GradientStyle { Default, None, Vertical, Horizontal }
    public enum Alpha { Default, Opaque, Transparent, UseAlphaLevel }

    public class FontData
    {
        public string BoldAsString { get; set; } = "Default";
        public string Name { get; set; }
        public float SizeInPoints { get; set; }
    }

    /// <summary>Colours of a grid part; a row's appearance writes through to its DataGridView row style.</summary>
    public class Appearance : Component
    {
        internal DataGridViewCellStyle Target;
        Color _backColor, _foreColor;
        public Color BackColor { get => _backColor; set { _backColor = value; if (Target != null) Target.BackColor = value; } }
        public Color ForeColor { get => _foreColor; set { _foreColor = value; if (Target != null) Target.ForeColor = value; } }
        /// <summary>
        /// BackColor2, BackGradientStyle and ThemedElementAlpha are only stored and never painted
        /// in this stub, unlike the library, which draws gradients and alpha from them.
        /// </summary>
        public Color BackColor2 { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public FontData FontData { get; } = new FontData();
        public Alpha ThemedElementAlpha { get; set; }

        internal void ApplyTo(DataGridViewCellStyle style, Font baseFont)
        {
            if (!BackColor.IsEmpty && BackColor.A == 255) style.BackColor = BackColor;
            if (!ForeColor.IsEmpty) style.ForeColor = ForeColor;
            if (FontData.Name != null || FontData.BoldAsString == "True")
                style.Font = new Font(FontData.Name ?? baseFont.FontFamily.Name, FontData.SizeInPoints > 0 ? FontData.SizeInPoints : baseFont.SizeInPoints,
                    FontData.BoldAsString == "True" ? FontStyle.Bold : FontStyle.Regular);
        }
    }
}

namespace Infragistics.Win.UltraWinGrid
{
    public enum Activation { AllowEdit, ActivateOnly, NoEdit, Disabled }
    public enum AllowAddNew { Default, Yes, No, TemplateOnBottom, TemplateOnTop }
    public enum AllowColSizing { Default, None, Free, Synchronized }
    public enum CellClickAction { Default, Edit, RowSelect, CellSelect, EditAndSelectText }
    public enum ColumnStyle { Default, Edit, CheckBox }
    public enum FilterUIType { Default, HeaderIcons, FilterRow }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti }
    public enum RowConnectorStyle { Default, None, Dotted, Dashed, Solid }
    public enum RowFilterAction { Default, HideFilteredOutRows, DisableFilteredOutRows, AppearancesOnly }
    public enum RowSizing { Default, Fixed, Free, AutoFixed, AutoFree, Sychronized }
    public enum Scrollbars { Default, None, Horizontal, Vertical, Both, Automatic }
    public enum SelectType { Default, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum SortIndicator { None, Ascending, Descending, Disabled }
    public enum ViewStyle { SingleBand, MultiBand }

    public class ColumnHeader
    {
        public string Caption { get; set; }
        public int VisiblePosition { get; set; }
    }

    public class UltraGridColumn
    {
        public UltraGridColumn(string key) { Key = key; }
        /// <summary>Designer form for a column the data source does not have.</summary>
        public UltraGridColumn(string key, int index) { Key = key; Unbound = true; }
        /// <summary>
        /// The valueList and sortIndex arguments are ignored in this stub, so a column gets no
        /// value list, unlike the library, which keeps both.
        /// </summary>
        public UltraGridColumn(string key, int exclusiveColumnIndex, object valueList, int sortIndex, SortIndicator sortIndicator, bool hidden)
        {
            Key = key; SortIndicator = sortIndicator; Hidden = hidden;
        }
        public string Key { get; }
        internal bool Unbound { get; }
        public SortIndicator SortIndicator { get; set; }
        public Activation CellActivation { get; set; }
        public CellClickAction CellClickAction { get; set; }
        public Type DataType { get; set; }
        public object DefaultCellValue { get; set; }
        public ColumnHeader Header { get; } = new ColumnHeader();
        public bool Hidden { get; set; }
        public ColumnStyle Style { get; set; }
        public int Width { get; set; }
    }

    public class ColumnsCollection : List<UltraGridColumn>
    {
        public void AddRange(object[] columns) { foreach (UltraGridColumn c in columns) Add(c); }
    }

    public class UltraGridBand
    {
        /// <summary>
        /// parentIndex is ignored, so bands form no hierarchy in this stub, unlike the library,
        /// where it names the parent band.
        /// </summary>
        public UltraGridBand(string key, int parentIndex) { Key = key; }
        public string Key { get; }
        public ColumnsCollection Columns { get; } = new ColumnsCollection();
    }

    public class BandsSerializer : List<UltraGridBand>
    {
        readonly Action _added;
        internal BandsSerializer(Action added) { _added = added; }
        /// <summary>
        /// Each added band triggers BuildColumns, which rebuilds all grid columns from the last
        /// band only, so columns of earlier bands are replaced rather than shown as child bands as
        /// in the library.
        /// </summary>
        public new void Add(UltraGridBand band) { base.Add(band); _added(); }
    }

    public class UltraGridOverride
    {
        public AllowAddNew AllowAddNew { get; set; }
        public AllowColSizing AllowColSizing { get; set; }
        public DefaultableBoolean AllowDelete { get; set; }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public DefaultableBoolean AllowUpdate { get; set; }
        public Appearance CardAreaAppearance { get; set; }
        public FilterUIType FilterUIType { get; set; }
        public Appearance HeaderAppearance { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public RowFilterAction RowFilterAction { get; set; }
        public Appearance RowSelectorAppearance { get; set; }
        public DefaultableBoolean RowSelectors { get; set; }
        public RowSizing RowSizing { get; set; }
        public SelectType SelectTypeCell { get; set; }
        public SelectType SelectTypeCol { get; set; }
        public SelectType SelectTypeRow { get; set; }
        public Appearance SelectedRowAppearance { get; set; }
    }

    public class UltraGridLayout
    {
        internal UltraGridLayout(Action bandAdded) { BandsSerializer = new BandsSerializer(bandAdded); }
        public Appearance Appearance { get; set; }
        public BandsSerializer BandsSerializer { get; }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public Scrollbars Scrollbars { get; set; }
        public ViewStyle ViewStyle { get; set; }
    }

    public class UltraGridCell
    {
        readonly DataGridViewCell _cell;
        internal UltraGridCell(DataGridViewCell cell, UltraGridRow row, UltraGridColumn column) { _cell = cell; Row = row; Column = column; }
        public object Value { get => _cell.Value; set => _cell.Value = value; }
        public UltraGridRow Row { get; }
        public UltraGridColumn Column { get; }
    }

    public class CellsCollection
    {
        readonly UltraGridRow _row;
        internal CellsCollection(UltraGridRow row) { _row = row; }
        public UltraGridCell this[string key] => new UltraGridCell(_row.GridRow.Cells[key], _row, _row.Grid.ColumnOf(key));
    }

    public class UltraGridRow
    {
        internal UltraGridRow(UltraGrid grid, DataGridViewRow row)
        {
            Grid = grid; GridRow = row;
            Appearance = new Appearance { Target = row.DefaultCellStyle };
        }
        internal UltraGrid Grid { get; }
        internal DataGridViewRow GridRow { get; }
        public Appearance Appearance { get; }
        public CellsCollection Cells => new CellsCollection(this);
        /// <summary>The stand-in has no filter row, so no row is ever filtered out.</summary>
        public bool IsFilteredOut => false;
    }

    public class RowsCollection : IEnumerable<UltraGridRow>
    {
        readonly UltraGrid _grid;
        readonly Func<IEnumerable<DataGridViewRow>> _rows;
        internal RowsCollection(UltraGrid grid, Func<IEnumerable<DataGridViewRow>> rows) { _grid = grid; _rows = rows; }
        List<UltraGridRow> List() => _rows().Where(r => !r.IsNewRow).OrderBy(r => r.Index).Select(r => new UltraGridRow(_grid, r)).ToList();
        public int Count => List().Count;
        public UltraGridRow this[int index] => List()[index];
        public IEnumerator<UltraGridRow> GetEnumerator() => List().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Selected
    {
        internal Selected(UltraGrid grid) { Rows = new RowsCollection(grid, () => grid.SelectedRows.Cast<DataGridViewRow>()); }
        public RowsCollection Rows { get; }
    }

    public class AfterSelectChangeEventArgs : EventArgs { }
    public delegate void AfterSelectChangeEventHandler(object sender, AfterSelectChangeEventArgs e);
    public class ClickCellEventArgs : EventArgs
    {
        public ClickCellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; }
    }
    public delegate void ClickCellEventHandler(object sender, ClickCellEventArgs e);
    public class DoubleClickCellEventArgs : EventArgs
    {
        public DoubleClickCellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; }
    }
    public delegate void DoubleClickCellEventHandler(object sender, DoubleClickCellEventArgs e);
    public class InitializeRowEventArgs : EventArgs
    {
        public InitializeRowEventArgs(UltraGridRow row) { Row = row; }
        public UltraGridRow Row { get; }
    }
    public delegate void InitializeRowEventHandler(object sender, InitializeRowEventArgs e);

    public class UltraGrid : DataGridView
    {
        bool _initializing;

        public UltraGrid()
        {
            DisplayLayout = new UltraGridLayout(BuildColumns);
            AllowUserToAddRows = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            // Multi-selection is off and the new-row template is hidden whatever
            // DisplayLayout.Override says, since this stub never reads SelectTypeRow or
            // AllowAddNew, unlike the library, which honours them.
            MultiSelect = false;
            Selected = new Selected(this);
            SelectionChanged += (s, e) => AfterSelectChange?.Invoke(this, new AfterSelectChangeEventArgs());
            CellClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) ClickCell?.Invoke(this, new ClickCellEventArgs(CellAt(e.RowIndex, e.ColumnIndex))); };
            CellDoubleClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) DoubleClickCell?.Invoke(this, new DoubleClickCellEventArgs(CellAt(e.RowIndex, e.ColumnIndex))); };
            DataBindingComplete += (s, e) => InitializeRows();
        }

        public UltraGridLayout DisplayLayout { get; }
        public DefaultableBoolean UseFlatMode { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public Selected Selected { get; }
        public new RowsCollection Rows => new RowsCollection(this, () => base.Rows.Cast<DataGridViewRow>());

        public event AfterSelectChangeEventHandler AfterSelectChange;
        public event ClickCellEventHandler ClickCell;
        public event DoubleClickCellEventHandler DoubleClickCell;
        public event InitializeRowEventHandler InitializeRow;

        internal UltraGridColumn ColumnOf(string key) =>
            DisplayLayout.BandsSerializer.SelectMany(b => b.Columns).FirstOrDefault(c => c.Key == key) ?? new UltraGridColumn(key);

        UltraGridCell CellAt(int row, int col)
        {
            var r = new UltraGridRow(this, base.Rows[row]);
            return new UltraGridCell(base.Rows[row].Cells[col], r, ColumnOf(Columns[col].Name));
        }

        /// <summary>Columns from the designer's band (without a band the data source's own columns are shown).</summary>
        void BuildColumns()
        {
            var band = DisplayLayout.BandsSerializer.Last();
            AutoGenerateColumns = false;
            Columns.Clear();
            foreach (var c in band.Columns)
            {
                DataGridViewColumn col = c.Style == ColumnStyle.CheckBox || c.DataType == typeof(bool) ? new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                col.Name = c.Key;
                col.DataPropertyName = c.Unbound ? "" : c.Key;
                col.HeaderText = c.Header.Caption ?? c.Key;
                col.Visible = !c.Hidden;
                col.ReadOnly = c.CellActivation == Activation.NoEdit || c.CellActivation == Activation.Disabled;
                if (c.Width > 0) col.Width = c.Width;
                Columns.Add(col);
            }
            foreach (var c in band.Columns.OrderBy(c => c.Header.VisiblePosition)) Columns[c.Key].DisplayIndex = Math.Min(c.Header.VisiblePosition, Columns.Count - 1);
        }

        /// <summary>The designer sets the appearances after the band, so they are applied when the grid is shown.</summary>
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            var header = DisplayLayout.Override.HeaderAppearance;
            if (header != null) { EnableHeadersVisualStyles = false; header.ApplyTo(ColumnHeadersDefaultCellStyle, Font); }
            var selected = DisplayLayout.Override.SelectedRowAppearance;
            if (selected != null && !selected.BackColor.IsEmpty) DefaultCellStyle.SelectionBackColor = selected.BackColor;
        }

        /// <summary>Fills unbound columns with their default value, raises InitializeRow for each row and applies the designer's sort.</summary>
        void InitializeRows()
        {
            if (_initializing) return;
            _initializing = true;
            try
            {
                // Only the first column with a sort indicator across all bands is sorted, while
                // the library can sort by several columns at once.
                var sort = DisplayLayout.BandsSerializer.SelectMany(b => b.Columns).FirstOrDefault(c => c.SortIndicator == SortIndicator.Ascending || c.SortIndicator == SortIndicator.Descending);
                if (sort != null && Columns.Contains(sort.Key) && base.DataSource != null)
                    Sort(Columns[sort.Key], sort.SortIndicator == SortIndicator.Ascending ? ListSortDirection.Ascending : ListSortDirection.Descending);
                var unbound = DisplayLayout.BandsSerializer.SelectMany(b => b.Columns).Where(c => c.Unbound && c.DefaultCellValue != null && Columns.Contains(c.Key)).ToList();
                foreach (var row in Rows)
                {
                    foreach (var c in unbound) row.GridRow.Cells[c.Key].Value = c.DefaultCellValue;
                    InitializeRow?.Invoke(this, new InitializeRowEventArgs(row));
                }
            }
            finally { _initializing = false; }
        }
    }
}

namespace Infragistics.Win.UltraWinGrid.ExcelExport
{
    public class UltraGridExcelExporter : Component
    {
        public UltraGridExcelExporter() { }
        public UltraGridExcelExporter(IContainer container) { container?.Add(this); }

        /// <summary>Writes the grid's visible columns (in display order, header captions first) and rows to an .xlsx file.</summary>
        public void Export(UltraGrid grid, string fileName)
        {
            var columns = grid.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).ToList();
            using (var wb = new ClosedXML.Excel.XLWorkbook())
            {
                var ws = wb.Worksheets.Add("Sheet1");
                for (int i = 0; i < columns.Count; i++) ws.Cell(1, i + 1).Value = columns[i].HeaderText;
                int r = 2;
                foreach (var row in grid.Rows)
                {
                    for (int i = 0; i < columns.Count; i++)
                    {
                        object v = row.GridRow.Cells[columns[i].Index].Value;
                        // Values are written raw, without the grid's appearances or formats,
                        // unlike the library's exporter, which carries cell formatting into the
                        // workbook.
                        ws.Cell(r, i + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(v == DBNull.Value ? null : v);
                    }
                    r++;
                }
                wb.SaveAs(fileName);
            }
        }
    }
}
