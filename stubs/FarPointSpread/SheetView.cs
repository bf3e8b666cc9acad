// Stand-in for FarPoint Spread for Windows Forms: SheetView, one sheet of an FpSpread. It keeps its own
// cells (or reads them from a bound DataTable or list), its columns, rows, header areas, styles,
// selection, sort order and grouping; the FpSpread shows the active sheet in a DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public partial class SheetView : ISupportInitialize
    {
        internal enum Change { Paint, Look, Layout, Column, Row, Selection, Active }

        /// <summary>Bumped whenever rows are rebuilt (reset, binding, sort, grouping, load), so the view drops its row states.</summary>
        internal int Generation;

        internal sealed class CellData
        {
            public object Value;
            public string Text;      // shown text when it differs from the value (Excel number formats)
            public Color Back, Fore;
            public Font Font;
        }

        internal FpSpread Owner;
        private int initDepth;
        private int rowCount, columnCount, frozen, activeRow, activeColumn;
        internal Dictionary<long, CellData> cells;
        private Dictionary<int, Column> columns;
        private Dictionary<int, Row> rows;
        private object dataSource;
        internal IList list;
        private PropertyDescriptorCollection props;
        private int[] order;
        internal GroupDataModel group;
        internal List<CellRange> selections;
        internal int sortColumn;
        internal bool sortAscending;
        private OperationMode operationMode;
        private SelectionUnit selectionUnit;
        private SelectionPolicy selectionPolicy;
        private Color grayArea, selBack, selFore;
        private GridLine hGrid, vGrid;
        private ModelSet models;

        public SheetView() { Init(); }

        private void Init()
        {
            Generation++;
            rowCount = 500; columnCount = 26; frozen = 0; activeRow = 0; activeColumn = 0;
            cells = new Dictionary<long, CellData>();
            columns = new Dictionary<int, Column>();
            rows = new Dictionary<int, Row>();
            Unbind();
            group = null; order = null;
            selections = new List<CellRange>();
            sortColumn = -1;
            operationMode = OperationMode.Normal; selectionUnit = SelectionUnit.Cell; selectionPolicy = SelectionPolicy.MultiRange;
            grayArea = Color.Empty; selBack = Color.Empty; selFore = Color.Empty;
            hGrid = new GridLine(); vGrid = new GridLine();
            Columns = new ColumnCollection(this, columns, () => ColumnCount, n => ColumnCount = n, Change.Column, true);
            Rows = new RowCollection(this, rows, () => RowCount, n => RowCount = n, Change.Row);
            // The column header always has one row and the row header always has one column. With
            // no setter passed here, setting their Rows.Count or Columns.Count is ignored in this
            // stub, unlike Spread, where more header rows and columns can be added.
            ColumnHeader = new HeaderArea(this, () => ColumnCount, n => ColumnCount = n, () => 1, null);
            RowHeader = new HeaderArea(this, () => 1, null, () => RowCount, n => RowCount = n);
            ColumnFooter = new HeaderArea(this, () => ColumnCount, null, () => 1, null);
            FilterBar = new HeaderArea(this, () => ColumnCount, null, () => 1, null);
            SheetCorner = new HeaderArea(this, () => 1, null, () => 1, null);
            DefaultStyle = NewStyle(); SheetCornerStyle = NewStyle(); FilterBarHeaderStyle = NewStyle(); ColumnFooterSheetCornerStyle = NewStyle();
            AlternatingRows = new AlternatingRowCollection(this);
            GroupBarInfo = new GroupBar(this);
            models = new ModelSet(this);
            AllowGroup = false; GroupBarVisible = false; GroupBarBackColor = Color.Empty;
        }

        internal StyleInfo NewStyle() => new StyleInfo { Changed = () => Notify(Change.Look) };

        internal void Notify(Change change, int index = -1)
        {
            if (initDepth == 0) Owner?.SheetChanged(this, change, index);
        }

        public void BeginInit() { initDepth++; }
        public void EndInit() { if (initDepth > 0 && --initDepth == 0) Notify(Change.Layout); }

        /// <summary>Puts the sheet back to an empty, unstyled, unbound sheet.</summary>
        public void Reset() { initDepth++; Init(); initDepth--; Notify(Change.Layout); }

        public string SheetName { get; set; } = "Sheet1";

        #region Size and binding
        public int ColumnCount
        {
            get => columnCount;
            set { columnCount = Math.Max(0, value); Notify(Change.Layout); }
        }

        /// <summary>Rows shown: group headers and expanded rows while grouped, else the bound list's rows or the set count.</summary>
        public int RowCount
        {
            get => group != null ? group.Count : DataRowCount;
            set { if (list == null) { rowCount = Math.Max(0, value); group = null; Notify(Change.Layout); } }
        }

        internal int DataRowCount => list != null ? list.Count : rowCount;

        /// <summary>A DataTable, DataView, list or DataSet (its first table); each column shows the field named by its DataField.</summary>
        public object DataSource
        {
            get => dataSource;
            set
            {
                Unbind();
                Generation++;
                group = null; order = null; sortColumn = -1;
                selections.Clear();
                if (value == null)
                {
                    cells.Clear();
                    rowCount = 0;
                }
                else
                {
                    dataSource = value;
                    object source = value is System.Data.DataSet ds && ds.Tables.Count > 0 ? ds.Tables[0] : value;
                    list = ListBindingHelper.GetList(source) as IList;
                    props = ListBindingHelper.GetListItemProperties(source);
                    if (list is IBindingList bl) bl.ListChanged += ListChanged;
                    cells.Clear();
                    columnCount = props.Count;
                    for (int c = 0; c < props.Count; c++)
                    {
                        Column col = Columns[c];
                        col.dataField = props[c].Name;
                        if (string.IsNullOrEmpty(col.Label)) col.Label = props[c].Name;
                    }
                }
                Notify(Change.Layout);
            }
        }

        private void Unbind()
        {
            if (list is IBindingList bl) bl.ListChanged -= ListChanged;
            dataSource = null; list = null; props = null;
        }

        private void ListChanged(object sender, ListChangedEventArgs e)
        {
            if (order != null && order.Length != list.Count) order = null;
            if (e.ListChangedType == ListChangedType.ItemChanged) Notify(Change.Paint);
            else { group = null; Generation++; Notify(Change.Layout); }
        }

        public int FrozenColumnCount { get => frozen; set { frozen = value; Notify(Change.Layout); } }
        public int ActiveRowIndex { get => activeRow; set { activeRow = value; Notify(Change.Active); } }
        public int ActiveColumnIndex { get => activeColumn; set { activeColumn = value; Notify(Change.Active); } }
        internal void SetActiveFromView(int r, int c) { activeRow = r; activeColumn = c; }
        #endregion

        #region Values
        internal static long Key(int r, int c) => ((long)r << 20) | (uint)c;

        /// <summary>The data row at view row r (-1 for a group header row).</summary>
        internal int DataRow(int r) => group != null ? group.DataRow(r) : r;

        private PropertyDescriptor Prop(int c)
        {
            if (props == null || c < 0 || c >= columnCount) return null;
            string field = columns.TryGetValue(c, out Column col) ? col.dataField : null;
            return field != null ? props.Find(field, true) : (c < props.Count ? props[c] : null);
        }

        private object Item(int dr)
        {
            int i = order != null && dr < order.Length ? order[dr] : dr;
            return i >= 0 && i < list.Count ? list[i] : null;
        }

        internal object GetDataValue(int dr, int c)
        {
            if (dr < 0) return null;
            PropertyDescriptor p = Prop(c);
            if (p != null)
            {
                object item = Item(dr);
                object v = item == null ? null : p.GetValue(item);
                return v is DBNull ? null : v;
            }
            return cells.TryGetValue(Key(dr, c), out CellData d) ? d.Value : null;
        }

        internal void SetDataValue(int dr, int c, object value, bool fromText)
        {
            if (dr < 0) return;
            PropertyDescriptor p = Prop(c);
            if (p != null)
            {
                object item = Item(dr);
                if (item == null || p.IsReadOnly) return;
                object v = value;
                Type t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                if (v == null || (fromText && (string)v == "" && t != typeof(string)))
                {
                    if (item is System.Data.DataRowView) v = DBNull.Value;
                    else if (p.PropertyType.IsValueType && Nullable.GetUnderlyingType(p.PropertyType) == null) return;
                    else v = null;
                }
                else if (!t.IsInstanceOfType(v))
                {
                    try { v = fromText ? p.Converter.ConvertFromString(null, CultureInfo.CurrentCulture, (string)v) : Convert.ChangeType(v, t, CultureInfo.CurrentCulture); }
                    catch (Exception) { return; }
                }
                p.SetValue(item, v);
            }
            else
            {
                CellData d = Data(dr, c);
                d.Value = value; d.Text = null;
                ExcelValueChanged(dr, c, value);
            }
            Notify(Change.Paint);
        }

        internal CellData Data(int dr, int c)
        {
            long k = Key(dr, c);
            if (!cells.TryGetValue(k, out CellData d)) { d = new CellData(); cells.Add(k, d); }
            return d;
        }

        internal CellData PeekData(int dr, int c) => dr >= 0 && cells.TryGetValue(Key(dr, c), out CellData d) ? d : null;

        /// <summary>The cell's text as shown: formatted by the column's GeneralCellType, empty for no value.</summary>
        public string GetText(int row, int column)
        {
            int dr = DataRow(row);
            CellData d = PeekData(dr, column);
            if (d?.Text != null && Prop(column) == null) return d.Text;
            object v = GetDataValue(dr, column);
            if (v == null) return "";
            if (columns.TryGetValue(column, out Column col) && col.cellType is CellType.GeneralCellType g) return g.Format(v);
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }

        public void SetText(int row, int column, string value) => SetDataValue(DataRow(row), column, value ?? "", true);
        #endregion

        #region Columns, rows, cells and areas
        public ColumnCollection Columns { get; private set; }
        public RowCollection Rows { get; private set; }
        public CellCollection Cells => new CellCollection(this, null);
        public HeaderArea ColumnHeader { get; private set; }
        public HeaderArea RowHeader { get; private set; }
        public HeaderArea ColumnFooter { get; private set; }
        public HeaderArea FilterBar { get; private set; }
        public HeaderArea SheetCorner { get; private set; }
        public AlternatingRowCollection AlternatingRows { get; private set; }
        public StyleInfo DefaultStyle { get; private set; }
        public StyleInfo SheetCornerStyle { get; set; }
        public StyleInfo FilterBarHeaderStyle { get; set; }
        public StyleInfo ColumnFooterSheetCornerStyle { get; set; }

        internal Column PeekColumn(int c) => columns.TryGetValue(c, out Column col) ? col : null;
        internal Row PeekRow(int r) => rows.TryGetValue(r, out Row row) ? row : null;

        /// <summary>Columns of one area, created as they are asked for.</summary>
        public class ColumnCollection
        {
            private readonly SheetView sheet;
            private readonly Dictionary<int, Column> items;
            private readonly Func<int> count;
            private readonly Action<int> setCount;
            private readonly Change change;
            private readonly bool labelled;

            internal ColumnCollection(SheetView sheet, Dictionary<int, Column> items, Func<int> count, Action<int> setCount, Change change, bool labelled)
            {
                this.sheet = sheet; this.items = items; this.count = count; this.setCount = setCount; this.change = change; this.labelled = labelled;
                Default = new Column(() => sheet.Notify(Change.Layout));
            }

            public Column this[int index] => Get(index);

            public Column Get(int index)
            {
                if (!items.TryGetValue(index, out Column col))
                {
                    col = labelled
                        ? new Column(() => sheet.Notify(change, index), () => sheet.ColumnHeader.Label(index), v => sheet.ColumnHeader.Cells[0, index].Value = v)
                        : new Column(() => sheet.Notify(change, index));
                    items.Add(index, col);
                }
                return col;
            }

            public int Count { get => count(); set => setCount?.Invoke(value); }
            public Column Default { get; }
            internal Column Peek(int index) => items.TryGetValue(index, out Column col) ? col : null;
        }

        /// <summary>Rows of one area, created as they are asked for.</summary>
        public class RowCollection
        {
            private readonly SheetView sheet;
            private readonly Dictionary<int, Row> items;
            private readonly Func<int> count;
            private readonly Action<int> setCount;
            private readonly Change change;

            internal RowCollection(SheetView sheet, Dictionary<int, Row> items, Func<int> count, Action<int> setCount, Change change)
            {
                this.sheet = sheet; this.items = items; this.count = count; this.setCount = setCount; this.change = change;
                Default = new Row(() => sheet.Notify(Change.Layout));
            }

            public Row this[int index] => Get(index);

            public Row Get(int index)
            {
                if (!items.TryGetValue(index, out Row row)) { row = new Row(() => sheet.Notify(change, index)); items.Add(index, row); }
                return row;
            }

            public int Count { get => count(); set => setCount?.Invoke(value); }
            public Row Default { get; }
            internal Row Peek(int index) => items.TryGetValue(index, out Row row) ? row : null;
        }

        /// <summary>A cell of the data area or of a header area.</summary>
        public class Cell
        {
            private readonly SheetView sheet;
            private readonly HeaderArea area;
            private readonly int row, column;

            internal Cell(SheetView sheet, HeaderArea area, int row, int column) { this.sheet = sheet; this.area = area; this.row = row; this.column = column; }

            private CellData Data() => area != null ? area.Data(row, column) : sheet.Data(sheet.DataRow(row), column);
            private CellData Peek() => area != null ? area.PeekData(row, column) : sheet.PeekData(sheet.DataRow(row), column);

            public object Value
            {
                get => area != null ? Peek()?.Value : sheet.GetDataValue(sheet.DataRow(row), column);
                set
                {
                    if (area != null) { Data().Value = value; sheet.Notify(Change.Look); }
                    else sheet.SetDataValue(sheet.DataRow(row), column, value, false);
                }
            }

            public Color BackColor { get => Peek()?.Back ?? Color.Empty; set { Data().Back = value; sheet.Notify(Change.Paint); } }
            public Color ForeColor { get => Peek()?.Fore ?? Color.Empty; set { Data().Fore = value; sheet.Notify(Change.Paint); } }
            public Font Font { get => Peek()?.Font; set { Data().Font = value; sheet.Notify(Change.Paint); } }
        }

        public class CellCollection
        {
            private readonly SheetView sheet;
            private readonly HeaderArea area;
            internal CellCollection(SheetView sheet, HeaderArea area) { this.sheet = sheet; this.area = area; }
            public Cell this[int row, int column] => Get(row, column);
            public Cell Get(int row, int column) => new Cell(sheet, area, row, column);
        }

        /// <summary>A header, footer, filter bar or corner area of the sheet.</summary>
        public class HeaderArea
        {
            private readonly SheetView sheet;
            private readonly Dictionary<long, CellData> cells = new Dictionary<long, CellData>();
            private bool visible = true;
            private GridLine hGrid = new GridLine();

            internal HeaderArea(SheetView sheet, Func<int> columnCount, Action<int> setColumnCount, Func<int> rowCount, Action<int> setRowCount)
            {
                this.sheet = sheet;
                Columns = new ColumnCollection(sheet, new Dictionary<int, Column>(), columnCount, setColumnCount, Change.Look, false);
                Rows = new RowCollection(sheet, new Dictionary<int, Row>(), rowCount, setRowCount, Change.Paint);
                DefaultStyle = sheet.NewStyle();
                AlternatingRows = new AlternatingRowCollection(sheet);
            }

            public bool Visible { get => visible; set { visible = value; sheet.Notify(Change.Look); } }
            public GridLine HorizontalGridLine { get => hGrid; set { hGrid = value ?? new GridLine(); sheet.Notify(Change.Look); } }
            public StyleInfo DefaultStyle { get; }
            public ColumnCollection Columns { get; }
            public RowCollection Rows { get; }
            public CellCollection Cells => new CellCollection(sheet, this);
            public AlternatingRowCollection AlternatingRows { get; }

            internal CellData Data(int r, int c)
            {
                long k = Key(r, c);
                if (!cells.TryGetValue(k, out CellData d)) { d = new CellData(); cells.Add(k, d); }
                return d;
            }

            internal CellData PeekData(int r, int c) => cells.TryGetValue(Key(r, c), out CellData d) ? d : null;

            internal string Label(int c) => PeekData(0, c)?.Value?.ToString();
        }

        public class AlternatingRowCollection
        {
            private readonly SheetView sheet;
            internal readonly List<AlternatingRow> Items = new List<AlternatingRow>();
            internal AlternatingRowCollection(SheetView sheet) { this.sheet = sheet; }
            public AlternatingRow this[int index] => Get(index);

            public AlternatingRow Get(int index)
            {
                while (Items.Count <= index) Items.Add(new AlternatingRow(sheet));
                return Items[index];
            }

            /// <summary>The back colour that alternation gives view row r, or Empty.</summary>
            internal Color BackFor(int r) => Items.Count == 0 ? Color.Empty : Items[r % Items.Count].back;
        }

        public class AlternatingRow
        {
            private readonly SheetView sheet;
            internal Color back;
            internal AlternatingRow(SheetView sheet) { this.sheet = sheet; }
            public Color BackColor { get => back; set { back = value; sheet.Notify(Change.Look); } }
        }
        #endregion

        #region Selection, sort and grouping
        /// <summary>
        /// Only Row is public in this stub. Column, RowCount and ColumnCount are internal here,
        /// whereas Spread's CellRange gives callers all four.
        /// </summary>
        public class CellRange
        {
            internal CellRange(int row, int column, int rowCount, int columnCount) { Row = row; Column = column; RowCount = rowCount; ColumnCount = columnCount; }
            public int Row { get; }
            internal int Column { get; }
            internal int RowCount { get; }
            internal int ColumnCount { get; }
        }

        public void ClearSelection() { selections.Clear(); Notify(Change.Selection); }

        public void AddSelection(int row, int column, int rowCount, int columnCount)
        {
            if (selectionPolicy == SelectionPolicy.Single) selections.Clear();
            selections.Add(new CellRange(row, column, rowCount, columnCount));
            Notify(Change.Selection);
        }

        /// <summary>The index-th selected range, or Nothing when there are not that many.</summary>
        public CellRange GetSelection(int index) => index >= 0 && index < selections.Count ? selections[index] : null;

        internal void SetSelectionFromView(IEnumerable<CellRange> ranges) { selections.Clear(); selections.AddRange(ranges); }

        public ModelSet Models => models;

        /// <summary>
        /// In this stub, Data is typed object and gives null while the rows are not grouped.
        /// Spread's Models.Data always returns the sheet's data model.
        /// </summary>
        public class ModelSet
        {
            internal ModelSet(SheetView sheet) { Selection = new SelectionModel(sheet); this.sheet = sheet; }
            private readonly SheetView sheet;
            /// <summary>The GroupDataModel while the rows are grouped, else Nothing.</summary>
            public object Data => sheet.group;
            public SelectionModel Selection { get; }
        }

        public class SelectionModel
        {
            private readonly SheetView sheet;
            internal SelectionModel(SheetView sheet) { this.sheet = sheet; }

            public void SetSelection(int row, int column, int rowCount, int columnCount)
            {
                sheet.selections.Clear();
                sheet.AddSelection(row, column, rowCount, columnCount);
            }
        }

        /// <summary>Sorts the rows by one column's values: numbers and dates by value, the rest as text.</summary>
        public void SortRows(int column, bool ascending, bool showIndicator)
        {
            group = null;
            int n = DataRowCount;
            var keys = Enumerable.Range(0, n).Select(r => SortKey(GetDataValue(r, column))).ToArray();
            Comparison<object> cmp = CompareKeys;
            IEnumerable<int> sorted = ascending
                ? Enumerable.Range(0, n).OrderBy(r => keys[r], Comparer<object>.Create(cmp))
                : Enumerable.Range(0, n).OrderByDescending(r => keys[r], Comparer<object>.Create(cmp));
            int[] perm = sorted.ToArray();
            if (list != null)
            {
                int[] old = order;
                order = perm.Select(r => old != null && r < old.Length ? old[r] : r).ToArray();
            }
            else
            {
                var moved = new Dictionary<long, CellData>();
                foreach (var kv in cells)
                {
                    int r = (int)(kv.Key >> 20), c = (int)(kv.Key & 0xFFFFF);
                    moved[Key(r < n ? Array.IndexOf(perm, r) : r, c)] = kv.Value;
                }
                cells = moved;
            }
            Generation++;
            sortColumn = showIndicator ? column : -1;
            sortAscending = ascending;
            Notify(Change.Layout);
        }

        private static object SortKey(object v)
        {
            if (v == null) return null;
            if (v is DateTime || v is double || v is int || v is decimal || v is float || v is long || v is short || v is byte) return v is DateTime ? v : (object)Convert.ToDouble(v);
            string s = v.ToString();
            if (double.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out double d)) return d;
            if (DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out DateTime t)) return t;
            return s;
        }

        private static int CompareKeys(object a, object b)
        {
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase);
        }

        /// <summary>Groups the rows by a column's text (the user drops its header on the group bar).</summary>
        internal void GroupBy(int column)
        {
            group = new GroupDataModel(column, DataRowCount, r => GetText(r, column)) { Changed = () => { Generation++; Notify(Change.Layout); } };
            Generation++;
            selections.Clear();
            Notify(Change.Layout);
        }

        internal void Ungroup() { group = null; Generation++; selections.Clear(); Notify(Change.Layout); }

        /// <summary>
        /// In this stub, setting AllowGroup, GroupBarVisible or GroupBarBackColor only stores the
        /// value and raises no change notification. In Spread, these settings change the group bar
        /// on the control.
        /// </summary>
        public bool AllowGroup { get; set; }
        public bool GroupBarVisible { get; set; }
        public Color GroupBarBackColor { get; set; }
        public GroupBar GroupBarInfo { get; private set; }

        public class GroupBar
        {
            private readonly SheetView sheet;
            private bool visible = true;
            internal GroupBar(SheetView sheet) { this.sheet = sheet; }
            public Color BackColor { get; set; }
            public Color ForeColor { get; set; }
            public bool Visible { get => visible; set { visible = value; sheet.Notify(Change.Look); } }
        }
        #endregion

        #region Look and behaviour
        public Color GrayAreaBackColor { get => grayArea; set { grayArea = value; Notify(Change.Look); } }
        public Color SelectionBackColor { get => selBack; set { selBack = value; Notify(Change.Look); } }
        public Color SelectionForeColor { get => selFore; set { selFore = value; Notify(Change.Look); } }
        public Color LockBackColor { get; set; }
        public Color NullBackColor { get; set; }
        public GridLine HorizontalGridLine { get => hGrid; set { hGrid = value ?? new GridLine(); Notify(Change.Look); } }
        public GridLine VerticalGridLine { get => vGrid; set { vGrid = value ?? new GridLine(); Notify(Change.Look); } }
        public OperationMode OperationMode { get => operationMode; set { operationMode = value; Notify(Change.Look); } }
        public SelectionPolicy SelectionPolicy { get => selectionPolicy; set { selectionPolicy = value; Notify(Change.Look); } }
        public SelectionUnit SelectionUnit { get => selectionUnit; set { selectionUnit = value; Notify(Change.Look); } }
        public SelectionStyles SelectionStyle { get; set; }
        public ReferenceStyle ReferenceStyle { get; set; }
        public DefaultSkins ActiveSkin { get; set; }
        public bool ShowRowSelector { get; set; }
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
        #endregion
    }
}
