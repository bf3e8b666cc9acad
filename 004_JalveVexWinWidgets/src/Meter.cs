/*
 * Paints an analog dial gauge: a pointer and a ring of tick marks fanned over an arc of TotalAngle
 * degrees, centred on straight up, around a pivot at the middle of the work rectangle's bottom
 * edge. Value and each tick value are mapped linearly from the Minimum..Maximum range to an angle
 * on that arc, so the pointer and ticks share one geometry. Ticks at or above DangerValue use the
 * danger colour, and numbers are placed outside the ticks. Every appearance setter repaints only
 * when the stored value changes.
 */
using System.Drawing.Design;
using System.Drawing.Drawing2D;


namespace JalveVex.Win.Widgets
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using System.ComponentModel;


    [ToolboxBitmap(typeof (Meter))]
    public class Meter : ValuePresenter
    {
        private int dangerValue = 70;
        private int totalAngle = 130;
        private int largeTickFrequency = 20;
        private int smallTickFrequency = 5;
        private int numberFrequency = 25;
        private bool showNumbers = true;

        private bool showGradient = false;

        private Color pointerColor = Color.Red;
        private Color dangerColor = Color.Red;

        /// <summary>
        /// The pivot is the midpoint of the work rectangle's bottom edge, so the dial opens
        /// upwards.
        /// </summary>
        private Point Center
        {
            get
            {
                Rectangle r = WorkRectangle;
                return new Point((r.Left + r.Right) / 2, r.Bottom);
            }
        }

        /// <summary>
        /// This is the largest radius that fits a half-dial in the rectangle: the smaller of its
        /// height and half its width. For 160 by 60 it is 60; for 160 by 100 it is 80.
        /// </summary>
        private int Radius
        {
            get
            {
                Rectangle r = WorkRectangle;
                return (r.Height < r.Width/2) ? r.Height : r.Width/2;
            }
        }

        [Category("Appearance")]
        [DefaultValue(typeof (Color), "Red")]
        [Description("Danger color.")]
        public Color DangerColor
        {
            set
            {
                if (dangerColor != value)
                {
                    dangerColor = value;
                    Invalidate();
                }
            }
            get { return dangerColor; }
        }

        [DefaultValue(70)]
        [Description("Danger Value")]
        [Category("Behavior")]
        public int DangerValue
        {
            set
            {
                if (dangerValue == value) return;
                dangerValue = value;
                Invalidate();
            }
            get { return dangerValue; }
        }

        protected override Size DefaultSize
        {
            get { return new Size(168, 96); }
        }


        [DefaultValue(20)]
        [Category("Appearance")]
        [Description("Define frequency of large ticks")]
        public int LargeTickFrequency
        {
            set
            {
                if (largeTickFrequency == value) return;
                largeTickFrequency = value;
                Invalidate();
            }
            get { return largeTickFrequency; }
        }

        [Description("Define frequency of numbers")]
        [DefaultValue(25)]
        [Category("Appearance")]
        public int NumberFrequency
        {
            set
            {
                if (numberFrequency == value) return;
                numberFrequency = value;
                Invalidate();
            }
            get { return numberFrequency; }
        }

        [Category("Appearance")]
        [Description("Color of the  pointer")]
        [DefaultValue(typeof (Color), "Red")]
        public Color PointerColor
        {
            set
            {
                if (pointerColor != value)
                {
                    pointerColor = value;
                    Invalidate();
                }
            }
            get { return pointerColor; }
        }

        [Description("Gets or sets whether control should use gradient background"), Category("Appearance"),
         DefaultValue(false)]
        public bool ShowGradient
        {
            set
            {
                if (showGradient == value) return;
                showGradient = value;
                Invalidate();
            }
            get { return showGradient; }
        }


        [Category("Appearance")]
        [Description("Indicate if the control paints scale numbers")]
        [DefaultValue(true)]
        public bool ShowNumbers
        {
            set
            {
                if (showNumbers == value) return;
                showNumbers = value;
                Invalidate();
            }
            get { return showNumbers; }
        }

        [Category("Appearance")]
        [Description("Define frequency of small ticks")]
        [DefaultValue(5)]
        public int SmallTickFrequency
        {
            set
            {
                if (smallTickFrequency == value) return;
                smallTickFrequency = value;
                Invalidate();
            }
            get { return smallTickFrequency; }
        }

        [Category("Behavior")]
        [Description("Angle behind minimum and maximum positions")]
        [DefaultValue(130)]
        public int TotalAngle
        {
            set
            {
                if (totalAngle == value) return;
                totalAngle = value;
                Invalidate();
            }
            get { return totalAngle; }
        }

        protected override void Draw(Graphics g, Rectangle r)
        {
            base.Draw(g, r);
            Rectangle rect = WorkRectangle;
            Pen pen = new Pen(ForeColor);
            Pen pDanger = new Pen(dangerColor);
            Brush br;
            // The optional background fades vertically, from the colour GraphicsUtils.ScaleColor
            // derives from BackColor with factor 0.5 at the top, to BackColor at the bottom.
            if (showGradient)
            {
                br = new LinearGradientBrush(rect, GraphicsUtils.ScaleColor(BackColor, 0.5f), BackColor,
                                             LinearGradientMode.Vertical);
                g.FillRectangle(br, rect);
            }

            br = new SolidBrush(ForeColor);

            // calculation of model
            Point center = Center;
            // Radii are fractions of Radius: biga is 80 percent of it, and the pointer is 80
            // percent of biga. With Radius 80, biga is 64 and the pointer about 51 pixels long.
            int biga = (int) (Radius*0.8f);
            // valuePart is 0 at Minimum and 1 at Maximum; multiplied by totalAngle, it gives the
            // sweep measured from the minimum end.
            float valuePart = (float) (Value - Minimum)/(float) (Maximum - Minimum);
            float angle = valuePart*totalAngle;
            // The caption sits 15 pixels above the pivot, centred horizontally by subtracting half
            // its measured width.
            if (Text != "")
            {
                g.DrawString(Text, Font, br,
                             new Point(center.X - (int) (g.MeasureString(Text, Font).Width/2),
                                       center.Y - 15 - Font.Height/2));
            }

            DrawPointer(g, center, angle, biga*0.8f);

            // Ticks start at r1, which is 70 percent of biga; small ticks reach 3 pixels further
            // out and large ones 9. With biga 64, r1 is 44, r2 is 47 and r3 is 53.
            int r1 = (int) (biga*0.7f);
            int r2 = r1 + 3;
            int r3 = r2 + 6;

            // Tick values are walked from Minimum in steps of SmallTickFrequency. A step of zero
            // or less fails the check, so no ticks are drawn.
            for (int k = Minimum; smallTickFrequency > 0 && k <= Maximum; k += smallTickFrequency)
            {
                valuePart = (float) (k - Minimum)/(float) (Maximum - Minimum);
                float angle1 = valuePart*totalAngle;
                // realangle measures from straight up, positive to the left. With Minimum 0,
                // Maximum 100 and totalAngle 130, k 0 gives 65 (left end), k 50 gives 0 (top) and
                // k 100 gives -65 (right end). Subtracting sin from X and cos from Y turns this
                // into screen coordinates, where y grows downward.
                float realangle = totalAngle/2f - angle1;
                double xs = center.X - Math.Sin((realangle/180f)*Math.PI)*r1;
                double ys = center.Y - Math.Cos((realangle/180f)*Math.PI)*r1;
                double radius = r2;
                // The large-tick and number tests use k modulo the frequency, so they fall on
                // multiples of the frequency, not on counts from Minimum. With the defaults and
                // Minimum 0, long ticks land at 0, 20, 40 and so on, and numbers at 0, 25, 50, 75
                // and 100. Either is drawn only where a small-tick step reaches that value.
                if (largeTickFrequency != 0 && k%largeTickFrequency == 0)
                {
                    radius = r3;
                }

                if (showNumbers && (k%numberFrequency == 0))
                {
                    // Numbers sit one font height beyond the large-tick tip and are centred on
                    // that point by subtracting half the measured text size.
                    int r5 = r3 + Font.Height;
                    double xnumber = center.X - Math.Sin((realangle/180f)*Math.PI)*r5;
                    double ynumber = center.Y - Math.Cos((realangle/180f)*Math.PI)*r5;
                    string str = FormatValue(k);
                    SizeF size = g.MeasureString(str, Font);
                    xnumber -= size.Width/2;
                    ynumber -= size.Height/2;
                    g.DrawString(str, Font, br, new Point((int) xnumber, (int) ynumber));
                }

                double x = center.X - Math.Sin((realangle/180f)*Math.PI)*radius;
                double y = center.Y - Math.Cos((realangle/180f)*Math.PI)*radius;
                PointF p1 = new PointF((float) xs, (float) ys);
                PointF p2 = new PointF((float) x, (float) y);
                // The danger boundary is inclusive: a tick exactly at DangerValue already uses the
                // danger pen.
                if (k < dangerValue)
                {
                    g.DrawLine(pen, p1, p2);
                }
                else
                {
                    g.DrawLine(pDanger, p1, p2);
                }

                g.DrawString(Text, Font, br, new Point(center.X - (int) (g.MeasureString(Text, Font).Width/2),
                                                       center.Y + r3 + Font.Height/2));
            }

            g.Flush();
        }

        /// <summary>
        /// Uses the same angle convention as the ticks: the sweep from the minimum end is turned
        /// into an angle from straight up, and a line of length rad is drawn from the pivot p. The
        /// endpoint is truncated to whole pixels.
        /// </summary>
        private void DrawPointer(Graphics g, Point p, float angle, float rad)
        {
            float realangle = totalAngle/2f - angle;
            double xs = p.X - Math.Sin((realangle/180f)*Math.PI)*rad;
            double ys = p.Y - Math.Cos((realangle/180f)*Math.PI)*rad;
            Point p2 = new Point((int) xs, (int) ys);
            g.DrawLine(new Pen(PointerColor), p, p2);
        }

        /// <summary>
        /// Text is painted as the dial's caption, so a text change has to trigger a repaint.
        /// </summary>
        protected override void OnTextChanged(EventArgs e)
        {
            Invalidate();
            base.OnTextChanged(e);
        }
    }
}
