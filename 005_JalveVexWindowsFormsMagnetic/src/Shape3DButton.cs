/*
 * Draws a shape button whose pressed state fills an inner copy of the shape, inset by BorderWidth
 * on every side, on top of the full shape, and nudges the caption 2 pixels down and right. OnPaint
 * draws before calling the base, and changing BorderWidth repaints and raises BorderWidthChanged.
 */
namespace JalveVex.Windows.Forms.Magnetic {
	using System;
	using System.ComponentModel;
	using System.Drawing;
	using System.Drawing.Drawing2D;
	using System.Windows.Forms;

	[ToolboxBitmap(typeof(Shape3DButton))]
	public class Shape3DButton : ShapeButtonBase {
		public Shape3DButton() {
		}


		[Description("Occurs when the BorderWidth property changed")]
		[Category("Property Changed")]
		public event EventHandler BorderWidthChanged;
		[DefaultValue(5)]
		[Description("Width of button's border in pressed state")]
		[Category("Appearance")]
		public int BorderWidth {
            get {
                return this.borderWidth;
            }
            set {
                if (borderWidth != value) {
                    borderWidth = value;
                    Invalidate();
                    OnBorderWidthChanged(new EventArgs());
                }
            }
		}


		protected void Draw(Graphics g, Rectangle r) {
			Rectangle r1 = DisplayRectangle;
			--r1.Width; --r1.Height;
			Rectangle r2 = r1;
			r2.X += borderWidth; r2.Y += borderWidth;
			// The border is subtracted twice from each size because it is removed on both sides;
			// e.g. r1 (0,0,99,39) with BorderWidth 5 gives r2 (5,5,89,29).
			r2.Width -= borderWidth * 2; r2.Height -= borderWidth * 2;
			GraphicsContainer state = g.BeginContainer();
			g.SmoothingMode = SmoothingMode.AntiAlias;
			if (FlatStyle != FlatStyle3D.Flat || Pressed || Highlighted) {
				Painter.FillShapeButton(g, r1, FaceStyle, Shape, GetColor(), false);
                Painter.DrawShape(g, r1, Shape, GetBorderColor());
			}
            // When pressed, the block above has already filled r1, so the inner fill lands on top
            // of it and the outer outline is stroked again over both.
            if (Pressed)
            {
                Painter.FillShapeButton(g, r2, FaceStyle, Shape, GetColor(), true);
                Painter.DrawShape(g, r1, Shape, GetBorderColor());
            }
			g.EndContainer(state);
			// This shift happens after EndContainer and affects only the caption, so the inner
			// face itself does not move.
			if (Pressed) {
				r2.X += 2; r2.Y += 2;
			}
			DrawCaption(g, r2);
			if (FlatStyle == FlatStyle3D.Flat) {
				DrawSelect(g);
			}
		}


        protected virtual void OnBorderWidthChanged(EventArgs e) {
            if (BorderWidthChanged != null) {
                BorderWidthChanged(this, e);
            }
        }


        protected override void OnPaint(PaintEventArgs pe) {
            Draw(pe.Graphics, pe.ClipRectangle);
            base.OnPaint(pe);
        }


        private int borderWidth = 5;
	}
}
