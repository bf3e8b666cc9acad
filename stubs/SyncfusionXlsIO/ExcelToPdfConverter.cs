// Stand-in for Syncfusion.ExcelToPdfConverter (ExcelToPdfConverter, ExcelToPdfConverterSettings, LayoutOptions,
// GridLinesDisplayStyle) and Syncfusion.Pdf.PdfDocument, only the members PelviVia calls. ClosedXML reads the
// xlsx and PDFsharp draws its first sheet's values and pictures (SheetDrawing.cs).
using System;
using ClosedXML.Excel;

namespace Syncfusion.ExcelToPdfConverter
{
    public enum LayoutOptions { FitAllColumnsOnOnePage }

    public enum GridLinesDisplayStyle { Invisible }

    public class ExcelToPdfConverterSettings
    {
        public LayoutOptions LayoutOptions { get; set; }
        /// <summary>Document the pages are added to; a new one when not set.</summary>
        public Syncfusion.Pdf.PdfDocument TemplateDocument { get; set; }
        public GridLinesDisplayStyle DisplayGridLines { get; set; }
        /// <summary>Pictures are always embedded as stored in the workbook.</summary>
        public bool ExportQualityImage { get; set; }
    }

    public class ExcelToPdfConverter : IDisposable
    {
        readonly string path;

        public ExcelToPdfConverter(string xlsxPath)
        {
            if (!System.IO.File.Exists(xlsxPath)) throw new System.IO.FileNotFoundException("Workbook not found.", xlsxPath);
            path = xlsxPath;
        }

        public Syncfusion.Pdf.PdfDocument Convert(ExcelToPdfConverterSettings settings)
        {
            var doc = settings?.TemplateDocument ?? new Syncfusion.Pdf.PdfDocument();
            using (var wb = new XLWorkbook(path))
                SheetStandIn.PdfSheetWriter.Write(wb.Worksheet(1), doc.Inner, false, null);
            return doc;
        }

        /// <summary>Convert reads the workbook and closes it again, so nothing is held here.</summary>
        public void Dispose() { }
    }
}

namespace Syncfusion.Pdf
{
    public class PdfDocument
    {
        internal readonly PdfSharp.Pdf.PdfDocument Inner = new PdfSharp.Pdf.PdfDocument();

        public void Save(string path) => Inner.Save(path);

        public void Close(bool completely) => Inner.Dispose();
    }
}
