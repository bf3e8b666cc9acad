/*
 * Draws a shape button that, while pressed, fills its shape dim grey and paints the face inside it
 * shifted right and down by PushDepth, clipped to the shape. OnPaint lets the base paint first and
 * then calls Draw, and changing PushDepth repaints and raises PushDepthChanged.
 */
namespace JalveVex.Windows.Forms.Magnetic {
	using System;
	using System.ComponentModel;
	using System.Drawing;
    using System.Drawing.Drawing2D;
	using System.Windows.Forms;

	[ToolboxBitmap(typeof(Push3DButton))]
	public class Push3DButton : ShapeButtonBase {
		public Push3DButton() {
		}


		[Description("Occurs when the PushDepth property changed")]
		[Category("Property Changed")]
		public event EventHandler PushDepthChanged;
		[DefaultValue(5)]
		[Description("Width of button's border in pressed state")]
		[Category("Appearance")]
		public int PushDepth {
			get {
				return this.pushDepth;
			}
			set {
				if (pushDepth != value) {
					pushDepth = value;
                    Invalidate();
					OnPushDepthChanged(new EventArgs());
				}
			}
        }


		protected void Draw(Graphics g, Rectangle r) {
			Rectangle r1 = DisplayRectangle;
			// Shrinking by one keeps the right and bottom edges of the shape on the last pixel
			// inside the display area rather than one past it.
			--r1.Width; --r1.Height;
			GraphicsContainer state = g.BeginContainer();
			g.SmoothingMode = SmoothingMode.AntiAlias;
			if (FlatStyle != FlatStyle3D.Flat || Pressed || Highlighted) {
                if (!Pressed) {
                    Painter.FillShapeButton(g, r1, FaceStyle, Shape, GetColor(), false);
                    Painter.DrawShape(g, r1, Shape, GetBorderColor());
                }
                else {
                    Painter.FillShape(g, r1, Shape, System.Drawing.Brushes.DimGray);
                    GraphicsPath gp = ShapeGenerator.GenerateShape(Shape, r1);
                    // Clipping to the unshifted shape hides the part of the offset face that would
                    // stick out past the outline; e.g. PushDepth 5 on (0,0,99,49) draws the face
                    // at (5,5,99,49), leaving a grey band along the top and left.
                    g.SetClip(gp);
                    r1.X += pushDepth;
                    r1.Y += pushDepth;
                    Painter.FillShapeButton(g, r1, FaceStyle, Shape, GetColor(), false);
					Painter.DrawShape(g, r1, Shape, GetBorderColor());
				}
			}
			// Ending the container restores the earlier clip and smoothing mode, so the caption is
			// not clipped, yet it still uses the shifted r1 and moves with the face.
			g.EndContainer(state);
			DrawCaption(g, r1);
			if (FlatStyle == FlatStyle3D.Flat) {
				DrawSelect(g);
			}
		}


        protected override void OnPaint(PaintEventArgs pe) {
            base.OnPaint(pe);
            Draw(pe.Graphics, pe.ClipRectangle);
        }


        protected virtual void OnPushDepthChanged(EventArgs e) {
            if (PushDepthChanged != null) {
                PushDepthChanged(this, e);
            }
        }


        private int pushDepth = 5;
	}
}
