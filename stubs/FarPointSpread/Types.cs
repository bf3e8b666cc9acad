// Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread, .Model, .CellType, FarPoint.Win,
// FarPoint.Excel): the enums, style and small value types the PelviVia pages and designers use.
using System;
using System.Drawing;

namespace FarPoint.Win
{
    public enum VisualStyles { Auto, On, Off }

    public enum BevelBorderType { Raised }

    /// <summary>A header border; Raised draws the column headers raised.</summary>
    public class BevelBorder
    {
        public BevelBorder(BevelBorderType type) { Type = type; }
        internal BevelBorderType Type { get; }
    }
}

namespace FarPoint.Excel
{
    [Flags]
    public enum ExcelSaveFlags { SaveAsFiltered = 1 }
}

namespace FarPoint.Win.Spread.Model
{
    public enum ReferenceStyle { A1, R1C1 }

    public enum SelectionPolicy { MultiRange, Single }

    public enum SelectionUnit { Cell, Row }
}

namespace FarPoint.Win.Spread.CellType
{
    /// <summary>Plain text cells (the default); kept as the sheet's cell type and renderer.</summary>
    public class TextCellType { }

    /// <summary>Header corner renderer; the headers are drawn by the grid itself.</summary>
    public class CornerRenderer { }

    /// <summary>General cells: numbers are shown with FormatString and NumberFormat.</summary>
    public class GeneralCellType
    {
        public System.Globalization.NumberFormatInfo NumberFormat { get; set; }
        public string FormatString { get; set; }

        internal string Format(object value)
        {
            if (value is IFormattable f && !(value is DateTime) && !string.IsNullOrEmpty(FormatString))
                return f.ToString(FormatString, (IFormatProvider)NumberFormat ?? System.Globalization.CultureInfo.CurrentCulture);
            return Convert.ToString(value, System.Globalization.CultureInfo.CurrentCulture);
        }
    }
}

namespace FarPoint.Win.Spread
{
    public enum ScrollBarPolicy { AsNeeded, Always, Never }

    public enum TabStripPolicy { AsNeeded, Never }

    public enum DefaultSkins { Simple1, Classic1 }

    public enum OperationMode { Normal, ReadOnly, SingleSelect }

    public enum SelectionStyles { SelectionColors }

    public enum CellHorizontalAlignment { General, Left, Center, Right }

    public enum CellVerticalAlignment { General, Top }

    public enum VerticalPosition { Top }

    public enum GridLineType { None, Flat }

    /// <summary>A grid line: None hides it, Flat draws it in Color.</summary>
    public class GridLine
    {
        public GridLine() : this(GridLineType.Flat) { }
        public GridLine(GridLineType type) : this(type, Color.FromArgb(208, 208, 208)) { }
        public GridLine(GridLineType type, Color color) { Type = type; Color = color; }
        internal GridLineType Type { get; }
        internal Color Color { get; }
    }

    /// <summary>Look of the text tips.</summary>
    public class TipAppearance
    {
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
    }

    /// <summary>A style: colours, font and alignment for a sheet, header or cell area.</summary>
    public class StyleInfo
    {
        private Color back, fore;
        private Font font;
        private CellHorizontalAlignment hAlign;
        private CellVerticalAlignment vAlign;
        private FarPoint.Win.BevelBorder border;
        internal Action Changed;

        public Color BackColor { get => back; set { back = value; Changed?.Invoke(); } }
        public Color ForeColor { get => fore; set { fore = value; Changed?.Invoke(); } }
        public Font Font { get => font; set { font = value; Changed?.Invoke(); } }
        public CellHorizontalAlignment HorizontalAlignment { get => hAlign; set { hAlign = value; Changed?.Invoke(); } }
        public CellVerticalAlignment VerticalAlignment { get => vAlign; set { vAlign = value; Changed?.Invoke(); } }
        public FarPoint.Win.BevelBorder Border { get => border; set { border = value; Changed?.Invoke(); } }
        public Color NoteIndicatorColor { get; set; }
        public string Parent { get; set; }
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
        public bool Locked { get; set; }
        public object Renderer { get; set; }
        public object CellType { get; set; }
    }

    public class CellClickEventArgs : EventArgs
    {
        public CellClickEventArgs(int row) { Row = row; }
        public int Row { get; }
    }

    public class SelectionChangedEventArgs : EventArgs { }
}
