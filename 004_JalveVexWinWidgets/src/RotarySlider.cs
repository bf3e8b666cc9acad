/*
 * Vertical value scale that scrolls under a fixed pointer. The current Value sits at the vertical
 * centre, marked by two triangles at the side edges, and labelled major ticks every mainInterval
 * units lie 20 px apart. DrawGauge paints inside a graphics container clipped to the work area:
 * first a mirrored vertical gradient, then the ticks, bevel marks and labels, then the pointer.
 * Dragging with the left button changes the value. OnMouseDown records the start point and value.
 * PointToValue turns the vertical distance from that point into 10 units per 20 px, clamped to
 * Minimum and Maximum.
 */
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Windows.Forms;
using JalveVex.Win.Widgets;


namespace JalveVex.Win.Widgets
{
    /// <summary>
    /// Sept 2006
    /// Plain instrumentation scale. Used to far plane paint.
    /// </summary>
    [ToolboxBitmap(typeof(RotarySlider))]
    public class RotarySlider : ValuePresenter
    {
        #region Fields
        /// <summary>
        /// Pixel distance between neighbouring major ticks; also the drag distance worth one
        /// mainInterval.
        /// </summary>
        private const int pix = 20;
        /// <summary>
        /// Drag anchor recorded by OnMouseDown and read by PointToValue.
        /// </summary>
        private int startVal = 0;
        private int startY = 0;

        private int mainInterval = 10;
        private Color pointerColor = Color.Red;
        private bool showGradient = false;
        private int subDivisions = 10;
        #endregion

        #region Constructors
        /// <summary>
        /// Plain Gauge constructor.
        /// </summary>
        public RotarySlider()
        {
            SetStyle(ControlStyles.Selectable, true);
        }
        #endregion

        #region Overrides

        protected override void Draw(Graphics g, System.Drawing.Rectangle r)
        {
            base.Draw(g, r);
            DrawGauge(g);
        }
        #endregion

