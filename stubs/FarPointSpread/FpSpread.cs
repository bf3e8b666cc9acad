// Stand-in for FarPoint Spread for Windows Forms: FpSpread, the grid control. It holds the sheets and
// shows the active one in a virtual-mode DataGridView (values, colours, fonts, alignment, grid lines,
// headers, selection), with a group bar above it when the sheet allows grouping.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread : Control, ISupportInitialize
    {
        public class SheetCollection : Collection<SheetView>
        {
            private readonly FpSpread owner;
            internal SheetCollection(FpSpread owner) { this.owner = owner; }
            public void AddRange(SheetView[] sheets) { foreach (SheetView s in sheets) Add(s); }

            protected override void InsertItem(int index, SheetView item)
            {
                item.Owner = owner;
                base.InsertItem(index, item);
                if (owner.active == null) owner.ActiveSheet = item;
            }

            protected override void ClearItems()
            {
                foreach (SheetView s in this) s.Owner = null;
                base.ClearItems();
                owner.ActiveSheet = null;
            }
        }

        private sealed class Grid : DataGridView
        {
            internal FpSpread Owner;
            internal bool MouseHeld;
            public Grid() { DoubleBuffered = true; }

            protected override void OnMouseDown(MouseEventArgs e) { MouseHeld = true; base.OnMouseDown(e); }
            protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); MouseHeld = false; }

            protected override bool ProcessDataGridViewKey(KeyEventArgs e)
            {
                Owner.keyDepth++;
                try { return base.ProcessDataGridViewKey(e); } finally { Owner.keyDepth--; }
            }
        }

        private readonly Grid grid;
        private readonly Panel groupBar;
        private SheetView active;
        private int initDepth, suppress, keyDepth, syncedGeneration = -1, dragColumn = -1;
        private bool syncQueued, selectionQueued;
        private BorderStyle borderStyle = BorderStyle.Fixed3D;
        private ScrollBarPolicy hPolicy, vPolicy;
        private bool allowColumnMove;

        public FpSpread()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Sheets = new SheetCollection(this);
            grid = new Grid
            {
                Owner = this, Dock = DockStyle.Fill, VirtualMode = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false, EnableHeadersVisualStyles = false, RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing,
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing, StandardTab = true,
            };
            groupBar = new Panel { Dock = DockStyle.Top, Height = 28, Visible = false };
            Controls.Add(grid);
            Controls.Add(groupBar);
            grid.CellValueNeeded += (s, e) => e.Value = active?.GetText(e.RowIndex, e.ColumnIndex) ?? "";
            grid.CellValuePushed += (s, e) => active?.SetText(e.RowIndex, e.ColumnIndex, Convert.ToString(e.Value));
            grid.CellFormatting += FormatCell;
            grid.CellPainting += PaintCell;
            grid.RowPostPaint += PaintGroupRow;
            grid.CellMouseDown += GridCellMouseDown;
            grid.MouseDown += GridMouseDown;
            grid.MouseUp += GridMouseUp;
            grid.SelectionChanged += GridSelectionChanged;
            groupBar.Paint += PaintGroupBar;
            groupBar.MouseClick += (s, e) => { if (active?.group != null) { active.Ungroup(); Grouped?.Invoke(this, EventArgs.Empty); } };
        }

        public SheetCollection Sheets { get; }

        /// <summary>Empties the view first: Mono's DataGridView fails to dispose with selected virtual rows.</summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                suppress++;
                grid.ClearSelection();
                grid.RowCount = 0;
                grid.Columns.Clear();
            }
            base.Dispose(disposing);
        }

        public SheetView ActiveSheet
        {
            get => active;
            set { active = value; syncedGeneration = -1; SyncAll(); }
        }

        /// <summary>Binds the active sheet.</summary>
        public object DataSource { get => active?.DataSource; set { if (active != null) active.DataSource = value; } }

        public event EventHandler<CellClickEventArgs> CellClick;
        public event EventHandler<SelectionChangedEventArgs> SelectionChanged;
        public event EventHandler Grouped;

        public void BeginInit() { initDepth++; }
        public void EndInit() { if (initDepth > 0 && --initDepth == 0) SyncAll(); }

        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); SyncLook(); }

        public BorderStyle BorderStyle { get => borderStyle; set { borderStyle = value; grid.BorderStyle = value; } }
        public bool AllowColumnMove { get => allowColumnMove; set { allowColumnMove = value; grid.AllowUserToOrderColumns = value; } }
        public ScrollBarPolicy HorizontalScrollBarPolicy { get => hPolicy; set { hPolicy = value; SyncScrollBars(); } }
        public ScrollBarPolicy VerticalScrollBarPolicy { get => vPolicy; set { vPolicy = value; SyncScrollBars(); } }
        /// <summary>
        /// VerticalScrollBarWidth is only stored here and never reaches the grid's scroll bar,
        /// unlike Spread, where it sets the width of the vertical scroll bar.
        /// </summary>
        public int VerticalScrollBarWidth { get; set; }
        public bool TabStripInsertTab { get; set; }
        /// <summary>
        /// TabStripPolicy and TabStripInsertTab are only stored: this stub draws no sheet tab strip
        /// and shows only the active sheet, whereas in Spread the tab strip lets the user switch
        /// between sheets.
        /// </summary>
        public TabStripPolicy TabStripPolicy { get; set; }
        public TipAppearance TextTipAppearance { get; set; }

        /// <summary>Scrolls so that the row is the top one shown.</summary>
        public void ShowRow(int rowViewportIndex, int row, VerticalPosition position)
        {
            // ShowRow ignores rowViewportIndex and position and always puts the row at the top of
            // the view, while in Spread the position argument decides whether the row ends up at
            // the top, centre, bottom or nearest edge.
            if (row < 0 || row >= grid.RowCount || !grid.Rows[row].Visible) return;
            try { grid.FirstDisplayedScrollingRowIndex = row; } catch (InvalidOperationException) { }
        }

        private void SyncScrollBars()
        {
            // Any policy other than Never, Always included, only lets the DataGridView show a bar
            // when the content overflows, unlike Spread, where Always keeps the scroll bar shown
            // even when nothing needs scrolling.
            bool h = hPolicy != ScrollBarPolicy.Never, v = vPolicy != ScrollBarPolicy.Never;
            grid.ScrollBars = h && v ? ScrollBars.Both : h ? ScrollBars.Horizontal : v ? ScrollBars.Vertical : ScrollBars.None;
        }

        #region Keeping the view in step with the active sheet
        internal void SheetChanged(SheetView sheet, SheetView.Change change, int index)
        {
            if (sheet != active || initDepth > 0) return;
            if (IsHandleCreated && InvokeRequired)
            {
                if (!syncQueued) { syncQueued = true; BeginInvoke((Action)(() => { syncQueued = false; SyncAll(); })); }
                return;
            }
            switch (change)
            {
                case SheetView.Change.Paint: grid.Invalidate(); break;
                case SheetView.Change.Look: SyncLook(); break;
                case SheetView.Change.Column: if (index >= 0 && index < grid.ColumnCount) SyncColumn(index); break;
                case SheetView.Change.Row: SyncRow(index); grid.Invalidate(); break;
                case SheetView.Change.Selection: ApplySelection(); break;
                case SheetView.Change.Active: ApplyActive(); ApplySelection(); break;
                default: SyncAll(); break;
            }
        }

        private void SyncAll()
        {
            if (initDepth > 0) return;
            SheetView s = active;
            suppress++;
            try
            {
                if (s == null) { grid.RowCount = 0; grid.ColumnCount = 0; return; }
                int cols = s.ColumnCount;
                int rowsWanted = cols > 0 ? s.RowCount : 0;
                int height = Math.Max(2, (int)s.Rows.Default.Height);
                if (syncedGeneration != s.Generation || grid.RowTemplate.Height != height || grid.ColumnCount != cols)
                {
                    // Left set, Mono keeps the old current row through the clear and fails on it later.
                    grid.CurrentCell = null;
                    grid.RowCount = 0;
                    grid.RowTemplate.Height = height;
                    syncedGeneration = s.Generation;
                }
                if (grid.ColumnCount != cols)
                {
                    grid.ColumnCount = cols;
                    foreach (DataGridViewColumn c in grid.Columns) c.SortMode = DataGridViewColumnSortMode.Programmatic;
                }
                if (grid.RowCount != rowsWanted) grid.RowCount = rowsWanted;
                for (int r = 0; r < rowsWanted; r++) if (s.PeekRow(r) != null) SyncRow(r);
                SyncLook();
                ApplyActive();
                ApplySelection();
            }
            finally { suppress--; }
        }

        private void SyncRow(int r)
        {
            Row row = active?.PeekRow(r);
            if (row == null || r < 0 || r >= grid.RowCount) return;
            suppress++;
            try
            {
                DataGridViewRow gr = grid.Rows[r];
                int h = Math.Max(2, (int)(row.height ?? active.Rows.Default.Height));
                if (gr.Height != h) gr.Height = h;
                if (gr.Visible != row.visible) gr.Visible = row.visible;
            }
            catch (InvalidOperationException) { }
            finally { suppress--; }
        }

        private void SyncColumn(int c)
        {
            SheetView s = active;
            DataGridViewColumn gc = grid.Columns[c];
            Column col = s.PeekColumn(c);
            float width = col?.width ?? s.Columns.Default.width ?? 60f;
            gc.Width = Math.Max(gc.MinimumWidth, (int)width);
            gc.Visible = (col?.visible ?? true) && width > 0;
            gc.Frozen = c < s.FrozenColumnCount;
            gc.HeaderText = HeaderText(s, c);
            gc.HeaderCell.SortGlyphDirection = s.sortColumn == c ? (s.sortAscending ? SortOrder.Ascending : SortOrder.Descending) : SortOrder.None;
            Column hc = s.ColumnHeader.Columns.Peek(c);
            DataGridViewCellStyle hs = gc.HeaderCell.Style;
            hs.BackColor = hc?.back ?? Color.Empty;
            hs.ForeColor = hc?.fore ?? Color.Empty;
            hs.Font = hc?.font;
        }

        private static string HeaderText(SheetView s, int c)
        {
            string label = s.ColumnHeader.Label(c);
            if (!string.IsNullOrEmpty(label)) return label;
            if (s.ReferenceStyle == ReferenceStyle.R1C1) return (c + 1).ToString();
            string name = "";
            for (int n = c + 1; n > 0; n = (n - 1) / 26) name = (char)('A' + (n - 1) % 26) + name;
            return name;
        }

        private void SyncLook()
        {
            SheetView s = active;
            if (s == null || initDepth > 0) return;
            suppress++;
            try
            {
                grid.BackgroundColor = Opaque(Or(s.GrayAreaBackColor, SystemColors.AppWorkspace));
                StyleInfo d = s.DefaultStyle;
                DataGridViewCellStyle cs = grid.DefaultCellStyle;
                cs.BackColor = Or(d.BackColor, Color.White);
                cs.ForeColor = Or(d.ForeColor, Color.Black);
                cs.Font = d.Font ?? Font;
                cs.SelectionBackColor = Or(s.SelectionBackColor, SystemColors.Highlight);
                cs.SelectionForeColor = Or(s.SelectionForeColor, SystemColors.HighlightText);
                cs.Alignment = Align(d, false);
                StyleHeader(grid.ColumnHeadersDefaultCellStyle, s.ColumnHeader.DefaultStyle);
                StyleHeader(grid.RowHeadersDefaultCellStyle, s.RowHeader.DefaultStyle);
                grid.ColumnHeadersVisible = s.ColumnHeader.Visible;
                grid.ColumnHeadersHeight = Math.Max(4, grid.ColumnHeadersDefaultCellStyle.Font.Height + 10);
                grid.RowHeadersVisible = s.RowHeader.Visible;
                grid.RowHeadersWidth = Math.Max(4, (int)(s.RowHeader.Columns.Peek(0)?.width ?? 40f));
                grid.ColumnHeadersBorderStyle = s.ColumnHeader.DefaultStyle.Border?.Type == BevelBorderType.Raised
                    ? DataGridViewHeaderBorderStyle.Raised : DataGridViewHeaderBorderStyle.Single;
                bool h = s.HorizontalGridLine.Type != GridLineType.None, v = s.VerticalGridLine.Type != GridLineType.None;
                grid.CellBorderStyle = h && v ? DataGridViewCellBorderStyle.Single : h ? DataGridViewCellBorderStyle.SingleHorizontal
                    : v ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.None;
                grid.GridColor = h ? s.HorizontalGridLine.Color : s.VerticalGridLine.Color;
                grid.ReadOnly = s.OperationMode != OperationMode.Normal;
                bool rows = s.SelectionUnit == SelectionUnit.Row || s.OperationMode == OperationMode.SingleSelect;
                grid.SelectionMode = rows ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.CellSelect;
                grid.MultiSelect = s.SelectionPolicy != SelectionPolicy.Single && s.OperationMode != OperationMode.SingleSelect;
                groupBar.Visible = s.AllowGroup && s.GroupBarVisible && s.GroupBarInfo.Visible;
                groupBar.BackColor = Or(s.GroupBarInfo.BackColor, Or(s.GroupBarBackColor, SystemColors.ControlDark));
                groupBar.ForeColor = Or(s.GroupBarInfo.ForeColor, SystemColors.ControlText);
                groupBar.Invalidate();
                for (int c = 0; c < grid.ColumnCount; c++) SyncColumn(c);
                grid.Invalidate();
            }
            finally { suppress--; }
        }

        private void StyleHeader(DataGridViewCellStyle cs, StyleInfo st)
        {
            cs.BackColor = Or(st.BackColor, SystemColors.Control);
            cs.ForeColor = Or(st.ForeColor, SystemColors.ControlText);
            cs.Font = st.Font ?? Font;
            cs.SelectionBackColor = cs.BackColor;
            cs.SelectionForeColor = cs.ForeColor;
            cs.Alignment = Align(st, true);
        }

        private static Color Or(Color c, Color fallback) => c.IsEmpty ? fallback : c;

        /// <summary>The grid can't show a see-through colour, so the first solid colour behind it stands in.</summary>
        private Color Opaque(Color c)
        {
            for (Control p = this; c.A < 255 && p != null; p = p.Parent) c = p.BackColor;
            return c.A < 255 ? SystemColors.Control : c;
        }

        private static DataGridViewContentAlignment Align(StyleInfo st, bool header, object value = null)
        {
            bool top = st.VerticalAlignment == CellVerticalAlignment.Top;
            switch (st.HorizontalAlignment)
            {
                case CellHorizontalAlignment.Left: return top ? DataGridViewContentAlignment.TopLeft : DataGridViewContentAlignment.MiddleLeft;
                case CellHorizontalAlignment.Right: return top ? DataGridViewContentAlignment.TopRight : DataGridViewContentAlignment.MiddleRight;
                case CellHorizontalAlignment.Center: return top ? DataGridViewContentAlignment.TopCenter : DataGridViewContentAlignment.MiddleCenter;
                default:
                    if (header) return top ? DataGridViewContentAlignment.TopCenter : DataGridViewContentAlignment.MiddleCenter;
                    bool number = value is double || value is int || value is decimal || value is float || value is long || value is short;
                    return number ? (top ? DataGridViewContentAlignment.TopRight : DataGridViewContentAlignment.MiddleRight)
                                  : (top ? DataGridViewContentAlignment.TopLeft : DataGridViewContentAlignment.MiddleLeft);
            }
        }

        /// <summary>Makes the view's current cell the sheet's active cell.</summary>
        private void ApplyActive()
        {
            SheetView s = active;
            if (s == null) return;
            int r = s.ActiveRowIndex, c = Math.Max(0, s.ActiveColumnIndex);
            if (r < 0 || r >= grid.RowCount || c >= grid.ColumnCount || !grid.Rows[r].Visible || !grid.Columns[c].Visible) return;
            suppress++;
            try { grid.CurrentCell = grid[c, r]; } catch (InvalidOperationException) { } finally { suppress--; }
        }

        /// <summary>Shows the sheet's selection in the view.</summary>
        private void ApplySelection()
        {
            SheetView s = active;
            if (s == null) return;
            suppress++;
            try
            {
                grid.ClearSelection();
                foreach (SheetView.CellRange range in s.selections)
                {
                    for (int r = Math.Max(0, range.Row); r < Math.Min(grid.RowCount, range.Row + Math.Max(1, range.RowCount)); r++)
                    {
                        if (range.Column < 0 || range.ColumnCount < 0 || grid.SelectionMode == DataGridViewSelectionMode.FullRowSelect) { grid.Rows[r].Selected = true; continue; }
                        for (int c = range.Column; c < Math.Min(grid.ColumnCount, range.Column + range.ColumnCount); c++) grid[c, r].Selected = true;
                    }
                }
            }
            finally { suppress--; }
        }
        #endregion

        #region Drawing
        private void FormatCell(object sender, DataGridViewCellFormattingEventArgs e)
        {
            SheetView s = active;
            if (s == null || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            int dr = s.DataRow(e.RowIndex);
            if (dr < 0) return;
            SheetView.CellData d = s.PeekData(dr, e.ColumnIndex);
            Row row = s.PeekRow(e.RowIndex);
            Column col = s.PeekColumn(e.ColumnIndex);
            Color back = Pick(d?.Back, row?.back, col?.back, s.AlternatingRows.BackFor(e.RowIndex));
            Color fore = Pick(d?.Fore, row?.fore, col?.fore, Color.Empty);
            if (!back.IsEmpty) e.CellStyle.BackColor = back;
            if (!fore.IsEmpty) e.CellStyle.ForeColor = fore;
            Font font = d?.Font ?? row?.font ?? col?.font;
            if (font != null) e.CellStyle.Font = font;
            e.CellStyle.Alignment = Align(s.DefaultStyle, false, s.GetDataValue(dr, e.ColumnIndex));
        }

        private static Color Pick(Color? a, Color? b, Color? c, Color d)
        {
            foreach (Color? x in new[] { a, b, c })
                if (x.HasValue && !x.Value.IsEmpty) return x.Value;
            return d;
        }

        private void PaintCell(object sender, DataGridViewCellPaintingEventArgs e)
        {
            SheetView s = active;
            if (s == null) return;
            if (e.RowIndex >= 0 && e.ColumnIndex >= 0)
            {
                // Group header rows are drawn whole in PaintGroupRow. The text is drawn here because
                // Mono's grid drops a line of text that is taller than the row.
                if (s.DataRow(e.RowIndex) >= 0)
                {
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.ContentForeground);
                    bool selected = (e.State & DataGridViewElementStates.Selected) != 0;
                    DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, e.CellBounds,
                             selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, e.CellStyle.Alignment);
                }
                e.Handled = true;
                return;
            }
            if (e.ColumnIndex != -1) return;
            StyleInfo st = e.RowIndex < 0 ? s.SheetCornerStyle : s.RowHeader.DefaultStyle;
            Row rh = e.RowIndex >= 0 ? s.RowHeader.Rows.Peek(e.RowIndex) : null;
            Color back = e.RowIndex < 0 ? Pick(s.SheetCorner.AlternatingRows.BackFor(0), st.BackColor, null, SystemColors.Control)
                                        : Pick(rh?.back, st.BackColor, null, SystemColors.Control);
            Color fore = Pick(rh?.fore, st.ForeColor, null, SystemColors.ControlText);
            using (var b = new SolidBrush(back)) e.Graphics.FillRectangle(b, e.CellBounds);
            if (e.RowIndex < 0 || s.RowHeader.HorizontalGridLine.Type != GridLineType.None)
                using (var p = new Pen(e.RowIndex < 0 ? grid.GridColor : s.RowHeader.HorizontalGridLine.Color))
                    e.Graphics.DrawRectangle(p, e.CellBounds.X, e.CellBounds.Y - 1, e.CellBounds.Width - 1, e.CellBounds.Height);
            if (e.RowIndex >= 0)
            {
                string label = rh?.label ?? s.PeekRow(e.RowIndex)?.label ?? (e.RowIndex + 1).ToString();
                DrawText(e.Graphics, label, st.Font ?? Font, e.CellBounds, fore, DataGridViewContentAlignment.MiddleCenter);
            }
            e.Handled = true;
        }

        private static void DrawText(Graphics g, string text, Font font, Rectangle bounds, Color color, DataGridViewContentAlignment align)
        {
            if (string.IsNullOrEmpty(text)) return;
            int a = (int)align;
            using (var sf = new StringFormat(StringFormatFlags.NoWrap) { Trimming = StringTrimming.EllipsisCharacter })
            using (var b = new SolidBrush(color))
            {
                sf.Alignment = (a & 0x444) != 0 ? StringAlignment.Far : (a & 0x222) != 0 ? StringAlignment.Center : StringAlignment.Near;
                sf.LineAlignment = a >= 0x100 ? StringAlignment.Far : a >= 0x10 ? StringAlignment.Center : StringAlignment.Near;
                g.DrawString(text, font, b, new RectangleF(bounds.X + 2, bounds.Y + 1, bounds.Width - 5, bounds.Height - 2), sf);
            }
        }

        private void PaintGroupRow(object sender, DataGridViewRowPostPaintEventArgs e)
        {
            SheetView s = active;
            GroupDataModel.Group g = s?.group?.GetGroup(e.RowIndex);
            if (g == null) return;
            var rect = new Rectangle(e.RowBounds.X + (grid.RowHeadersVisible ? grid.RowHeadersWidth : 0), e.RowBounds.Y,
                                     e.RowBounds.Width, e.RowBounds.Height - 1);
            using (var b = new SolidBrush(grid.ColumnHeadersDefaultCellStyle.BackColor)) e.Graphics.FillRectangle(b, rect);
            string text = (g.Expanded ? "\u25BE " : "\u25B8 ") + HeaderText(s, s.group.Column) + ": " + g.Text + "  (" + g.Rows.Count + ")";
            DrawText(e.Graphics, text, grid.ColumnHeadersDefaultCellStyle.Font, rect, grid.ColumnHeadersDefaultCellStyle.ForeColor, DataGridViewContentAlignment.MiddleLeft);
        }

        private void PaintGroupBar(object sender, PaintEventArgs e)
        {
            SheetView s = active;
            string text = s?.group != null ? "Grouped by " + HeaderText(s, s.group.Column) + " (click to ungroup)"
                                           : "Drag a column header here to group by that column.";
            DrawText(e.Graphics, text, Font, groupBar.ClientRectangle, groupBar.ForeColor, DataGridViewContentAlignment.MiddleLeft);
        }
        #endregion

        #region Mouse, keys and selection
        private void GridCellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            SheetView s = active;
            if (s == null) return;
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            GroupDataModel.Group g = s.group?.GetGroup(e.RowIndex);
            if (g != null) { g.Expanded = !g.Expanded; return; }
            s.SetActiveFromView(e.RowIndex, e.ColumnIndex);
            CellClick?.Invoke(this, new CellClickEventArgs(e.RowIndex));
        }

        private void GridMouseDown(object sender, MouseEventArgs e)
        {
            DataGridView.HitTestInfo hit = grid.HitTest(e.X, e.Y);
            dragColumn = hit.Type == DataGridViewHitTestType.ColumnHeader ? hit.ColumnIndex : -1;
        }

        private void GridMouseUp(object sender, MouseEventArgs e)
        {
            // A column header dropped on the group bar groups by that column; a click on a header
            // whose column allows it sorts by that column.
            int c = dragColumn;
            dragColumn = -1;
            SheetView s = active;
            if (c >= 0 && s != null && c < s.ColumnCount)
            {
                if (s.AllowGroup && groupBar.Visible && groupBar.Bounds.Contains(grid.Left + e.X, grid.Top + e.Y))
                {
                    s.GroupBy(c);
                    Grouped?.Invoke(this, EventArgs.Empty);
                }
                else if (s.PeekColumn(c)?.AllowAutoSort == true && grid.HitTest(e.X, e.Y).ColumnIndex == c && grid.HitTest(e.X, e.Y).Type == DataGridViewHitTestType.ColumnHeader)
                    s.SortRows(c, !(s.sortColumn == c && s.sortAscending), true);
            }
            OnMouseUp(new MouseEventArgs(e.Button, e.Clicks, grid.Left + e.X, grid.Top + e.Y, e.Delta));
        }

        private void GridSelectionChanged(object sender, EventArgs e)
        {
            SheetView s = active;
            if (s == null || suppress > 0) return;
            if (!grid.MouseHeld && keyDepth == 0) { ApplySelection(); return; }   // the view's own automatic selection
            // Mono's grid passes through in-between selections while handling one click, so the
            // selection is read once the click or key has been handled.
            if (!selectionQueued) { selectionQueued = true; BeginInvoke((Action)ReadSelection); }
        }

        private void ReadSelection()
        {
            selectionQueued = false;
            SheetView s = active;
            if (s == null) return;
            IEnumerable<SheetView.CellRange> ranges = grid.SelectionMode == DataGridViewSelectionMode.FullRowSelect
                ? grid.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index).Where(r => s.DataRow(r) >= 0).OrderBy(r => r)
                      .Select(r => new SheetView.CellRange(r, -1, 1, -1))
                : grid.SelectedCells.Cast<DataGridViewCell>().OrderBy(c => c.RowIndex).ThenBy(c => c.ColumnIndex)
                      .Select(c => new SheetView.CellRange(c.RowIndex, c.ColumnIndex, 1, 1));
            List<SheetView.CellRange> list = ranges.ToList();
            string Key(IEnumerable<SheetView.CellRange> l) => string.Join(";", l.Select(r => r.Row + "," + r.Column + "," + r.RowCount + "," + r.ColumnCount));
            if (list.Count == 0 || Key(list) == Key(s.selections)) return;
            s.SetSelectionFromView(list);
            if (grid.CurrentCell != null) s.SetActiveFromView(grid.CurrentCell.RowIndex, grid.CurrentCell.ColumnIndex);
            SelectionChanged?.Invoke(this, new SelectionChangedEventArgs());
        }
        #endregion
    }
}
