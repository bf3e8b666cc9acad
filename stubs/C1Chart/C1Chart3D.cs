// Stand-in for C1.Win.C1Chart3D.C1Chart3D, only the members PelviVia calls: a grid of values shown as a shaded
// 3-D surface drawn with System.Drawing, turned by the view rotations, with axis titles, X value labels and a
// header. RotationX tilts the view (90 looks straight down), RotationZ turns the surface about its vertical
// axis and RotationY turns the picture on screen. Helper classes are nested in C1Chart3D.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Chart3D
{
    public enum AnnotationMethodEnum { Values, ValueLabels }

    public class C1Chart3D : Control, ISupportInitialize
    {
        public C1Chart3D()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = Color.White;
            ChartArea.View.Changed = Invalidate;
            ChartGroups.Group0.ChartData.SetGrid.Changed = Invalidate;
        }

        public Area ChartArea { get; } = new Area();
        public HeaderTitle Header { get; } = new HeaderTitle();
        public GroupList ChartGroups { get; } = new GroupList();

        public void BeginInit() { }
        public void EndInit() => Invalidate();

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            var grid = ChartGroups.Group0.ChartData.SetGrid;
            int nx = grid.Columns, ny = grid.Rows;
            float top = 0;
            using (var text = new SolidBrush(ForeColor))
            using (var center = new StringFormat { Alignment = StringAlignment.Center })
            {
                if (!string.IsNullOrEmpty(Header.Text))
                {
                    g.DrawString(Header.Text, Font, text, new RectangleF(0, 2, Width, Font.Height + 2), center);
                    top = Font.Height + 4;
                }
                if (nx < 2 || ny < 2) return;
                double zMin = Math.Min(0, grid.Min), zMax = Math.Max(zMin + 1e-9, grid.Max);
                var v = ChartArea.View;
                double az = v.RotationZ * Math.PI / 180, el = v.RotationX * Math.PI / 180, roll = v.RotationY * Math.PI / 180;
                // Unit box: x and y from -0.5 to 0.5 across the grid, z from 0 to 0.5 with the values.
                double[] Project(double i, double j, double z)
                {
                    double x = i / (nx - 1) - 0.5, y = j / (ny - 1) - 0.5, h = (z - zMin) / (zMax - zMin) * 0.5;
                    double xr = x * Math.Cos(az) - y * Math.Sin(az), yr = x * Math.Sin(az) + y * Math.Cos(az);
                    double sx = xr, sy = -(yr * Math.Sin(el) + h * Math.Cos(el)), depth = yr * Math.Cos(el) - h * Math.Sin(el);
                    return new[] { sx * Math.Cos(roll) - sy * Math.Sin(roll), sx * Math.Sin(roll) + sy * Math.Cos(roll), depth };
                }
                float size = Math.Min(Width, Height - top) * 0.6f;
                float cx = Width / 2f, cy = top + (Height - top) / 2f;
                PointF P(double[] p) => new PointF(cx + (float)p[0] * size, cy + (float)p[1] * size);

                var quads = new List<Tuple<double, PointF[], double>>();
                for (int i = 0; i < nx - 1; i++)
                    for (int j = 0; j < ny - 1; j++)
                    {
                        var c = new[] { Project(i, j, grid[i, j]), Project(i + 1, j, grid[i + 1, j]), Project(i + 1, j + 1, grid[i + 1, j + 1]), Project(i, j + 1, grid[i, j + 1]) };
                        double mean = (grid[i, j] + grid[i + 1, j] + grid[i + 1, j + 1] + grid[i, j + 1]) / 4;
                        quads.Add(Tuple.Create(c.Average(p => p[2]), c.Select(P).ToArray(), (mean - zMin) / (zMax - zMin)));
                    }
                using (var edge = new Pen(Color.FromArgb(90, Color.Black), 0.5f))
                    foreach (var q in quads.OrderByDescending(q => q.Item1))
                    {
                        using (var b = new SolidBrush(Shade(q.Item3))) g.FillPolygon(b, q.Item2);
                        g.DrawPolygon(edge, q.Item2);
                    }
                // Axes from the grid's first corner, with their titles at the far ends.
                var origin = P(Project(0, 0, zMin));
                var ends = new[] { Tuple.Create(P(Project(nx - 1, 0, zMin)), ChartArea.AxisX), Tuple.Create(P(Project(0, ny - 1, zMin)), ChartArea.AxisY), Tuple.Create(P(Project(0, 0, zMax)), ChartArea.AxisZ) };
                using (var pen = new Pen(ForeColor))
                    foreach (var a in ends)
                    {
                        g.DrawLine(pen, origin, a.Item1);
                        if (!string.IsNullOrEmpty(a.Item2.Title)) g.DrawString(a.Item2.Title, Font, text, a.Item1);
                    }
                var labels = ChartArea.AxisX.AnnoMethod == AnnotationMethodEnum.ValueLabels ? ChartArea.AxisX.ValueLabels.Items
                    : Enumerable.Range(0, 5).Select(k => new KeyValuePair<double, string>((nx - 1) * k / 4.0, ((nx - 1) * k / 4.0).ToString("0", CultureInfo.CurrentCulture))).ToList();
                foreach (var l in labels)
                {
                    var p = P(Project(l.Key, 0, zMin));
                    g.DrawString(l.Value, Font, text, new RectangleF(p.X - 20, p.Y + 2, 40, Font.Height), center);
                }
            }
        }

        static Color Shade(double t)
        {
            t = Math.Max(0, Math.Min(1, t));
            // Blue for low values through green and yellow to red for high ones.
            if (t < 0.5) return Color.FromArgb(0, (int)(255 * t * 2), (int)(255 * (1 - t * 2)));
            return Color.FromArgb((int)(255 * (t - 0.5) * 2), (int)(255 * (1 - (t - 0.5) * 2)), 0);
        }

        public sealed class Area
        {
            internal Area()
            {
                Axes = new AxisList(this);
            }

            public ViewSettings View { get; } = new ViewSettings();
            public Axis AxisX { get; } = new Axis();
            public Axis AxisY { get; } = new Axis();
            public Axis AxisZ { get; } = new Axis();
            public AxisList Axes { get; }
        }

        public sealed class AxisList
        {
            readonly Area area;
            internal AxisList(Area a) { area = a; }

            /// <summary>"X", "Y" or "Z".</summary>
            public Axis this[string name]
            {
                get
                {
                    switch (name.ToUpperInvariant())
                    {
                        case "X": return area.AxisX;
                        case "Y": return area.AxisY;
                        case "Z": return area.AxisZ;
                        default: throw new ArgumentException("No axis named " + name + ".", nameof(name));
                    }
                }
            }
        }

        public sealed class ViewSettings
        {
            internal Action Changed = () => { };
            double x = 45, y, z = 45;
            internal ViewSettings() { }
            public double RotationX { get => x; set { x = value; Changed(); } }
            public double RotationY { get => y; set { y = value; Changed(); } }
            public double RotationZ { get => z; set { z = value; Changed(); } }
        }

        public sealed class Axis
        {
            internal Axis() { }
            public string Title { get; set; } = "";
            public AnnotationMethodEnum AnnoMethod { get; set; }
            public ValueLabelList ValueLabels { get; } = new ValueLabelList();
        }

        public sealed class ValueLabelList
        {
            internal readonly List<KeyValuePair<double, string>> Items = new List<KeyValuePair<double, string>>();
            internal ValueLabelList() { }

            /// <summary>Puts the text of the value at the axis position; a second label at the same position replaces the first.</summary>
            public void Add(double position, object text)
            {
                Items.RemoveAll(l => l.Key == position);
                Items.Add(new KeyValuePair<double, string>(position, Convert.ToString(text, CultureInfo.CurrentCulture)));
            }
        }

        public sealed class HeaderTitle
        {
            internal HeaderTitle() { }
            public string Text { get; set; } = "";
        }

        public sealed class GroupList
        {
            internal GroupList() { }
            public Group Group0 { get; } = new Group();
        }

        public sealed class Group
        {
            internal Group() { }
            public GroupData ChartData { get; } = new GroupData();
        }

        public sealed class GroupData
        {
            internal GroupData() { }
            public GridValues SetGrid { get; } = new GridValues();
        }

        /// <summary>Values by column (first index) and row (second index); the grid grows to take any index set.</summary>
        public sealed class GridValues
        {
            double[,] v = new double[0, 0];
            internal Action Changed = () => { };
            internal GridValues() { }
            internal int Columns => v.GetLength(0);
            internal int Rows => v.GetLength(1);
            internal double Min => v.Length == 0 ? 0 : v.Cast<double>().Min();
            internal double Max => v.Length == 0 ? 0 : v.Cast<double>().Max();

            public double this[int i, int j]
            {
                get => i < Columns && j < Rows ? v[i, j] : 0;
                set
                {
                    if (i >= Columns || j >= Rows)
                    {
                        var n = new double[Math.Max(i + 1, Columns), Math.Max(j + 1, Rows)];
                        for (int a = 0; a < Columns; a++)
                            for (int b = 0; b < Rows; b++) n[a, b] = v[a, b];
                        v = n;
                    }
                    v[i, j] = value;
                    Changed();
                }
            }

            public void SetValue(int i, int j, double value) => this[i, j] = value;
        }
    }
}