        #region Gauge Painting
        private void DrawGauge(Graphics g)
        {
            Rectangle rect = WorkRectangle;
            // The container undoes the clip when EndContainer runs, so later painting is not
            // clipped.
            GraphicsContainer cont = g.BeginContainer();
            g.IntersectClip(rect);
            /************************** Control body n Gradient *****************************/
            Color gradColor = GraphicsUtils.ScaleColor(BackColor, 0.5f);

            // The top half runs from the colour GraphicsUtils.ScaleColor gives for 0.5 into
            // BackColor, and the bottom half runs back, so BackColor sits at the centre line.
            Rectangle gradRect = new Rectangle(rect.X, rect.Y, rect.Width, rect.Height / 2);
            Brush gradBrush = new LinearGradientBrush(gradRect, gradColor, BackColor, LinearGradientMode.Vertical);
            g.FillRectangle(gradBrush, gradRect);
            gradBrush.Dispose();

            gradRect = new Rectangle(rect.X, rect.Y + rect.Height / 2, rect.Width, rect.Height / 2);
            gradBrush = new LinearGradientBrush(gradRect, BackColor, gradColor, LinearGradientMode.Vertical);
            g.FillRectangle(gradBrush, gradRect);
            gradBrush.Dispose();


            /****************************** Pointer paint ***********************************/
            int centerY = rect.Y + rect.Height / 2;

            int interval = pix;			// Pixels per mainInterval.
            // One tick per 20 px plus one, forced odd so the same number of ticks lies above and
            // below the centre. A 100 px area gives 6, raised to 7.
            int countOfInterval = rect.Height / (interval) + 1;
            if (countOfInterval % 2 == 0)
                countOfInterval++;
            // Integer division snaps Value to a multiple of mainInterval (37 gives 30). In the
            // 7-tick case the range then starts three intervals lower and runs from 0 to 70
            // inclusive: eight ticks, covering the area with one to spare.
            int integerVal = Value / mainInterval;
            int actVal = integerVal * mainInterval;
            int startValue = actVal - mainInterval * (countOfInterval / 2);
            int endValue = startValue + mainInterval * countOfInterval;


            Pen darkPen = new Pen(Color.DarkGray);
            Brush textBrush = new SolidBrush(ForeColor);
            for (int t = startValue; t <= endValue; t += mainInterval)
            {
                // Higher values sit higher. Value 37 puts tick 30 14 px below the centre and tick
                // 40 6 px above it. As Value grows, all ticks move down.
                int y = centerY + (int)((double)(Value - t) / mainInterval * interval);
                g.DrawLine(darkPen, rect.Left + 9, y, rect.Left + 12, y);
                g.DrawLine(darkPen, rect.Right - 9, y, rect.Right - 12, y);

                // Draws subDivisions - 1 short minor ticks above each major tick, spaced interval
                // / subDivisions apart (2 px with the defaults).
                for (int st = 1; st < subDivisions; st++)
                {
                    int stP = y - (int)((float)interval / subDivisions * st);
                    g.DrawLine(darkPen, rect.Left + 11, stP, rect.Left + 12, stP);
                    g.DrawLine(darkPen, rect.Right - 11, stP, rect.Right - 12, stP);
                }

                // A light and a dark line make a small bevel at each side, once at the tick and
                // once half an interval below it.
                int lineY = y - 1;
                g.DrawLine(System.Drawing.SystemPens.ControlLightLight, rect.X + 1, lineY, rect.X + 5, lineY);
                g.DrawLine(System.Drawing.SystemPens.ControlDark, rect.X + 1, lineY + 1, rect.X + 5, lineY + 1);
                g.DrawLine(System.Drawing.SystemPens.ControlLightLight, rect.X + rect.Width - 1, lineY, rect.X + rect.Width - 5, lineY);
                g.DrawLine(System.Drawing.SystemPens.ControlDark, rect.X + rect.Width - 1, lineY + 1, rect.X + rect.Width - 5, lineY + 1);

                lineY = y + interval / 2 - 1;
                g.DrawLine(System.Drawing.SystemPens.ControlLightLight, rect.X + 1, lineY, rect.X + 5, lineY);
                g.DrawLine(System.Drawing.SystemPens.ControlDark, rect.X + 1, lineY + 1, rect.X + 5, lineY + 1);
                g.DrawLine(System.Drawing.SystemPens.ControlLightLight, rect.X + rect.Width - 1, lineY, rect.X + rect.Width - 5, lineY);
                g.DrawLine(System.Drawing.SystemPens.ControlDark, rect.X + rect.Width - 1, lineY + 1, rect.X + rect.Width - 5, lineY + 1);

                /****************************** Text paint ***********************************/
                float rx = rect.X + rect.Width / 2;
                float ry = y;
                string text = FormatValue(t);
                SizeF ts = g.MeasureString(text, Font);
                // Centres the FormatValue label on the tick line in both directions.
                rx -= ts.Width / 2;
                ry -= ts.Height / 2;
                g.DrawString(text, Font, textBrush, new Point((int)rx, (int)ry));
            }

            // Two triangles 5 px deep and 6 px tall point inward from both edges at the centre
            // line, where the current value sits.
            Brush infoBrush = new SolidBrush(pointerColor);
            g.FillPolygon(infoBrush, new Point[]{
							new Point(rect.X + 5, centerY),
							new Point(rect.X, centerY - 3),
							new Point(rect.X, centerY + 3)
							});

            g.FillPolygon(infoBrush, new Point[]{
							new Point(rect.X + rect.Width - 5, centerY),
							new Point(rect.X + rect.Width, centerY - 3),
							new Point(rect.X + rect.Width, centerY + 3)
							});


            g.EndContainer(cont);
        }
        #endregion

        #region Apply Configuration
        #region Value managers
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                // Only a left press sets the anchor; other buttons keep the previous one.
                startY = e.Y;
                startVal = Value;
            }
            base.OnMouseDown(e);
        }

        protected override int PointToValue(Point p)
        {
            // Moving down raises the value by mainInterval per 20 px, truncated toward zero. From
            // 37, dragging 30 px down gives 37 + 15 = 52, and dragging 30 px up gives 22. Results
            // at or beyond a limit return that limit.
            int val = startVal + (int)((-startY + p.Y) / (double)pix * mainInterval);
            if (val <= Minimum)
                return Minimum;
            if (val >= Maximum)
                return Maximum;
            return val;
        }
        #endregion
        #endregion 



        #region Properties
        protected override bool Editable
        {
            get
            {
                // Reports the control as editable to ValuePresenter in every case.
                return true;
            }
        }
        #region PointerColor
        /// <summary>
        /// Gets or sets pointer colour. Default value: Red.
        /// </summary>
        [ DefaultValue( typeof(Color), "Red" ), Description("Color of the  pointer"), Category("Appearance")]
        public Color PointerColor
        {
            get
            {
                return pointerColor;
            }
            set
            {
                if (pointerColor != value)
                {
                    pointerColor = value;
                    this.Invalidate();
                }
            }
        }
        #endregion
        #region ShowGradient
        /// <summary>
        /// Gets or sets whether control should paint smooth gradient scale background. Default value: false.
        /// </summary>
        [ DefaultValue(false), Description("Gets or sets whether control should use gradient background"), Category("Appearance")]
        public bool ShowGradient
        {
            get
            {
                return showGradient;
            }
            set
            {
                if (showGradient != value)
                {
                    showGradient = value;
                    this.Invalidate();
                }
            }
        }
        #endregion
        #endregion
    }
}
