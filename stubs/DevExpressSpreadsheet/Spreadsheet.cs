// Stand-in for DevExpress.Spreadsheet (IWorkbook, Worksheet, PageOrientation), only the members PelviVia calls.
// A ClosedXML workbook holds the document; a legacy .xls is read with NPOI and copied into it. Row and column
// indexes are 0-based; column widths are in document units (1/300 inch). Helper collections are nested in
// Worksheet so that no extra names reach files that import this namespace.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using ClosedXML.Excel;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;

namespace DevExpress.Spreadsheet
{
    public enum PageOrientation { Default }

    public interface IWorkbook
    {
        Worksheet.WorksheetList Worksheets { get; }
    }

    internal sealed class Book : IWorkbook
    {
        public readonly XLWorkbook Xl;
        public Book(XLWorkbook xl) { Xl = xl; }
        public Worksheet.WorksheetList Worksheets => new Worksheet.WorksheetList(Xl);

        public static Book Load(string path)
        {
            // Only .xls goes through NPOI; any other extension, .csv included, is opened by
            // ClosedXML as an Open XML workbook, whereas DevExpress also loads text files such as
            // CSV.
            if (Path.GetExtension(path).Equals(".xls", StringComparison.OrdinalIgnoreCase))
                using (var fs = File.OpenRead(path)) return new Book(FromXls(new HSSFWorkbook(fs)));
            return new Book(new XLWorkbook(path));
        }

        /// <summary>Copies values, widths, heights, fonts, fills, alignment and merges of each .xls sheet.</summary>
        static XLWorkbook FromXls(HSSFWorkbook src)
        {
            var xl = new XLWorkbook();
            var palette = src.GetCustomPalette();
            XLColor Rgb(short index)
            {
                var c = palette.GetColor(index);
                return c == null ? null : XLColor.FromArgb(c.RGB[0], c.RGB[1], c.RGB[2]);
            }
            for (int s = 0; s < src.NumberOfSheets; s++)
            {
                var sh = src.GetSheetAt(s);
                var ws = xl.AddWorksheet(sh.SheetName);
                int maxCol = 0;
                for (int r = sh.FirstRowNum; r <= sh.LastRowNum; r++)
                {
                    var row = sh.GetRow(r);
                    if (row == null) continue;
                    ws.Row(r + 1).Height = row.HeightInPoints;
                    foreach (var cell in row.Cells)
                    {
                        maxCol = Math.Max(maxCol, cell.ColumnIndex + 1);
                        var to = ws.Cell(r + 1, cell.ColumnIndex + 1);
                        // A formula cell keeps only its cached result and no formula, unlike
                        // DevExpress, which imports the formulas of an .xls; borders are not
                        // copied either, though DevExpress reads them.
                        var type = cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;
                        if (type == CellType.Numeric)
                        {
                            if (DateUtil.IsCellDateFormatted(cell)) to.Value = cell.DateCellValue ?? DateTime.MinValue;
                            else to.Value = cell.NumericCellValue;
                            to.Style.NumberFormat.Format = cell.CellStyle.GetDataFormatString();
                        }
                        else if (type == CellType.Boolean) to.Value = cell.BooleanCellValue;
                        else if (type == CellType.String) to.Value = cell.StringCellValue;
                        var st = cell.CellStyle;
                        var font = st.GetFont(src);
                        to.Style.Font.Bold = font.IsBold;
                        to.Style.Font.Italic = font.IsItalic;
                        to.Style.Font.FontSize = font.FontHeightInPoints;
                        to.Style.Font.FontName = font.FontName;
                        var fc = Rgb(font.Color);
                        if (fc != null && font.Color != NPOI.HSSF.Util.HSSFColor.Automatic.Index) to.Style.Font.FontColor = fc;
                        if (st.FillPattern == FillPattern.SolidForeground && Rgb(st.FillForegroundColor) != null)
                            to.Style.Fill.BackgroundColor = Rgb(st.FillForegroundColor);
                        if (st.Alignment == NPOI.SS.UserModel.HorizontalAlignment.Center) to.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center;
                        else if (st.Alignment == NPOI.SS.UserModel.HorizontalAlignment.Right) to.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right;
                        else if (st.Alignment == NPOI.SS.UserModel.HorizontalAlignment.Left) to.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left;
                        to.Style.Alignment.WrapText = st.WrapText;
                    }
                }
                for (int c = 0; c < maxCol; c++)
                {
                    ws.Column(c + 1).Width = sh.GetColumnWidth(c) / 256.0;
                    if (sh.IsColumnHidden(c)) ws.Column(c + 1).Hide();
                }
                foreach (var m in sh.MergedRegions)
                    ws.Range(m.FirstRow + 1, m.FirstColumn + 1, m.LastRow + 1, m.LastColumn + 1).Merge();
            }
            if (src.NumberOfSheets == 0) xl.AddWorksheet("Sheet1");
            return xl;
        }
    }

