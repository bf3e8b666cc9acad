/*
 * Draws a round compass dial whose needle turns once across the range from Minimum to Maximum,
 * starting at north and going clockwise. Draw lets the base paint first, then fills the dial
 * inside WorkRectangle and writes Text above the centre. It then places the eight direction
 * letters on a circle at 70% of the radius and calls DrawPointer with a length of 80%. Center and
 * Radius are recomputed from WorkRectangle on every use, and each property setter repaints only on
 * a change.
 */
using System;
using System.Drawing;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(Compas))]
	public class Compas : ValuePresenter
	{
		#region Members

		private Color	dialColor = Color.White,
						pointerColor1 = Color.Red,
						pointerColor2 = Color.Blue;
		private bool		showGradient = false;
		#endregion

		#region Overrides

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);

			Brush	bkBrush;
			Rectangle rect = WorkRectangle;
			// The gradient runs top to bottom, from half-brightness dial colour to the dial
			// colour.
			if(ShowGradient)
				bkBrush = new System.Drawing.Drawing2D.LinearGradientBrush(rect, GraphicsUtils.ScaleColor(dialColor, 0.5f), dialColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical);
			else
				bkBrush = new SolidBrush(dialColor);

			g.FillEllipse(bkBrush, rect);

			Point	center = Center;
			int		radius = Radius;

			// This is the fraction of the range: Minimum 0, Maximum 100 and Value 25 give 0.25 and
			// an angle of 90°. The float cast makes this a floating division, so Maximum equal to
			// Minimum yields NaN or infinity instead of an exception.
			float			valueF = (float)(Value - Minimum) / (Maximum - Minimum);
			float			angle = valueF * 360;
			Brush	fgBrush = new SolidBrush(ForeColor);

			// The caption is centred horizontally, with its middle 15 pixels above the dial
			// centre.
			if(Text != "")
				g.DrawString(Text, Font, fgBrush, 
					new Point(center.X - (int)(g.MeasureString(Text, Font).Width / 2), center.Y - 15 - Font.Height / 2));

			string[]			dirS = new string[]{"N", "NW", "W", "SW", "S", "SE", "E", "NE"};
			int					delta = (int)(Radius * 0.7f);

			for(int i = 0; i < 8; ++i)
			{
				// Labels step by 45° counter-clockwise from north. With i = 0, N goes to (cx, cy −
				// delta); with i = 2, W goes to (cx − delta, cy), matching the order of dirS.
				double		ang = (Math.PI / 4) * i;
				double		x = center.X - Math.Sin(ang) * delta,
							y = center.Y - Math.Cos(ang) * delta;
				string		t = dirS[i];
				SizeF		sf = g.MeasureString(t, Font);
				// Subtracting half the measured size centres each label on its computed point.
				x -= sf.Width / 2;
				y -= sf.Height / 2;
				g.DrawString(t, Font, fgBrush, new Point((int)x, (int)y));
			}

			DrawPointer(g, center, angle, Radius * 0.8f);
			g.Flush();
		}

		/// <summary>
		/// Draws a two-coloured needle as two triangles that share a base through p. With baseA =
		/// 180 − angle, the PointerColor1 tip lies at baseA + 180° and the pointerColor2 tail at
		/// baseA, both rad from p. The base ends lie 8 pixels to either side, at ±90°. For angle 0
		/// the tip lands at (p.X, p.Y − rad), straight up; for angle 90 it lands at (p.X + rad,
		/// p.Y), where E is drawn.
		/// </summary>
		private void DrawPointer(Graphics g, Point p, float angle, float rad)
		{
			/*		               angle-5 angle+5
			 *                       A1       A3
			 *                              A2
			 *                    p !               
			 */
			float			baseA = 180 - angle;
			double 			baseDist = 8;

			double			x1 = p.X - Math.Sin(baseA / 180 * Math.PI) * rad,
							y1 = p.Y - Math.Cos(baseA / 180 * Math.PI) * rad;
			double			x3 = p.X - Math.Sin((baseA / 180 + 1) * Math.PI) * rad,
							y3 = p.Y - Math.Cos((baseA / 180 + 1) * Math.PI) * rad;
			double			x2 = p.X - Math.Sin((baseA / 180 + 0.5) * Math.PI) * baseDist,
							y2 = p.Y - Math.Cos((baseA / 180 + 0.5) * Math.PI) * baseDist;
			double			x4 = p.X - Math.Sin((baseA / 180 - 0.5) * Math.PI) * baseDist,
							y4 = p.Y - Math.Cos((baseA / 180 - 0.5) * Math.PI) * baseDist;

			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

			g.FillPolygon(new SolidBrush(pointerColor2), 
				new Point[]{new Point((int)x1, (int)y1), new Point((int)x2, (int)y2), new Point((int)x4, (int)y4)});
			g.FillPolygon(new SolidBrush(PointerColor1), 
				new Point[]{new Point((int)x3, (int)y3), new Point((int)x2, (int)y2), new Point((int)x4, (int)y4)});

			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
		}

		protected override void OnTextChanged(EventArgs e)
		{
			// Text is painted inside the dial, so a change must trigger a repaint.
			Invalidate();
			base.OnTextChanged(e);
		}
		#endregion

		#region Public Properties

		private Point Center
		{
			get
			{
				Rectangle	r = WorkRectangle;
				return new Point((r.Left + r.Right) / 2, (r.Bottom + r.Top) / 2);
			}
		}

		protected override Size DefaultSize
		{
			get
			{
				return new Size(168, 168);
			}
		}

		[Category("Appearance")]
		[Description("Color of the dial")]
		[DefaultValue(typeof(Color), "White")]
		public Color DialColor
		{
			get	{ return dialColor;}
			set	{	if(dialColor != value)
					{
						dialColor = value;
						Invalidate();
					}
				}
		}

	
		[DefaultValue(typeof(Color), "Red")]
		[Category("Appearance")]
		[Description("Color of the pointer")]
		public Color PointerColor1
		{
			get	{ return pointerColor1;}
			set	{	if(pointerColor1 != value)
					{
						pointerColor1 = value;
						Invalidate();
					}
				}
		}

		[Category("Appearance")]
		[Description("Color of the pointer")]
		[DefaultValue(typeof(Color), "Blue")]
		public Color PointerColor2
		{
			get	{ return pointerColor2;}
			set	{	if(pointerColor2 != value)
					{
						pointerColor2 = value;
						Invalidate();
					}
				}
		}

		/// <summary>
		/// Half the shorter side of WorkRectangle, so label and needle distances stay inside the
		/// dial along its narrower axis.
		/// </summary>
		private int Radius
		{
			get
			{
				Rectangle	r = WorkRectangle;
				return Math.Min(r.Height / 2, r.Width / 2);
			}
		}

		
		[Category("Appearance")]
		[Description("Gets or sets whether control should use gradient background")]
		[DefaultValue(false)]
		public bool ShowGradient
		{
			get { return showGradient;}
			set { if(showGradient != value) 
				{
					showGradient = value;
					Invalidate();
				}
			}
		}
		#endregion
		
	}
}
