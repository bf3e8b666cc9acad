// Part of the stand-ins for Syncfusion.ExcelToPdfConverter (this project) and DevExpress.XtraSpreadsheet /
// DevExpress.XtraPrinting (compiled into DevExpressSpreadsheet as a linked file): lays out a ClosedXML
// worksheet (values, column widths, row heights, fills, fonts, borders, merged cells, pictures) and
// draws it with PDFsharp into a PDF or with System.Drawing onto a screen or printer page. All internal.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using ClosedXML.Excel;
using PdfSharp.Drawing;
using PdfSharp.Drawing.Layout;
using PdfSharp.Fonts;

namespace SheetStandIn
{
    /// <summary>
    /// SheetDrawing turns a worksheet into point positions. rowY and colX hold running edges, where
    /// edge[i] is the start of row or column i. They are grown on demand from row heights and
    /// column widths, with hidden ones taking zero size, until they cover the used range and every
    /// picture. Pages cuts the rows into runs that fit a height, and Draw walks the cells of a run,
    /// skipping the covered parts of merged ranges, and sends fills, borders, text and pictures to
    /// an ISheetCanvas, which GdiSheetCanvas and PdfSheetCanvas carry out with System.Drawing and
    /// PDFsharp. PdfSheetWriter installs the font resolver, scales the sheet to the page width (or
    /// to the whole page), splits it into runs and draws each wanted run on a new page.
    /// </summary>
    internal interface ISheetCanvas
    {
        void Fill(Color color, RectangleF r);
        void Line(Color color, float x1, float y1, float x2, float y2);
        void Text(string s, IXLFont font, Color color, RectangleF r, XLAlignmentHorizontalValues h, XLAlignmentVerticalValues v, bool wrap);
        void Picture(byte[] data, RectangleF r);
    }

    /// <summary>Positions of a worksheet's rows, columns and pictures, in points.</summary>
    internal sealed class SheetDrawing
    {
        readonly IXLWorksheet ws;
        readonly List<float> colX = new List<float> { 0, 0 }, rowY = new List<float> { 0, 0 };
        public readonly int LastRow, LastCol;

        public SheetDrawing(IXLWorksheet sheet)
        {
            ws = sheet;
            var used = ws.RangeUsed(XLCellsUsedOptions.All);
            LastRow = Grow(rowY, used?.RangeAddress.LastAddress.RowNumber ?? 1, 0, RowPoints);
            LastCol = Grow(colX, used?.RangeAddress.LastAddress.ColumnNumber ?? 1, 0, ColPoints);
            // Pictures are anchored at one cell and sized in pixels: the sheet reaches as far as they do.
            foreach (var p in ws.Pictures)
            {
                var r = PictureRect(p);
                LastRow = Grow(rowY, Math.Max(LastRow, p.TopLeftCell.Address.RowNumber), r.Bottom, RowPoints);
                LastCol = Grow(colX, Math.Max(LastCol, p.TopLeftCell.Address.ColumnNumber), r.Right, ColPoints);
            }
        }

        float RowPoints(int r) => ws.Row(r).IsHidden ? 0 : (float)ws.Row(r).Height;
        float ColPoints(int c) => ws.Column(c).IsHidden ? 0 : ColumnPoints(ws.Column(c).Width);

        /// <summary>Extends the edge list (edge[i] = start of row or column i) to at least n entries and past the given end.</summary>
        static int Grow(List<float> edge, int n, float end, Func<int, float> size)
        {
            int i = edge.Count - 1;
            while (i <= n || (edge[i] < end && i < 16384))
            {
                edge.Add(edge[i] + size(i));
                i++;
            }
            return Math.Max(n, edge.Count - 2);
        }

        /// <summary>Excel column width (characters of the default font) to points, at 7 pixels a character.</summary>
        public static float ColumnPoints(double width) => width <= 0 ? 0 : (float)Math.Truncate(width * 7 + 5) * 0.75f;