    public sealed class Worksheet
    {
        internal readonly IXLWorksheet Xl;
        internal Worksheet(IXLWorksheet ws) { Xl = ws; }

        public RowList Rows => new RowList(Xl);
        public ColumnList Columns => new ColumnList(Xl);
        public ViewSettings ActiveView => new ViewSettings(Xl);
        public PrintSettings PrintOptions => new PrintSettings(Xl);

        public sealed class WorksheetList
        {
            readonly XLWorkbook xl;
            internal WorksheetList(XLWorkbook wb) { xl = wb; }

            /// <summary>0-based position of the sheet.</summary>
            public Worksheet this[int index] => new Worksheet(xl.Worksheet(index + 1));
        }

        public sealed class RowList
        {
            readonly IXLWorksheet ws;
            internal RowList(IXLWorksheet w) { ws = w; }
            public SheetRow this[int index] => new SheetRow(ws.Row(index + 1));
        }

        public sealed class SheetRow
        {
            readonly IXLRow row;
            internal SheetRow(IXLRow r) { row = r; }

            public Color FillColor
            {
                get => SheetStandIn.SheetDrawing.ToColor(row.Style.Fill.BackgroundColor, Color.Empty);
                set => row.Style.Fill.BackgroundColor = XLColor.FromColor(value);
            }

            public RowFont Font => new RowFont(row);
        }

        public sealed class RowFont
        {
            readonly IXLRow row;
            internal RowFont(IXLRow r) { row = r; }

            public Color Color
            {
                get => SheetStandIn.SheetDrawing.ToColor(row.Style.Font.FontColor, Color.Black);
                set => row.Style.Font.FontColor = XLColor.FromColor(value);
            }
        }

        public sealed class ColumnList
        {
            readonly IXLWorksheet ws;
            internal ColumnList(IXLWorksheet w) { ws = w; }
            public SheetColumn this[int index] => new SheetColumn(ws.Column(index + 1));
        }

        public sealed class SheetColumn
        {
            readonly IXLColumn col;
            internal SheetColumn(IXLColumn c) { col = c; }

            /// <summary>Width in document units (1/300 inch).</summary>
            public double Width
            {
                get => (SheetStandIn.SheetDrawing.ColumnPoints(col.Width) / 0.75) * 300 / 96;
                set => col.Width = Math.Max(0, (value * 96 / 300 - 5) / 7);
            }
        }

        public sealed class ViewSettings
        {
            readonly IXLWorksheet ws;
            internal ViewSettings(IXLWorksheet w) { ws = w; }

            public PageOrientation Orientation
            {
                get => PageOrientation.Default;
                // The value is ignored: the setter always sets Default and the getter always gives
                // Default, while DevExpress PageOrientation also has Portrait and Landscape, and
                // setting them changes the sheet's orientation.
                set => ws.PageSetup.PageOrientation = XLPageOrientation.Default;
            }
        }

        public sealed class PrintSettings
        {
            readonly IXLWorksheet ws;
            internal PrintSettings(IXLWorksheet w) { ws = w; }

            public bool FitToPage
            {
                get => ws.PageSetup.PagesWide == 1 && ws.PageSetup.PagesTall == 1;
                set
                {
                    if (value) ws.PageSetup.FitToPages(1, 1);
                    else ws.PageSetup.AdjustTo(100);
                }
            }
        }
    }
}
