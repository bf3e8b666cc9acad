// Stand-in for Syncfusion.XlsIO (ExcelEngine, IApplication, IWorkbook, IWorksheet, IPictureShape and the
// enums the program sets), only the members PelviVia calls. ClosedXML opens, fills and saves the xlsx.
// Rows and columns are 1-based as in the program's calls; helper collections are nested in ExcelEngine so
// that no extra names reach files that import this namespace.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using ClosedXML.Excel;

namespace Syncfusion.XlsIO
{
    public enum ExcelVersion { Excel2007 }

    public enum ExcelShapeLineStyle { Line_Single }

    public interface IApplication
    {
        ExcelVersion DefaultVersion { get; set; }
        ExcelEngine.WorkbookList Workbooks { get; }
    }

    public interface IWorkbook
    {
        ExcelEngine.WorksheetList Worksheets { get; }
        void SaveAs(string path);
        void Close();
    }

    public interface IWorksheet
    {
        /// <summary>Stores the text as a number or date when it reads as one, else as text.</summary>
        void SetValue(int row, int column, string value);
        /// <summary>Stores the text as it is.</summary>
        void SetText(int row, int column, string text);
        ExcelEngine.ColumnList Columns { get; }
        ExcelEngine.PictureList Pictures { get; }
    }

    public interface IPictureShape
    {
        /// <summary>Width in pixels.</summary>
        int Width { get; set; }
        /// <summary>Height in pixels.</summary>
        int Height { get; set; }
        ExcelEngine.LineFormat Line { get; }
    }

    public class ExcelEngine : IDisposable
    {
        readonly App app;

        public ExcelEngine() { app = new App(); }

        public IApplication Excel => app;

        /// <summary>When true, Dispose throws if a workbook is still open with changes not saved.</summary>
        public bool ThrowNotSavedOnDestroy { get; set; } = true;

        public void Dispose()
        {
            var open = new List<Book>(app.List.Books);
            app.List.Books.Clear();
            foreach (var b in open) b.Xl.Dispose();
            if (ThrowNotSavedOnDestroy && open.Exists(b => b.Changed))
                throw new InvalidOperationException("A workbook was closed without being saved.");
        }

        public sealed class WorkbookList
        {
            internal readonly List<Book> Books = new List<Book>();

            public IWorkbook Open(string path)
            {
                var b = new Book(new XLWorkbook(path), this);
                Books.Add(b);
                return b;
            }
        }

        public sealed class WorksheetList
        {
            readonly Book book;
            internal WorksheetList(Book b) { book = b; }

            /// <summary>0-based position of the sheet.</summary>
            public IWorksheet this[int index] => new Sheet(book.Xl.Worksheet(index + 1), book);

            public IWorksheet this[string name] => new Sheet(book.Xl.Worksheet(name), book);
        }

        public sealed class ColumnList
        {
            readonly IXLWorksheet ws;
            readonly Book book;
            internal ColumnList(IXLWorksheet w, Book b) { ws = w; book = b; }

            /// <summary>1-based column number.</summary>
            public ColumnRange this[int column] => new ColumnRange(ws.Column(column), book);
        }

        public sealed class ColumnRange
        {
            readonly IXLColumn col;
            readonly Book book;
            internal ColumnRange(IXLColumn c, Book b) { col = c; book = b; }

            /// <summary>Width in characters of the default font.</summary>
            public double ColumnWidth
            {
                get => col.Width;
                set { col.Width = value; book.Changed = true; }
            }
        }

        public sealed class PictureList
        {
            readonly IXLWorksheet ws;
            readonly Book book;
            internal PictureList(IXLWorksheet w, Book b) { ws = w; book = b; }

            public IPictureShape AddPicture(int topRow, int leftColumn, string fileName)
            {
                using (var fs = File.OpenRead(fileName)) return Add(topRow, leftColumn, fs);
            }

            public IPictureShape AddPicture(int topRow, int leftColumn, Image image)
            {
                using (var ms = new MemoryStream())
                {
                    image.Save(ms, ImageFormat.Png);
                    ms.Position = 0;
                    return Add(topRow, leftColumn, ms);
                }
            }

            IPictureShape Add(int row, int column, Stream data)
            {
                var p = ws.AddPicture(data).MoveTo(ws.Cell(row, column));
                book.Changed = true;
                return new Shape(p);
            }
        }

        public sealed class LineFormat
        {
            internal LineFormat() { }
            /// <summary>
            /// Style is only stored and never reaches the ClosedXML picture, so the saved file
            /// shows no change, unlike Syncfusion, where the picture's line format sets its
            /// outline.
            /// </summary>
            public ExcelShapeLineStyle Style { get; set; }
        }

        sealed class App : IApplication
        {
            public readonly WorkbookList List = new WorkbookList();
            /// <summary>
            /// DefaultVersion is stored and never read; ClosedXML always writes xlsx, whereas in
            /// Syncfusion this setting picks the file format of the workbooks the application
            /// handles.
            /// </summary>
            public ExcelVersion DefaultVersion { get; set; }
            public WorkbookList Workbooks => List;
        }

        internal sealed class Book : IWorkbook
        {
            public readonly XLWorkbook Xl;
            public bool Changed;
            readonly WorkbookList owner;

            public Book(XLWorkbook xl, WorkbookList o) { Xl = xl; owner = o; }

            public WorksheetList Worksheets => new WorksheetList(this);

            public void SaveAs(string path)
            {
                Xl.SaveAs(path);
                Changed = false;
            }

            public void Close()
            {
                owner.Books.Remove(this);
                Xl.Dispose();
            }
        }

        sealed class Sheet : IWorksheet
        {
            readonly IXLWorksheet ws;
            readonly Book book;
            public Sheet(IXLWorksheet w, Book b) { ws = w; book = b; }

            public void SetValue(int row, int column, string value)
            {
                var cell = ws.Cell(row, column);
                if (double.TryParse(value, NumberStyles.Float | NumberStyles.AllowThousands, CultureInfo.CurrentCulture, out double d))
                    cell.Value = d;
                else if (DateTime.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, out DateTime t) && t.TimeOfDay == TimeSpan.Zero)
                {
                    cell.Value = t;
                    cell.Style.DateFormat.Format = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern;
                }
                else
                    cell.Value = value;
                book.Changed = true;
            }

            public void SetText(int row, int column, string text)
            {
                ws.Cell(row, column).SetValue(text ?? "");
                book.Changed = true;
            }

            public ColumnList Columns => new ColumnList(ws, book);
            public PictureList Pictures => new PictureList(ws, book);
        }

        sealed class Shape : IPictureShape
        {
            readonly ClosedXML.Excel.Drawings.IXLPicture pic;
            public Shape(ClosedXML.Excel.Drawings.IXLPicture p) { pic = p; }

            public int Width { get => pic.Width; set => pic.Width = value; }
            public int Height { get => pic.Height; set => pic.Height = value; }
            public LineFormat Line { get; } = new LineFormat();
        }
    }
}
