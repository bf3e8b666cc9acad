/*
 * Paints a thermometer-style bar for the slider base: a capsule-shaped tank, a liquid fill
 * covering the bar from its start up to the current value, and a translucent shading gradient over
 * the whole tank. DrawBar builds both outlines with CreatePath, taking the bar rectangle,
 * orientation and value position from the base class. Each colour setter repaints only when the
 * colour actually changes.
 */
using System.Drawing.Design;
using JalveVex.Win.Widgets;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
    [ToolboxBitmap(typeof (AdvancedThermometer))]
    [DefaultProperty("Value")]
    [DefaultEvent("ValueChanged")]
    public class AdvancedThermometer : global::JalveVex.Win.Widgets.AdvancedSliderBase
    {
        private Color liquidColor = Color.Red;

        [Category("Appearance")]
        [Description("Color of the liquid")]
        [DefaultValue(typeof (Color), "Red")]
        public Color LiquidColor
        {
            get { return liquidColor; }
            set
            {
                if (value != liquidColor)
                {
                    liquidColor = value;
                    Invalidate();
                }
            }
        }

        #region Tank Rendering

        private Color tankColor = Color.Gainsboro;

        [DefaultValue(typeof (Color), "Gainsboro")]
        [Description("Color of the tank")]
        [Category("Appearance")]
        public Color TankColor
        {
            get { return tankColor; }
            set
            {
                if (value != tankColor)
                {
                    tankColor = value;
                    Invalidate();
                }
            }
        }

        #endregion

        protected override Size DefaultSize
        {
            get { return new Size(192, 100); }
        }



        #region Path Creation
        /// <summary>
        /// Builds a capsule outline around ir. The two long edges follow the rectangle, and each
        /// short end gets a half-circle whose diameter is the bar's thickness, centred on that end,
        /// so the caps stick out by half the thickness. For a horizontal ir of (10, 0, 100, 20),
        /// the right arc spans x 100 to 120 and the left arc x 0 to 20, giving an outline from x 0
        /// to 120.
        /// </summary>
        private GraphicsPath CreatePath(Rectangle ir)
        {
            GraphicsPath gp = new GraphicsPath();

            if (Orientation == Orientation.Horizontal)
            {
                gp.StartFigure();
                gp.AddLine(ir.X, ir.Y, ir.X + ir.Width, ir.Y);
                gp.AddArc(ir.X + ir.Width - ir.Height/2, ir.Y, ir.Height, ir.Height, -90,
                          180);
                gp.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X, ir.Y + ir.Height);
                gp.AddArc(ir.X - ir.Height/2, ir.Y, ir.Height, ir.Height, 90, 180);
                gp.CloseFigure();
                return gp;
            }
            else
            {
                // The vertical case is the same shape turned, with the caps centred on the top and
                // bottom edges and a diameter equal to the width.
                gp.StartFigure();
                gp.AddLine(ir.X, ir.Y, ir.X, ir.Y + ir.Height);
                gp.AddArc(ir.X, ir.Y - ir.Width/2 + ir.Height, ir.Width, ir.Width, 0, 180);
                gp.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X + ir.Width, ir.Y);
                gp.AddArc(ir.X, ir.Y - ir.Width/2, ir.Width, ir.Width, 180, 180);
                gp.CloseFigure();
                return gp;
            }
        }

        #endregion



        #region Drawing

        private LinearGradientBrush CreateTransparencyGradient(Rectangle gradRect)
        {
            // create gradient rectangle with 4 colors and specified positions

            Color color1 = Color.FromArgb(128, 0, 0, 0);
            Color color2 = Color.FromArgb(128, 255, 255, 255);
            Color color3 = Color.FromArgb(0, 0, 0, 0);
            Color color4 = Color.FromArgb(100, 0, 0, 0);

            // Horizontal bars shade across their height (90 degrees, top to bottom) and vertical
            // bars across their width, so the highlight streak runs along the length of the tank.
            int gradAngle = Orientation == Orientation.Horizontal ? 90 : 0;

            LinearGradientBrush lgb = new LinearGradientBrush(gradRect, color4, color1, gradAngle);

            // create colorblend that describes how to fill the gradient rectangle
            ColorBlend cb = new ColorBlend(4);
            // The blend is dark at one edge, has a white highlight a quarter of the way in, is
            // fully clear at the middle and turns dark again at the far edge.
            cb.Positions[0] = 0.0F; // set where each color begins
            cb.Positions[1] = 0.25F;
            cb.Positions[2] = 0.5F;
            cb.Positions[3] = 1.0F;

            cb.Colors[0] = Color.FromArgb(128, 0, 0, 0); // specify the colors
            cb.Colors[1] = Color.FromArgb(128, 255, 255, 255);
            cb.Colors[2] = Color.FromArgb(0, 0, 0, 0);
            cb.Colors[3] = Color.FromArgb(100, 0, 0, 0);


            lgb.InterpolationColors = cb; // assign the colorblend to
            // the gradient rectangle

            return lgb;
        }

        protected override void DrawBar(Graphics g)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;

            Rectangle barRect = BarRectangle;
            GraphicsPath gpMask = CreatePath(barRect);

            // The gradient rectangle is stretched by half the thickness at each end so it also
            // covers the rounded caps that CreatePath adds outside barRect.
            Rectangle irect = barRect;

            if (Orientation == Orientation.Horizontal)
            {
                irect.Inflate(barRect.Height/2, 0);
            }
            else
            {
                irect.Inflate(0, barRect.Width/2);
            }

            Brush br = new SolidBrush(tankColor);
            g.FillPath(br, gpMask);

            // At the minimum no liquid is drawn at all; above it, the liquid rectangle is cut from
            // barRect at the pixel position ValueToPoint gives for Value.
            if (Value > Minimum)
            {
                Rectangle irect2 = barRect;

                if (Orientation == Orientation.Horizontal)
                {
                    // Horizontal liquid grows rightwards from the bar's left edge.
                    irect2.Width = ValueToPoint(Value).X - irect2.X;
                }
                else
                {
                    // Vertical liquid is anchored at the bottom: its top moves to the value point,
                    // and its height runs down to the bar's bottom edge.
                    irect2.Y = ValueToPoint(Value).Y;
                    irect2.Height = barRect.Y + barRect.Height - irect2.Y;
                }

                // Passing the cut rectangle through CreatePath gives the liquid rounded caps as
                // well.
                GraphicsPath gpMask2 = CreatePath(irect2);

                br = new SolidBrush(liquidColor);
                g.FillPath(br, gpMask2);
            }


            // The shading is painted last over the full tank outline, so it lies on top of both
            // tank and liquid.
            br = CreateTransparencyGradient(irect);
            g.FillPath(br, gpMask);

            // Smoothing is put back so later drawing on the same Graphics is not antialiased.
            g.SmoothingMode = SmoothingMode.Default;
        }

        #endregion
    }
}