        public float Width => Math.Max(colX[LastCol + 1], ws.Pictures.Select(p => PictureRect(p).Right).DefaultIfEmpty(0).Max());
        public float RowTop(int row) => rowY[Math.Min(row, LastRow + 1)];
        public float ColLeft(int col) => colX[Math.Min(col, LastCol + 1)];

        /// <summary>Splits the rows into runs that each fit in the given height (in sheet points), with their pictures.</summary>
        public List<int[]> Pages(float pageHeight)
        {
            var pages = new List<int[]>();
            int first = 1;
            for (int r = 1; r <= LastRow; r++)
            {
                if (r > first && Height(first, r) > pageHeight)
                {
                    pages.Add(new[] { first, r - 1 });
                    first = r;
                }
            }
            pages.Add(new[] { first, LastRow });
            return pages;
        }

        /// <summary>Height of rows first..last, including pictures that start in them.</summary>
        public float Height(int first, int last)
        {
            float h = rowY[last + 1] - rowY[first];
            foreach (var p in PicturesIn(first, last)) h = Math.Max(h, PictureRect(p).Bottom - rowY[first]);
            return h;
        }

        IEnumerable<ClosedXML.Excel.Drawings.IXLPicture> PicturesIn(int first, int last) =>
            ws.Pictures.Where(p => p.TopLeftCell.Address.RowNumber >= first && p.TopLeftCell.Address.RowNumber <= last);

        RectangleF PictureRect(ClosedXML.Excel.Drawings.IXLPicture p)
        {
            Grow(rowY, p.TopLeftCell.Address.RowNumber, 0, RowPoints);
            Grow(colX, p.TopLeftCell.Address.ColumnNumber, 0, ColPoints);
            var off = p.GetOffset(ClosedXML.Excel.Drawings.XLMarkerPosition.TopLeft);
            return new RectangleF(colX[p.TopLeftCell.Address.ColumnNumber] + off.X * 0.75f,
                rowY[p.TopLeftCell.Address.RowNumber] + off.Y * 0.75f, p.Width * 0.75f, p.Height * 0.75f);
        }

        RectangleF CellRect(int r1, int c1, int r2, int c2, float top) =>
            RectangleF.FromLTRB(colX[c1], rowY[r1] - top, colX[c2 + 1], rowY[r2 + 1] - top);

