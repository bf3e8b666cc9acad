// Stand-in for C1.Win.C1Chart.C1Chart, only the members PelviVia calls: a 2-D line chart whose series take
// their X and Y values from CopyDataIn, drawn with System.Drawing, with numeric or value-label X annotation.
// Helper classes are nested in C1Chart so that no extra names reach files that import this namespace.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
    public enum AnnotationMethodEnum { Values, ValueLabels }

    public class C1Chart : Control, ISupportInitialize
    {
        public C1Chart()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = Color.White;
        }

        public GroupList ChartGroups { get; } = new GroupList();
        public Area ChartArea { get; } = new Area();

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            // In this stub the plot area keeps fixed margins of 45, 10, 15 and 25 pixels, whereas
            // the real C1Chart lays out its plot area around its axes, titles and legend.
            var plot = Rectangle.FromLTRB(45, 10, Width - 15, Height - 25);
            if (plot.Width < 10 || plot.Height < 10) return;
            var series = ChartGroups.Groups.SelectMany(gr => gr.ChartData.SeriesList.Items).Where(s => s.Y.Values.Length > 0).ToList();
            double X(Series s, int i) => i < s.X.Values.Length ? s.X.Values[i] : i;
            var xs = series.SelectMany(s => Enumerable.Range(0, s.Y.Values.Length).Select(i => X(s, i))).Concat(ChartArea.AxisX.ValueLabels.Items.Select(l => l.Key)).ToList();
            var ys = series.SelectMany(s => s.Y.Values).ToList();
            double xMin = xs.DefaultIfEmpty(0).Min(), xMax = xs.DefaultIfEmpty(1).Max();
            double yMin = Math.Min(0, ys.DefaultIfEmpty(0).Min()), yMax = ys.DefaultIfEmpty(1).Max();
            if (xMax <= xMin) xMax = xMin + 1;
            if (yMax <= yMin) yMax = yMin + 1;
            float Px(double x) => plot.Left + (float)((x - xMin) / (xMax - xMin) * plot.Width);
            float Py(double y) => plot.Bottom - (float)((y - yMin) / (yMax - yMin) * plot.Height);

            using (var fmt = new StringFormat { Alignment = StringAlignment.Far, LineAlignment = StringAlignment.Center })
            using (var axisPen = new Pen(ForeColor))
            using (var text = new SolidBrush(ForeColor))
            using (var grid = new Pen(Color.FromArgb(60, ForeColor)))
            {
                for (int k = 0; k <= 5; k++)
                {
                    double v = yMin + (yMax - yMin) * k / 5;
                    g.DrawLine(grid, plot.Left, Py(v), plot.Right, Py(v));
                    g.DrawString(v.ToString("0.##", CultureInfo.CurrentCulture), Font, text, new RectangleF(0, Py(v) - 8, plot.Left - 4, 16), fmt);
                }
                fmt.Alignment = StringAlignment.Center;
                fmt.LineAlignment = StringAlignment.Near;
                var labels = ChartArea.AxisX.AnnoMethod == AnnotationMethodEnum.ValueLabels
                    ? ChartArea.AxisX.ValueLabels.Items
                    : Enumerable.Range(0, 6).Select(k => new KeyValuePair<double, string>(xMin + (xMax - xMin) * k / 5, (xMin + (xMax - xMin) * k / 5).ToString("0.##", CultureInfo.CurrentCulture))).ToList();
                foreach (var l in labels)
                    g.DrawString(l.Value, Font, text, new RectangleF(Px(l.Key) - 20, plot.Bottom + 3, 40, 20), fmt);
                g.DrawRectangle(axisPen, plot);
            }
            foreach (var s in series)
            {
                var pts = Enumerable.Range(0, s.Y.Values.Length).Select(i => new PointF(Px(X(s, i)), Py(s.Y.Values[i]))).ToArray();
                using (var pen = new Pen(s.LineStyle.Color, 2))
                    if (pts.Length > 1) g.DrawLines(pen, pts);
                using (var fill = new SolidBrush(s.FillStyle.Color1))
                    foreach (var p in pts) g.FillRectangle(fill, p.X - 2, p.Y - 2, 4, 4);
            }
        }

        public sealed class GroupList
        {
            internal readonly Group[] Groups = { new Group(), new Group() };
            internal GroupList() { }
            public Group this[int index] => Groups[index];
            public GroupList ChartGroupsCollection => this;
        }

        public sealed class Group
        {
            internal Group() { }
            public GroupData ChartData { get; } = new GroupData();
        }

        public sealed class GroupData
        {
            internal GroupData() { }
            public SeriesCollection SeriesList { get; } = new SeriesCollection();
        }

        public sealed class SeriesCollection
        {
            internal readonly List<Series> Items = new List<Series>();
            internal SeriesCollection() { }
            public Series this[int index] => Items[index];
            public void Clear() => Items.Clear();

            public Series AddNewSeries()
            {
                var s = new Series();
                Items.Add(s);
                return s;
            }
        }

        public sealed class Series
        {
            internal Series() { }
            public LineStyleInfo LineStyle { get; } = new LineStyleInfo();
            public FillStyleInfo FillStyle { get; } = new FillStyleInfo();
            public DataValues X { get; } = new DataValues();
            public DataValues Y { get; } = new DataValues();
        }

        public sealed class LineStyleInfo
        {
            internal LineStyleInfo() { }
            public Color Color { get; set; } = Color.Black;
        }

        public sealed class FillStyleInfo
        {
            internal FillStyleInfo() { }
            public Color Color1 { get; set; } = Color.Black;
        }

        public sealed class DataValues
        {
            internal double[] Values = new double[0];
            internal DataValues() { }

            /// <summary>Copies the numbers of a one-dimensional array.</summary>
            public void CopyDataIn(Array data) => Values = data.Cast<object>().Select(v => Convert.ToDouble(v, CultureInfo.InvariantCulture)).ToArray();
        }

        public sealed class Area
        {
            internal Area() { }
            public Axis AxisX { get; } = new Axis();
            public Axis AxisY { get; } = new Axis();
        }

        public sealed class Axis
        {
            internal Axis() { }
            public AnnotationMethodEnum AnnoMethod { get; set; }
            public ValueLabelList ValueLabels { get; } = new ValueLabelList();
        }

        public sealed class ValueLabelList
        {
            internal readonly List<KeyValuePair<double, string>> Items = new List<KeyValuePair<double, string>>();
            internal ValueLabelList() { }

            /// <summary>Puts the text at the axis value; a second label at the same value replaces the first.</summary>
            public void Add(double value, string text)
            {
                Items.RemoveAll(l => l.Key == value);
                Items.Add(new KeyValuePair<double, string>(value, text));
            }
        }
    }
}
