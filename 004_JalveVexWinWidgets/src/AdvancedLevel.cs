/*
 * Draws a capsule-shaped level gauge whose filled length follows Value. DrawBar paints it in three
 * passes over the bar rectangle from AdvancedSliderBase. CreatePath builds the rounded outline,
 * CreateColorsGradient supplies a start-middle-end color ramp at a chosen intensity, and
 * CreateTransparencyGradient lays glass-like shading across the bar's thickness. The color
 * properties feed the ramp and repaint when set, so each paint reads them fresh.
 */
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;

namespace JalveVex.Win.Widgets
{
    [ToolboxBitmap(typeof(AdvancedLevel)),
    DefaultEvent("ValueChanged"),
    DefaultProperty("Value")]
    public class AdvancedLevel : AdvancedSliderBase
    {
        /// <summary>
        /// Builds the ramp along the bar's length from StartColor through MiddleColor to EndColor,
        /// each passed through GraphicsUtils.ScaleColor with k; DrawBar passes 0.5 for the unfilled
        /// track and 1 for the filled part.
        /// </summary>
        private LinearGradientBrush CreateColorsGradient(Rectangle gradRect, float k)
        {
            Color c1 = GraphicsUtils.ScaleColor(startColor, k);
            Color c2 = GraphicsUtils.ScaleColor(middleColor, k);
            Color c3 = GraphicsUtils.ScaleColor(endColor, k);
            // At 180 degrees the brush's first color and blend position 0 sit at the right, so
            // EndColor lands right and StartColor left; at 90 degrees EndColor is at the top and
            // StartColor at the bottom, matching a vertical fill that grows upward.
            int Angle = Orientation == Orientation.Horizontal ? 180 : 90; //180 - horisontal gradient
            LinearGradientBrush gr = new LinearGradientBrush(gradRect, c3, c1, Angle);

            // Holds EndColor over the first 10%, fades to MiddleColor by 30%, holds it to 45%,
            // then fades to StartColor by 80% and holds it; this blend replaces the constructor's
            // two colors.
            ColorBlend cb = new ColorBlend(6);
            cb.Positions[0] = 0f;
            cb.Positions[1] = 0.1f;
            cb.Positions[2] = 0.3f;
            cb.Positions[3] = 0.45f;
            cb.Positions[4] = 0.8f;
            cb.Positions[5] = 1f;
            cb.Colors[0] = c3;
            cb.Colors[1] = c3;
            cb.Colors[2] = c2;
            cb.Colors[3] = c2;
            cb.Colors[4] = c1;
            cb.Colors[5] = c1;
            gr.InterpolationColors = cb;
            return gr;
        }
        /// <summary>
        /// Joins the rectangle's long sides with semicircles whose diameter is its thickness,
        /// centered on each end, so the shape reaches half the thickness past both ends; for
        /// example ir = (10, 45, 180, 10) horizontally spans x 5 to 195.
        /// </summary>
        private GraphicsPath CreatePath(Rectangle ir)
        {
            GraphicsPath path = new GraphicsPath();
            if (Orientation == Orientation.Horizontal)
            {
                path.StartFigure();
                path.AddLine(ir.X, ir.Y, ir.X + ir.Width, ir.Y);
                path.AddArc(ir.X + ir.Width - ir.Height / 2, ir.Y, ir.Height, ir.Height,
                    -90, 180);
                path.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X, ir.Y + ir.Height);
                path.AddArc(ir.X - ir.Height / 2, ir.Y, ir.Height, ir.Height, 90, 180);
                path.CloseFigure();
                return path;
            }
            else
            {
                path.StartFigure();
                path.AddLine(ir.X, ir.Y, ir.X, ir.Y + ir.Height);
                path.AddArc(ir.X, ir.Y - ir.Width / 2 + ir.Height, ir.Width, ir.Width, 0, 180);
                path.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X + ir.Width, ir.Y);
                path.AddArc(ir.X, ir.Y - ir.Width / 2, ir.Width, ir.Width, 180, 180);
                path.CloseFigure();
                return path;
            }
        }

        /// <summary>
        /// Shades across the thickness: half-opaque black at one edge, half-opaque white at a
        /// quarter, transparent at the middle, then alpha 100 black at the far edge.
        /// </summary>
        private LinearGradientBrush CreateTransparencyGradient(Rectangle gradRect)
        {
            Color darkGlassC = Color.FromArgb(128, 0, 0, 0);
            Color lightGlassC = Color.FromArgb(128, 255, 255, 255);
            Color transparentC = Color.FromArgb(0, 0, 0, 0);
            Color darkC = Color.FromArgb(100, 0, 0, 0);
            int Angle = Orientation == Orientation.Horizontal ? 90 : 0;
            LinearGradientBrush gr = new LinearGradientBrush(gradRect, darkC,
                darkGlassC, Angle);

            ColorBlend cb = new ColorBlend(4);
            cb.Positions[0] = 0f;
            cb.Positions[1] = 0.25f;
            cb.Positions[2] = 0.5f;
            cb.Positions[3] = 1f;
            cb.Colors[0] = darkGlassC;
            cb.Colors[1] = lightGlassC;
            cb.Colors[2] = transparentC;
            cb.Colors[3] = darkC;
            gr.InterpolationColors = cb;
            return gr;
        }
        protected override void DrawBar(Graphics g)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            Rectangle r = BarRectangle;
            GraphicsPath path = CreatePath(r);
            // Widening by half the thickness along the bar makes the ramp cover the rounded caps
            // that CreatePath draws beyond r.
            Rectangle gradRect = r;
            if (Orientation == Orientation.Horizontal)
            {
                gradRect.Inflate(r.Height / 2, 0);
            }
            else
            {
                gradRect.Inflate(0, r.Width / 2);
            }
            LinearGradientBrush gr = CreateColorsGradient(gradRect, 0.5f);
            g.FillPath(gr, path);

            // At Minimum only the dimmed track is drawn.
            if (Value > Minimum)
            {
                Rectangle inr = r;
                if (Orientation == Orientation.Horizontal)
                {
                    // Horizontal fill runs from the left edge to the value point; vertical fill
                    // runs from the value point to the bottom edge.
                    inr.Width = ValueToPoint(Value).X - inr.X;
                }
                else
                {
                    inr.Y = ValueToPoint(Value).Y;
                    inr.Height = r.Y + r.Height - inr.Y;
                }
                GraphicsPath inpath = CreatePath(inr);
                // Keeping the full-bar gradRect instead of inr makes the fill show the ramp slice
                // at its own position rather than a compressed full ramp.
                gr = CreateColorsGradient(gradRect, 1);
                g.FillPath(gr, inpath);
            }
            gr = CreateTransparencyGradient(gradRect);
            g.FillPath(gr, path);
            g.SmoothingMode = SmoothingMode.Default;
        }

        protected override Size DefaultSize
        {
            get
            {
                return new Size(200, 100);
            }
        }
        private Color endColor = Color.Red;
        [Category("Appearance"),
        DefaultValue(typeof(Color), "Red"),
        Description("End gauge color")]
        public Color EndColor
        {
            get { return endColor; }
            set
            {
                endColor = value;
                Invalidate();
            }
        }
        private Color middleColor = Color.Yellow;
        [Category("Appearance"),
        DefaultValue(typeof(Color), "Yellow"),
        Description("Middle gauge color")]
        public Color MiddleColor
        {
            get { return middleColor; }
            set
            {
                middleColor = value;
                Invalidate();
            }
        }
        private Color startColor = Color.Lime;
        [Category("Appearance"),
        DefaultValue(typeof(Color), "Lime"),
        Description("Start gauge color")]
        public Color StartColor
        {
            get { return startColor; }
            set
            {
                startColor = value;
                Invalidate();
            }
        }
    }
}
