// Stand-in for FarPoint Spread for Windows Forms: Column, Row and the GroupDataModel of grouped rows.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace FarPoint.Win.Spread
{
    /// <summary>One column of a sheet area (data, header or footer) or that area's default column.</summary>
    public class Column
    {
        private readonly Action changed;
        internal float? width;
        internal bool visible = true;
        internal string dataField;
        internal object cellType;
        internal Color back, fore;
        internal Font font;
        private readonly Func<string> getLabel;
        private readonly Action<string> setLabel;

        internal Column(Action changed, Func<string> getLabel = null, Action<string> setLabel = null)
        {
            this.changed = changed; this.getLabel = getLabel; this.setLabel = setLabel;
        }

        public float Width { get => width ?? 60f; set { width = value; changed(); } }
        public bool Visible { get => visible; set { visible = value; changed(); } }
        public string DataField { get => dataField; set { dataField = value; changed(); } }
        public object CellType { get => cellType; set { cellType = value; changed(); } }
        public Color BackColor { get => back; set { back = value; changed(); } }
        public Color ForeColor { get => fore; set { fore = value; changed(); } }
        public Font Font { get => font; set { font = value; changed(); } }
        public string Label { get => getLabel?.Invoke() ?? ""; set => setLabel?.Invoke(value); }
        public bool AllowAutoSort { get; set; }
        public bool Resizable { get; set; } = true;
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
    }

    /// <summary>One row of a sheet area (data, header or footer) or that area's default row.</summary>
    public class Row
    {
        private readonly Action changed;
        internal float? height;
        internal bool visible = true;
        internal Color back, fore;
        internal Font font;
        internal string label;

        internal Row(Action changed) { this.changed = changed; }

        public float Height { get => height ?? 20f; set { height = value; changed(); } }
        public bool Visible { get => visible; set { visible = value; changed(); } }
        public Color BackColor { get => back; set { back = value; changed(); } }
        public Color ForeColor { get => fore; set { fore = value; changed(); } }
        public Font Font { get => font; set { font = value; changed(); } }
        public string Label { get => label; set { label = value; changed(); } }
        public bool Resizable { get; set; } = true;
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
    }
}

namespace FarPoint.Win.Spread.Model
{
    /// <summary>
    /// The sheet's data model while its rows are grouped by one column: each group is a header row
    /// followed, while the group is expanded, by its data rows.
    /// </summary>
    public class GroupDataModel
    {
        /// <summary>A group header row.</summary>
        public class Group
        {
            private bool expanded = true;
            internal GroupDataModel Model;
            internal string Text;
            internal List<int> Rows = new List<int>();

            public bool Expanded
            {
                get => expanded;
                set { if (expanded == value) return; expanded = value; Model.Rebuild(); Model.Changed(); }
            }
        }

        internal readonly int Column;
        internal readonly List<Group> Groups = new List<Group>();
        private readonly List<KeyValuePair<Group, int>> entries = new List<KeyValuePair<Group, int>>();
        internal Action Changed = () => { };

        /// <summary>Groups the data rows (in their current order) by the text of the column.</summary>
        internal GroupDataModel(int column, int rowCount, Func<int, string> text)
        {
            Column = column;
            var byKey = new Dictionary<string, Group>();
            for (int r = 0; r < rowCount; r++)
            {
                string key = text(r) ?? "";
                if (!byKey.TryGetValue(key, out Group g))
                {
                    g = new Group { Model = this, Text = key };
                    byKey.Add(key, g);
                    Groups.Add(g);
                }
                g.Rows.Add(r);
            }
            Rebuild();
        }

        private void Rebuild()
        {
            entries.Clear();
            foreach (Group g in Groups)
            {
                entries.Add(new KeyValuePair<Group, int>(g, -1));
                if (g.Expanded) foreach (int r in g.Rows) entries.Add(new KeyValuePair<Group, int>(g, r));
            }
        }

        internal int Count => entries.Count;

        /// <summary>The data row shown at view row r, or -1 for a group header (or no row).</summary>
        internal int DataRow(int r) => r >= 0 && r < entries.Count ? entries[r].Value : -1;

        public bool IsGroup(int row) => row >= 0 && row < entries.Count && entries[row].Value < 0;

        public Group GetGroup(int row) => IsGroup(row) ? entries[row].Key : null;
    }
}
