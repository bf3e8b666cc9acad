// Stand-in for DevExpress.XtraSpreadsheet.SpreadsheetControl, only the members PelviVia calls: loads an xlsx
// (ClosedXML) or xls (NPOI) workbook, shows its first sheet with row and column headings, and exports it to
// PDF with PDFsharp. Option classes are nested so that no extra names reach files that import the namespace.
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using ClosedXML.Excel;
using DevExpress.Spreadsheet;
using SheetStandIn;

namespace DevExpress.XtraSpreadsheet
{
    /// <summary>
    /// Only the first worksheet is drawn, with headings and scrolling; the control takes no mouse
    /// or key input, whereas the DevExpress SpreadsheetControl lets the user select and edit cells
    /// and switch sheets.
    /// </summary>
    public class SpreadsheetControl : ScrollableControl
    {
        const int HeadW = 40, HeadH = 20;
        Book book = new Book(NewBook());

        public SpreadsheetControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = Color.White;
            AutoScroll = true;
        }

        static XLWorkbook NewBook()
        {
            var wb = new XLWorkbook();
            wb.AddWorksheet("Sheet1");
            return wb;
        }

        public SpreadsheetOptions Options { get; } = new SpreadsheetOptions();

        public IWorkbook Document => book;

        public void LoadDocument(string path)
        {
            try { book = Book.Load(path); }
            catch (Exception) when (!Options.Import.ThrowExceptionOnInvalidDocument) { book = new Book(NewBook()); }
            Invalidate();
        }

        public void ExportToPdf(string path, DevExpress.XtraPrinting.PdfExportOptions options)
        {
            var doc = new PdfSharp.Pdf.PdfDocument();
            PdfSheetWriter.Write(book.Xl.Worksheet(1), doc, false, options == null ? (Func<int, bool>)null : options.Wants);
            doc.Save(path);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var sheet = new SheetDrawing(book.Xl.Worksheet(1));
            float px = g.DpiX / 72f;
            AutoScrollMinSize = new Size(HeadW + (int)(sheet.Width * px), HeadH + (int)(sheet.RowTop(sheet.LastRow + 1) * px));
            var state = g.Save();
            g.TranslateTransform(HeadW + AutoScrollPosition.X, HeadH + AutoScrollPosition.Y);
            g.ScaleTransform(px, px);
            sheet.Draw(new GdiSheetCanvas(g), 1, sheet.LastRow, true);
            g.Restore(state);
            // Headings: column letters across the top, row numbers down the side.
            using (var head = new SolidBrush(Color.Gainsboro))
            using (var fmt = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            {
                g.FillRectangle(head, 0, 0, Width, HeadH);
                g.FillRectangle(head, 0, 0, HeadW, Height);
                for (int c = 1; c <= sheet.LastCol; c++)
                {
                    var r = RectangleF.FromLTRB(HeadW + AutoScrollPosition.X + sheet.ColLeft(c) * px, 0, HeadW + AutoScrollPosition.X + sheet.ColLeft(c + 1) * px, HeadH);
                    if (r.Right > HeadW) g.DrawString(XLHelper.GetColumnLetterFromNumber(c), Font, Brushes.Black, r, fmt);
                    g.DrawLine(Pens.Gray, r.Right, 0, r.Right, HeadH);
                }
                for (int row = 1; row <= sheet.LastRow; row++)
                {
                    var r = RectangleF.FromLTRB(0, HeadH + AutoScrollPosition.Y + sheet.RowTop(row) * px, HeadW, HeadH + AutoScrollPosition.Y + sheet.RowTop(row + 1) * px);
                    if (r.Bottom > HeadH) g.DrawString(row.ToString(CultureInfo.InvariantCulture), Font, Brushes.Black, r, fmt);
                    g.DrawLine(Pens.Gray, 0, r.Bottom, HeadW, r.Bottom);
                }
                g.FillRectangle(head, 0, 0, HeadW, HeadH);
            }
        }

        public sealed class SpreadsheetOptions
        {
            internal SpreadsheetOptions() { }
            /// <summary>
            /// Only stored: this control formats nothing with this culture, while DevExpress uses
            /// it to show and enter values.
            /// </summary>
            public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
            public ExportSettings Export { get; } = new ExportSettings();
            public ImportSettings Import { get; } = new ImportSettings();
        }

        public sealed class ExportSettings
        {
            internal ExportSettings() { }
            public CultureSetting Csv { get; } = new CultureSetting();
            public CultureSetting Txt { get; } = new CultureSetting();
        }

        public sealed class ImportSettings
        {
            internal ImportSettings() { }
            public CultureSetting Csv { get; } = new CultureSetting();
            public CultureSetting Txt { get; } = new CultureSetting();
            public XlsSetting Xls { get; } = new XlsSetting();
            /// <summary>When false, a document that cannot be read loads as an empty workbook.</summary>
            public bool ThrowExceptionOnInvalidDocument { get; set; } = true;
        }

        public sealed class CultureSetting
        {
            internal CultureSetting() { }
            public CultureInfo Culture { get; set; } = CultureInfo.InvariantCulture;
            public char ValueSeparator { get; set; } = ',';
        }

        public sealed class XlsSetting
        {
            internal XlsSetting() { }
            /// <summary>
            /// Nothing reads this password, so a protected .xls is not opened with it, unlike
            /// DevExpress, which uses it to decrypt the file.
            /// </summary>
            public string Password { get; set; } = "";
        }
    }
}
