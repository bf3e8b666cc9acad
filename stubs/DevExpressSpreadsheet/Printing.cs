// Stand-in for DevExpress.XtraPrinting (PrintingSystem, PrintableComponentLink, PdfExportOptions) and
// DevExpress.XtraPrinting.Control (PrintControl), only the members PelviVia calls. A link prints the first
// sheet of a spreadsheet workbook through System.Drawing.Printing.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using SheetStandIn;

namespace DevExpress.XtraPrinting
{
    public class PdfExportOptions
    {
        /// <summary>Pages to export, as "1", "1-3" or "1,3"; empty exports every page.</summary>
        public string PageRange { get; set; } = "";

        internal bool Wants(int page)
        {
            if (string.IsNullOrWhiteSpace(PageRange)) return true;
            foreach (var part in PageRange.Split(','))
            {
                var ends = part.Split('-').Select(x => int.Parse(x.Trim())).ToArray();
                if (page >= ends[0] && page <= ends[ends.Length - 1]) return true;
            }
            return false;
        }
    }

    public class PrintingSystem : System.ComponentModel.Component
    {
        public List<PrintableComponentLink> Links { get; } = new List<PrintableComponentLink>();
    }

    public class PrintableComponentLink : System.ComponentModel.Component
    {
        /// <summary>The spreadsheet workbook to print.</summary>
        public object Component { get; set; }

        /// <summary>Page margins in hundredths of an inch.</summary>
        public Margins Margins { get; } = new Margins(100, 100, 100, 100);

        public void Print(string printerName)
        {
            // Any Component other than this stub's workbook throws, whereas the DevExpress link
            // prints any IPrintable component.
            if (!(Component is DevExpress.Spreadsheet.Book book)) throw new InvalidOperationException("The link has no workbook to print.");
            var ws = book.Xl.Worksheet(1);
            var sheet = new SheetDrawing(ws);
            bool fit = ws.PageSetup.PagesWide == 1 && ws.PageSetup.PagesTall == 1;
            using (var doc = new PrintDocument())
            {
                doc.PrinterSettings.PrinterName = printerName;
                if (!doc.PrinterSettings.IsValid) throw new InvalidPrinterException(doc.PrinterSettings);
                doc.DefaultPageSettings.Margins = Margins;
                List<int[]> pages = null;
                int next = 0;
                doc.PrintPage += (s, e) =>
                {
                    // Page bounds are in hundredths of an inch; the sheet is laid out in points.
                    float w = e.MarginBounds.Width * 0.72f, h = e.MarginBounds.Height * 0.72f;
                    float scale = Math.Min(1, w / Math.Max(1, sheet.Width));
                    if (fit) scale = Math.Min(scale, h / Math.Max(1, sheet.Height(1, sheet.LastRow)));
                    if (pages == null) pages = fit ? new List<int[]> { new[] { 1, sheet.LastRow } } : sheet.Pages(h / scale);
                    e.Graphics.PageUnit = GraphicsUnit.Display;
                    e.Graphics.TranslateTransform(e.MarginBounds.Left, e.MarginBounds.Top);
                    e.Graphics.ScaleTransform(scale / 0.72f, scale / 0.72f);
                    sheet.Draw(new GdiSheetCanvas(e.Graphics), pages[next][0], pages[next][1], false);
                    next++;
                    e.HasMorePages = next < pages.Count;
                };
                doc.Print();
            }
        }
    }
}

namespace DevExpress.XtraPrinting.Control
{
    /// <summary>
    /// Unlike the DevExpress PrintControl, which previews its PrintingSystem's document, this
    /// control only holds the PrintingSystem and draws nothing from it.
    /// </summary>
    public class PrintControl : System.Windows.Forms.Control
    {
        public DevExpress.XtraPrinting.PrintingSystem PrintingSystem { get; set; }
    }
}