        /// <summary>Draws rows first..last with row <paramref name="first"/> at y = 0.</summary>
        public void Draw(ISheetCanvas g, int first, int last, bool gridLines)
        {
            float top = rowY[first];
            var merged = ws.MergedRanges.Select(m => m.RangeAddress).ToList();
            if (gridLines)
            {
                for (int r = first; r <= last + 1; r++) g.Line(Color.LightGray, 0, rowY[r] - top, colX[LastCol + 1], rowY[r] - top);
                for (int c = 1; c <= LastCol + 1; c++) g.Line(Color.LightGray, colX[c], 0, colX[c], rowY[last + 1] - top);
            }
            for (int r = first; r <= last; r++)
            {
                for (int c = 1; c <= LastCol; c++)
                {
                    var cell = ws.Cell(r, c);
                    var m = merged.FirstOrDefault(a => a.FirstAddress.RowNumber <= r && a.LastAddress.RowNumber >= r
                        && a.FirstAddress.ColumnNumber <= c && a.LastAddress.ColumnNumber >= c);
                    if (m != null && (m.FirstAddress.RowNumber != r || m.FirstAddress.ColumnNumber != c)) continue;
                    var rect = m == null ? CellRect(r, c, r, c, top)
                        : CellRect(r, c, Math.Min(m.LastAddress.RowNumber, last), Math.Min(m.LastAddress.ColumnNumber, LastCol), top);
                    if (rect.Width <= 0 || rect.Height <= 0) continue;
                    var style = cell.Style;
                    if (style.Fill.PatternType != XLFillPatternValues.None)
                    {
                        var fill = ToColor(style.Fill.PatternType == XLFillPatternValues.Solid ? style.Fill.BackgroundColor : style.Fill.PatternColor, Color.Empty);
                        if (!fill.IsEmpty) g.Fill(fill, rect);
                    }
                    var b = style.Border;
                    // Every border style, whether dashed, double or thick, is drawn as the same
                    // 0.75-point solid line, whereas Excel draws each style with its own pattern
                    // and weight.
                    if (b.TopBorder != XLBorderStyleValues.None) g.Line(ToColor(b.TopBorderColor, Color.Black), rect.Left, rect.Top, rect.Right, rect.Top);
                    if (b.BottomBorder != XLBorderStyleValues.None) g.Line(ToColor(b.BottomBorderColor, Color.Black), rect.Left, rect.Bottom, rect.Right, rect.Bottom);
                    if (b.LeftBorder != XLBorderStyleValues.None) g.Line(ToColor(b.LeftBorderColor, Color.Black), rect.Left, rect.Top, rect.Left, rect.Bottom);
                    if (b.RightBorder != XLBorderStyleValues.None) g.Line(ToColor(b.RightBorderColor, Color.Black), rect.Right, rect.Top, rect.Right, rect.Bottom);
                    string text;
                    try { text = cell.GetFormattedString(); } catch { text = cell.Value.ToString(); }
                    if (text.Length == 0) continue;
                    var h = style.Alignment.Horizontal;
                    if (h == XLAlignmentHorizontalValues.General)
                        h = cell.DataType == XLDataType.Number || cell.DataType == XLDataType.DateTime ? XLAlignmentHorizontalValues.Right : XLAlignmentHorizontalValues.Left;
                    // Left-aligned text runs on over empty cells to its right, as in Excel.
                    if (m == null && !style.Alignment.WrapText && h == XLAlignmentHorizontalValues.Left)
                        for (int n = c + 1; n <= LastCol && ws.Cell(r, n).IsEmpty() && !merged.Any(a => a.Contains(ws.Cell(r, n).Address)); n++)
                            rect.Width = colX[n + 1] - rect.Left;
                    g.Text(text, style.Font, ToColor(style.Font.FontColor, Color.Black), rect, h, style.Alignment.Vertical, style.Alignment.WrapText);
                }
            }
            foreach (var p in PicturesIn(first, last))
            {
                var rect = PictureRect(p);
                rect.Offset(0, -top);
                g.Picture(p.ImageStream.ToArray(), rect);
            }
        }

        internal static Color ToColor(XLColor c, Color otherwise)
        {
            try
            {
                if (c == null || !c.HasValue) return otherwise;
                // Only the Text1 and Background1 theme colors map here, to black and white; every
                // other theme color falls back to the given default, whereas Excel resolves each
                // theme color from the workbook's theme.
                if (c.ColorType == XLColorType.Theme)
                    return c.ThemeColor == XLThemeColor.Text1 ? Color.Black : c.ThemeColor == XLThemeColor.Background1 ? Color.White : otherwise;
                return c.Color;
            }
            catch (Exception) { return otherwise; }
        }
    }

    /// <summary>Draws on a System.Drawing surface whose transform the caller has set so that one unit is one point.</summary>
    internal sealed class GdiSheetCanvas : ISheetCanvas
    {
        readonly Graphics g;
        public GdiSheetCanvas(Graphics graphics) { g = graphics; }

        public void Fill(Color color, RectangleF r) { using (var b = new SolidBrush(color)) g.FillRectangle(b, r); }
        public void Line(Color color, float x1, float y1, float x2, float y2) { using (var p = new Pen(color, 0.75f)) g.DrawLine(p, x1, y1, x2, y2); }

