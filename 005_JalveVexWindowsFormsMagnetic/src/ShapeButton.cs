/*
 * Draws a plain shape button over the display area, shrunk by one pixel, skips the shape in Flat
 * style unless highlighted, then draws the caption and, in Flat style, the selection.
 */
namespace JalveVex.Windows.Forms.Magnetic {	
    using System.Drawing;
    using System.Windows.Forms;

	[ToolboxBitmap(typeof(ShapeButton))]
    public class ShapeButton : ShapeButtonBase {
        public ShapeButton() {
        }

        private void DrawFace(Graphics g) {
            Rectangle r = DisplayRectangle;
            --r.Width; --r.Height;
            if (FlatStyle != FlatStyle3D.Flat || Highlighted) {
                DrawShape(g, r, true);
            }
            DrawCaption(g, r);
            if (FlatStyle == FlatStyle3D.Flat) {
                DrawSelect(g);
            }
        }


        protected override void OnPaint(PaintEventArgs pe) {
            DrawFace(pe.Graphics);
            base.OnPaint(pe);
        }
    }
}
