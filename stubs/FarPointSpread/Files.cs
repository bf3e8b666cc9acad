// Stand-in for FarPoint Spread for Windows Forms: the grid's files. Save/Open keep the sheets' cells in
// this stand-in's own XML; SaveExcel writes a real .xls through NPOI; OpenExcel reads an .xlsx through
// ClosedXML, with the formulas evaluated, and evaluates them again when a cell is edited.
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using ClosedXML.Excel;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread
    {
        /// <summary>Writes every sheet's size, column labels and widths (unless dataOnly) and cell values.</summary>
        public bool Save(string fileName, bool dataOnly)
        {
            new XDocument(new XElement("Spread", Sheets.Select(s => s.ToXml(dataOnly)))).Save(fileName);
            return true;
        }

        /// <summary>Loads a file written by Save into the sheets, which are unbound and hold the file's cells.</summary>
        public bool Open(string fileName)
        {
            XElement root = XDocument.Load(fileName).Root;
            if (root?.Name != "Spread") throw new InvalidDataException(fileName + " is not a spreadsheet file.");
            int i = 0;
            foreach (XElement x in root.Elements("Sheet"))
            {
                if (i >= Sheets.Count) Sheets.Add(new SheetView());
                Sheets[i++].FromXml(x);
            }
            return true;
        }

        /// <summary>Writes the sheets to an Excel 97-2003 workbook: a header row, then the shown data rows, with their colours.</summary>
        public bool SaveExcel(string fileName, FarPoint.Excel.ExcelSaveFlags saveFlags)
        {
            // saveFlags is ignored: a header row of column labels is always written and hidden
            // rows and columns are always left out, while in Spread the flags choose such things
            // as whether custom column headers are saved.
            var book = new HSSFWorkbook();
            foreach (SheetView s in Sheets) s.ToXls(book, Font);
            using (FileStream f = File.Create(fileName)) book.Write(f);
            return true;
        }

        /// <summary>Replaces the sheets with the workbook's worksheets, showing the first.</summary>
        public bool OpenExcel(string fileName)
        {
            // ClosedXML opens only Open XML workbooks, so an Excel 97-2003 .xls fails here,
            // although Spread's OpenExcel reads .xls files.
            var book = new XLWorkbook(fileName);
            try { book.RecalculateAllFormulas(); } catch (Exception) { }   // unsupported functions keep their saved values
            var sheets = book.Worksheets.Select(SheetView.FromExcel).ToList();
            Sheets.Clear();
            foreach (SheetView s in sheets) Sheets.Add(s);
            return true;
        }
    }

    public partial class SheetView
    {
        private IXLWorksheet excel;

        internal XElement ToXml(bool dataOnly)
        {
            var x = new XElement("Sheet", new XAttribute("name", SheetName ?? ""), new XAttribute("rows", DataRowCount), new XAttribute("columns", ColumnCount));
            if (!dataOnly)
            {
                foreach (var (name, g) in new[] { ("Horizontal", HorizontalGridLine), ("Vertical", VerticalGridLine) })
                    x.Add(new XElement("GridLine", new XAttribute("orientation", name), new XAttribute("type", g.Type), new XAttribute("color", ColorTranslator.ToHtml(g.Color))));
                for (int c = 0; c < ColumnCount; c++)
                    x.Add(new XElement("Column", new XAttribute("index", c), new XAttribute("label", Columns[c].Label),
                        new XAttribute("width", (PeekColumn(c)?.width ?? Columns.Default.Width).ToString(CultureInfo.InvariantCulture))));
            }
            for (int r = 0; r < DataRowCount; r++)
                for (int c = 0; c < ColumnCount; c++)
                {
                    object v = GetDataValue(r, c);
                    if (v == null) continue;
                    string text = v is IFormattable f ? f.ToString(null, CultureInfo.InvariantCulture) : v.ToString();
                    x.Add(new XElement("Cell", new XAttribute("row", r), new XAttribute("column", c), new XAttribute("type", v.GetType().FullName), text));
                }
            return x;
        }

        internal void FromXml(XElement x)
        {
            initDepth++;
            try
            {
                DataSource = null;
                excel = null;
                SheetName = (string)x.Attribute("name");
                rowCount = (int)x.Attribute("rows");
                columnCount = (int)x.Attribute("columns");
                foreach (XElement g in x.Elements("GridLine"))
                {
                    var line = new GridLine((GridLineType)Enum.Parse(typeof(GridLineType), (string)g.Attribute("type")), ColorTranslator.FromHtml((string)g.Attribute("color")));
                    if ((string)g.Attribute("orientation") == "Horizontal") hGrid = line; else vGrid = line;
                }
                foreach (XElement col in x.Elements("Column"))
                {
                    Column c = Columns[(int)col.Attribute("index")];
                    c.Label = (string)col.Attribute("label");
                    c.width = float.Parse((string)col.Attribute("width"), CultureInfo.InvariantCulture);
                }
                foreach (XElement cell in x.Elements("Cell"))
                {
                    Type t = Type.GetType((string)cell.Attribute("type")) ?? typeof(string);
                    object v = t == typeof(string) ? cell.Value : Convert.ChangeType(cell.Value, t, CultureInfo.InvariantCulture);
                    Data((int)cell.Attribute("row"), (int)cell.Attribute("column")).Value = v;
                }
            }
            finally { initDepth--; }
            Notify(Change.Layout);
        }

        internal void ToXls(HSSFWorkbook book, Font defaultFont)
        {
            ISheet sheet = book.CreateSheet(string.IsNullOrEmpty(SheetName) ? "Sheet" + (book.NumberOfSheets + 1) : SheetName);
            var styles = new System.Collections.Generic.Dictionary<string, ICellStyle>();
            ICellStyle Style(Color back, Color fore, Font font)
            {
                string key = back.ToArgb() + "|" + fore.ToArgb() + "|" + font?.Bold + "|" + font?.SizeInPoints;
                if (styles.TryGetValue(key, out ICellStyle st)) return st;
                st = book.CreateCellStyle();
                HSSFPalette palette = book.GetCustomPalette();
                if (!back.IsEmpty)
                {
                    st.FillForegroundColor = (palette.FindSimilarColor(back.R, back.G, back.B) ?? palette.GetColor(HSSFColorIndexWhite)).Indexed;
                    st.FillPattern = FillPattern.SolidForeground;
                }
                IFont f = book.CreateFont();
                if (!fore.IsEmpty) f.Color = (palette.FindSimilarColor(fore.R, fore.G, fore.B) ?? palette.GetColor(HSSFColorIndexBlack)).Indexed;
                if (font != null) { f.IsBold = font.Bold; f.FontHeightInPoints = font.SizeInPoints; }
                st.SetFont(f);
                styles.Add(key, st);
                return st;
            }

            var cols = Enumerable.Range(0, ColumnCount).Where(c => PeekColumn(c)?.visible ?? true).ToList();
            IRow header = sheet.CreateRow(0);
            for (int i = 0; i < cols.Count; i++)
            {
                int c = cols[i];
                Column hc = ColumnHeader.Columns.Peek(c);
                ICell cell = header.CreateCell(i);
                cell.SetCellValue(Columns[c].Label);
                cell.CellStyle = Style(Pick(hc?.back, ColumnHeader.DefaultStyle.BackColor), Pick(hc?.fore, ColumnHeader.DefaultStyle.ForeColor),
                                       hc?.font ?? ColumnHeader.DefaultStyle.Font ?? defaultFont);
                sheet.SetColumnWidth(i, Math.Min(255 * 256, (int)((PeekColumn(c)?.width ?? Columns.Default.Width) / 7f * 256f) + 256));
            }
            int xr = 1;
            for (int r = 0; r < RowCount; r++)
            {
                int dr = DataRow(r);
                Row row = PeekRow(r);
                if (dr < 0 || (row != null && !row.visible)) continue;
                IRow xlRow = sheet.CreateRow(xr++);
                for (int i = 0; i < cols.Count; i++)
                {
                    int c = cols[i];
                    CellData d = PeekData(dr, c);
                    Column col = PeekColumn(c);
                    ICell cell = xlRow.CreateCell(i);
                    object v = GetDataValue(dr, c);
                    if (v is double || v is int || v is decimal || v is float || v is long || v is short) cell.SetCellValue(Convert.ToDouble(v));
                    else if (v != null) cell.SetCellValue(GetText(r, c));
                    Color back = Pick(d?.Back ?? Color.Empty, Pick(row?.back ?? Color.Empty, Pick(col?.back ?? Color.Empty, Pick(AlternatingRows.BackFor(r), DefaultStyle.BackColor))));
                    Color fore = Pick(d?.Fore ?? Color.Empty, Pick(row?.fore ?? Color.Empty, Pick(col?.fore ?? Color.Empty, DefaultStyle.ForeColor)));
                    cell.CellStyle = Style(back, fore, d?.Font ?? row?.font ?? col?.font ?? DefaultStyle.Font ?? defaultFont);
                }
            }
        }

        private const short HSSFColorIndexWhite = 9, HSSFColorIndexBlack = 8;

        private static Color Pick(Color? a, Color b) => a.HasValue && !a.Value.IsEmpty ? a.Value : b;

        internal static SheetView FromExcel(IXLWorksheet ws)
        {
            var s = new SheetView();
            s.initDepth++;
            s.SheetName = ws.Name;
            s.excel = ws;
            IXLCell last = ws.LastCellUsed();
            s.rowCount = last?.Address.RowNumber ?? 0;
            s.columnCount = ws.LastColumnUsed()?.ColumnNumber() ?? 0;
            s.ReadExcelCells(false);
            for (int c = 1; c <= s.columnCount; c++)
            {
                IXLColumn xc = ws.Column(c);
                Column col = s.Columns[c - 1];
                col.width = (float)Math.Round(xc.Width * 7 + 5);
                col.visible = !xc.IsHidden;
            }
            for (int r = 1; r <= s.rowCount; r++)
            {
                IXLRow xr = ws.Row(r);
                if (xr.IsHidden || Math.Abs(xr.Height - ws.RowHeight) > 0.01) { Row row = s.Rows[r - 1]; row.height = (float)Math.Round(xr.Height * 96 / 72); row.visible = !xr.IsHidden; }
            }
            s.initDepth--;
            return s;
        }

        /// <summary>Takes the worksheet's values (formula results) into the cells; with styles, also colours and fonts.</summary>
        private void ReadExcelCells(bool formulasOnly)
        {
            foreach (IXLCell xc in excel.CellsUsed())
            {
                if (formulasOnly && !xc.HasFormula) continue;
                CellData d = Data(xc.Address.RowNumber - 1, xc.Address.ColumnNumber - 1);
                XLCellValue v;
                try { v = xc.Value; } catch (Exception) { v = xc.CachedValue; }
                d.Value = v.IsBlank ? null : v.IsNumber ? v.GetNumber() : v.IsBoolean ? v.GetBoolean() : v.IsDateTime ? v.GetDateTime() : (object)v.ToString();
                try { d.Text = xc.GetFormattedString(); } catch (Exception) { d.Text = Convert.ToString(d.Value, CultureInfo.CurrentCulture); }
                if (formulasOnly) continue;
                IXLStyle st = xc.Style;
                if (st.Fill.PatternType == XLFillPatternValues.Solid) d.Back = ToColor(st.Fill.BackgroundColor, excel.Workbook);
                d.Fore = ToColor(st.Font.FontColor, excel.Workbook);
                if (st.Font.Bold || Math.Abs(st.Font.FontSize - 11) > 0.01)
                    d.Font = new Font(st.Font.FontName, (float)st.Font.FontSize, st.Font.Bold ? FontStyle.Bold : FontStyle.Regular);
            }
        }

        private static Color ToColor(XLColor c, IXLWorkbook book)
        {
            try
            {
                if (c == null || !c.HasValue) return Color.Empty;
                if (c.ColorType == XLColorType.Theme)
                {
                    Color t = book.Theme.ResolveThemeColor(c.ThemeColor).Color;
                    double tint = c.ThemeTint;
                    Func<int, int> f = ch => (int)Math.Round(tint < 0 ? ch * (1 + tint) : ch + (255 - ch) * tint);
                    return Color.FromArgb(f(t.R), f(t.G), f(t.B));
                }
                return c.Color;
            }
            catch (Exception) { return Color.Empty; }
        }

        /// <summary>An edited cell of an Excel sheet goes into the workbook, and its formulas are evaluated again.</summary>
        private void ExcelValueChanged(int dr, int c, object value)
        {
            if (excel == null) return;
            IXLCell xc = excel.Cell(dr + 1, c + 1);
            // The cells of a sheet from OpenExcel hold only formula results, so an edit to a
            // formula cell is not written to the workbook; Spread's OpenExcel imports the formulas
            // themselves into the cells.
            if (xc.HasFormula) return;
            string text = Convert.ToString(value, CultureInfo.CurrentCulture);
            if (value is double || value is int || value is decimal) xc.Value = Convert.ToDouble(value);
            else if (double.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out double n)) xc.Value = n;
            else xc.Value = text;
            try { excel.Workbook.RecalculateAllFormulas(); } catch (Exception) { }
            ReadExcelCells(true);
        }
    }
}