        public void Text(string s, IXLFont font, Color color, RectangleF r, XLAlignmentHorizontalValues h, XLAlignmentVerticalValues v, bool wrap)
        {
            var style = (font.Bold ? FontStyle.Bold : 0) | (font.Italic ? FontStyle.Italic : 0) | (font.Underline != XLFontUnderlineValues.None ? FontStyle.Underline : 0);
            using (var f = new Font(font.FontName, (float)font.FontSize, style, GraphicsUnit.World))
            using (var b = new SolidBrush(color))
            using (var fmt = new StringFormat { Trimming = StringTrimming.None })
            {
                if (!wrap) fmt.FormatFlags |= StringFormatFlags.NoWrap;
                fmt.Alignment = h == XLAlignmentHorizontalValues.Center || h == XLAlignmentHorizontalValues.CenterContinuous ? StringAlignment.Center
                    : h == XLAlignmentHorizontalValues.Right ? StringAlignment.Far : StringAlignment.Near;
                fmt.LineAlignment = v == XLAlignmentVerticalValues.Top ? StringAlignment.Near : v == XLAlignmentVerticalValues.Center ? StringAlignment.Center : StringAlignment.Far;
                g.DrawString(s, f, b, RectangleF.Inflate(r, -1.5f, 0), fmt);
            }
        }

        public void Picture(byte[] data, RectangleF r)
        {
            using (var ms = new MemoryStream(data))
            using (var img = Image.FromStream(ms)) g.DrawImage(img, r);
        }
    }

    /// <summary>Draws on a PDFsharp page.</summary>
    internal sealed class PdfSheetCanvas : ISheetCanvas
    {
        readonly XGraphics g;
        public PdfSheetCanvas(XGraphics graphics) { g = graphics; }

        static XColor X(Color c) => XColor.FromArgb(c.A, c.R, c.G, c.B);
        static XRect X(RectangleF r) => new XRect(r.X, r.Y, r.Width, r.Height);

        public void Fill(Color color, RectangleF r) => g.DrawRectangle(new XSolidBrush(X(color)), X(r));
        public void Line(Color color, float x1, float y1, float x2, float y2) => g.DrawLine(new XPen(X(color), 0.75), x1, y1, x2, y2);

        public void Text(string s, IXLFont font, Color color, RectangleF r, XLAlignmentHorizontalValues h, XLAlignmentVerticalValues v, bool wrap)
        {
            var style = (font.Bold ? XFontStyleEx.Bold : 0) | (font.Italic ? XFontStyleEx.Italic : 0) | (font.Underline != XLFontUnderlineValues.None ? XFontStyleEx.Underline : 0);
            var f = new XFont(font.FontName, font.FontSize, style);
            var brush = new XSolidBrush(X(color));
            var box = X(RectangleF.Inflate(r, -1.5f, 0));
            g.Save();
            g.IntersectClip(X(r));
            if (wrap)
                new XTextFormatter(g)
                {
                    // Wrapped text in the PDF is set from the top of the box whatever its vertical
                    // alignment, and CenterContinuous falls to left here, unlike Excel, which
                    // honours both.
                    Alignment = h == XLAlignmentHorizontalValues.Center ? XParagraphAlignment.Center : h == XLAlignmentHorizontalValues.Right ? XParagraphAlignment.Right : XParagraphAlignment.Left
                }.DrawString(s, f, brush, box, XStringFormats.TopLeft);
            else
            {
                var fmt = new XStringFormat
                {
                    Alignment = h == XLAlignmentHorizontalValues.Center || h == XLAlignmentHorizontalValues.CenterContinuous ? XStringAlignment.Center
                        : h == XLAlignmentHorizontalValues.Right ? XStringAlignment.Far : XStringAlignment.Near,
                    LineAlignment = v == XLAlignmentVerticalValues.Top ? XLineAlignment.Near : v == XLAlignmentVerticalValues.Center ? XLineAlignment.Center : XLineAlignment.Far
                };
                g.DrawString(s, f, brush, box, fmt);
            }
            g.Restore();
        }

        public void Picture(byte[] data, RectangleF r)
        {
            using (var img = XImage.FromStream(new MemoryStream(data))) g.DrawImage(img, X(r));
        }
    }

    /// <summary>Writes a worksheet into a PDF document, one page per run of rows.</summary>
    internal static class PdfSheetWriter
    {
        const float Margin = 36;

