/*
 * Lets a property grid show a small preview beside a ShapeKinds value. It reports that painting is
 * supported, fills the preview box black, insets it one pixel per side so a black frame remains,
 * and fills in yellow the shape ShapeGenerator builds for that value.
 */
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.ComponentModel;


namespace JalveVex.Win.Widgets
{
    internal class ShapeEditor : UITypeEditor
    {
        public override bool GetPaintValueSupported(ITypeDescriptorContext context)
        {
            return true;
        }

        public override void PaintValue(PaintValueEventArgs e)
        {
            Rectangle bounds = e.Bounds;
            e.Graphics.FillRectangle(Brushes.Black, bounds);

            bounds.X += 1;
            bounds.Y += 1;
            bounds.Width -= 2;
            bounds.Height -= 2;

            ShapeKinds sk = (ShapeKinds) e.Value;

            GraphicsPath gp = ShapeGenerator.GenerateShape(sk, bounds);
            e.Graphics.FillPath(Brushes.Yellow, gp);
        }
    }
}