        /// <param name="fitWholePage">True scales the sheet onto one page; false fits the columns to the page width.</param>
        /// <param name="pageWanted">Takes the 1-based page number; null takes every page.</param>
        public static void Write(IXLWorksheet ws, PdfSharp.Pdf.PdfDocument doc, bool fitWholePage, Func<int, bool> pageWanted)
        {
            SheetFontResolver.Install();
            var sheet = new SheetDrawing(ws);
            // Paper is fixed at 612 by 792 points with 36-point margins, and the worksheet's own
            // page setup (orientation, paper size, margins, scaling, print area) is never read,
            // whereas Syncfusion's converter lays pages out from the sheet's page setup.
            var size = new XSize(612, 792);
            float w = (float)size.Width - 2 * Margin, h = (float)size.Height - 2 * Margin;
            float scale = Math.Min(1, w / Math.Max(1, sheet.Width));
            if (fitWholePage) scale = Math.Min(scale, h / Math.Max(1, sheet.Height(1, sheet.LastRow)));
            var pages = fitWholePage ? new List<int[]> { new[] { 1, sheet.LastRow } } : sheet.Pages(h / scale);
            for (int i = 0; i < pages.Count; i++)
            {
                if (pageWanted != null && !pageWanted(i + 1)) continue;
                var page = doc.AddPage();
                page.Width = XUnit.FromPoint(size.Width);
                page.Height = XUnit.FromPoint(size.Height);
                using (var g = XGraphics.FromPdfPage(page))
                {
                    g.TranslateTransform(Margin, Margin);
                    g.ScaleTransform(scale);
                    sheet.Draw(new PdfSheetCanvas(g), pages[i][0], pages[i][1], false);
                }
            }
        }
    }

    /// <summary>
    /// Gives PDFsharp font files where it has no platform fonts (Mono on Linux): a family is looked up by
    /// file name under the usual font folders, else DejaVu Sans or Liberation Sans stands in.
    /// </summary>
    internal sealed class SheetFontResolver : IFontResolver
    {
        static bool installed;
        static readonly object Gate = new object();
        static string[] files;

        public static void Install()
        {
            lock (Gate)
            {
                if (installed) return;
                installed = true;
                if (Environment.OSVersion.Platform == PlatformID.Win32NT) GlobalFontSettings.UseWindowsFontsUnderWindows = true;
                else if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new SheetFontResolver();
            }
        }

        static string[] Files()
        {
            if (files != null) return files;
            var dirs = new[] { "/usr/share/fonts", "/usr/local/share/fonts", Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".fonts") };
            return files = dirs.Where(Directory.Exists)
                .SelectMany(d => Directory.GetFiles(d, "*.ttf", SearchOption.AllDirectories)).OrderBy(f => f.Length).ToArray();
        }

        static string Find(string family, bool bold, bool italic)
        {
            string key = family.Replace(" ", "").ToLowerInvariant();
            string[] suffix = bold && italic ? new[] { "-bolditalic", "-boldoblique", "bi" } : bold ? new[] { "-bold", "bd" } : italic ? new[] { "-italic", "-oblique", "i" } : new[] { "", "-regular", "-book" };
            foreach (var s in suffix)
            {
                var f = Files().FirstOrDefault(p => Path.GetFileNameWithoutExtension(p).ToLowerInvariant() == key + s);
                if (f != null) return f;
            }
            return null;
        }

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            foreach (var fam in new[] { familyName, "DejaVu Sans", "Liberation Sans" })
            {
                var f = Find(fam, bold, italic);
                if (f != null) return new FontResolverInfo(f);
                f = Find(fam, false, false);
                if (f != null) return new FontResolverInfo(f, bold, italic);
            }
            var any = Files().FirstOrDefault();
            return any == null ? null : new FontResolverInfo(any, bold, italic);
        }

        public byte[] GetFont(string faceName) => File.ReadAllBytes(faceName);
    }
}
