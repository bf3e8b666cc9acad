/*
 * Draws a round dial gauge: a filled dial, an optional caption, a pointer for Value, and a tick
 * scale from Minimum to Maximum spread over TotalAngle degrees. Draw and DrawPointer map a value
 * to an angle by the same rule, so the pointer and the ticks line up: the fraction of the range
 * times totalAngle, measured from the left end of the scale. Ticks at or above DangerValue use
 * DangerColor. Every property setter invalidates only when the value really changes.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(CircularGauge))]
	public class CircularGauge : ValuePresenter
	{
		int dangerValue = 70;
		Color dialColor = Color.White;
		int largeTickFrequency = 10;
		int numberFrequency = 10;
		Color pointerColor = Color.Red;
		bool showGradient = false;
		bool showNumbers = true;
		int smallTickFrequency = 2;
		int totalAngle = 270;

		/// <summary>
		/// Half the shorter side of WorkRectangle; the tick, number and pointer radii are all
		/// fractions of it.
		/// </summary>
		private int Radius
		{
			get
			{
				Rectangle r = this.WorkRectangle;
				return Math.Min(r.Height / 2, r.Width / 2);
			}
		}

		private Point Center
		{
			get
			{
				Rectangle r = this.WorkRectangle;
				return new Point((r.Left + r.Right) / 2, (r.Bottom + r.Top) / 2);
			}
		}

		[Category("Appearance")]
		[Description("Define frequency of large ticks")]
		[DefaultValue(10)]
		public int LargeTickFrequency
		{
			get
			{
				return largeTickFrequency;
			}
			set
			{
				if (largeTickFrequency != value)
				{
					largeTickFrequency = value;
					this.Invalidate();
				}
			}
		}

		protected override Size DefaultSize
		{
			get
			{
				return new Size(168, 168);
			}
		}

		[DefaultValue(typeof(Color), "White")]
		[Category("Appearance")]
		[Description("Color of the dial")]
		public Color DialColor
		{
			get { return dialColor; }
			set
			{
				if (dialColor != value)
				{
					dialColor = value;
					this.Invalidate();
				}
			}
		}
		Color dangerColor = Color.Red;

		[Category("Appearance")]
		[DefaultValue(typeof(Color), "Red")]
		[Description("Color of the pointer")]
		public Color PointerColor
		{
			get { return pointerColor; }
			set
			{
				if (pointerColor != value)
				{
					pointerColor = value;
					this.Invalidate();
				}
			}
		}

		[Category("Appearance")]
		[DefaultValue(typeof(Color), "Red")]
		[Description("Danger color")]
		public Color DangerColor
		{
			get { return dangerColor; }
			set
			{
				if (dangerColor != value)
				{
					dangerColor = value;
					this.Invalidate();
				}
			}
		}

		[Description("Define frequency of small ticks")]
		[DefaultValue(2)]
		[Category("Appearance")]
		public int SmallTickFrequency
		{
			get
			{
				return smallTickFrequency;
			}
			set
			{
				if (smallTickFrequency != value)
				{
					smallTickFrequency = value;
					this.Invalidate();
				}
			}
		}

		[Category("Behavior")]
		[DefaultValue(70)]
		[Description("Danger Value")]
		public int DangerValue
		{
			get
			{
				return dangerValue;
			}
			set
			{
				if (dangerValue != value)
				{
					dangerValue = value;
					this.Invalidate();
				}
			}
		}

		[Description("Define frequency of numbers")]
		[Category("Appearance")]
		[DefaultValue(10)]
		public int NumberFrequency
		{
			get
			{
				return numberFrequency;
			}
			set
			{
				if (numberFrequency != value)
				{
					numberFrequency = value;
					this.Invalidate();
				}
			}
		}

		[DefaultValue(270)]
		[Category("Appearance")]
		[Description("Angle behind minimum and maximum positions")]
		public int TotalAngle
		{
			get
			{
				return totalAngle;
			}
			set
			{
				if (totalAngle != value)
				{
					totalAngle = value;
					this.Invalidate();
				}
			}
		}

		[DefaultValue(true)]
		[Description("Indicate if the control paints scale numbers")]
		[Category("Appearance")]
		public bool ShowNumbers
		{
			get
			{
				return showNumbers;
			}
			set
			{
				if (showNumbers != value)
				{
					showNumbers = value;
					this.Invalidate();
				}
			}
		}

		[DefaultValue(false)]
		[Category("Appearance")]
		[Description("Gets or sets whether control should use gradient background")]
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

		protected override void Draw(System.Drawing.Graphics g, Rectangle r)
		{
			base.Draw(g, r);

			Rectangle dial = this.WorkRectangle;
			Brush dialBrush;
			// With ShowGradient on, the dial fades from top to bottom, from
			// GraphicsUtils.ScaleColor(dialColor, 0.5f) to dialColor.
			if(ShowGradient)
				dialBrush = new System.Drawing.Drawing2D.LinearGradientBrush(dial,
					GraphicsUtils.ScaleColor(dialColor,0.5f),
					dialColor, 
					System.Drawing.Drawing2D.LinearGradientMode.Vertical);
			else
				dialBrush = new SolidBrush(dialColor);
			Pen scaleBrush = new Pen(this.ForeColor);
			Pen dangerScaleBrush = new Pen(dangerColor);
			Brush labelBrush = new SolidBrush(this.ForeColor);
			g.FillEllipse(dialBrush, dial);
			Point center = this.Center;
			// With Radius 80, tickRadius is 64 and the pointer is 51.2 px long. Ticks start at
			// backTick 44 and end at 47 or 53, and numbers are centered about 53 + Font.Height px
			// from the center.
			int tickRadius = (int)(this.Radius * 0.8f);

			// Value 35 on a 0..70 range gives 0.5, so with the default 270 the angle is 135.
			float persent = (Value - Minimum) / (float)(Maximum - Minimum);
			float angle = persent * this.totalAngle;

			// The caption is centered horizontally a little above the center.
			if (this.Text!="")
				g.DrawString(this.Text, this.Font, labelBrush,
					new Point(center.X - (int)(g.MeasureString(this.Text, this.Font).Width / 2f),
					center.Y - 15 - this.Font.Height / 2));

			// The pointer is painted before the scale, so any ticks and numbers that cross it are
			// drawn on top.
			DrawPointer(g, center, angle, tickRadius * 0.8f);

			// Main scale: for each section 
			int backTick = (int)(tickRadius * 0.7f);

			int lenLargeTick = backTick + 3; int lenSmallTick = lenLargeTick + 6;
			// The smallTickFrequency > 0 test stops a zero or negative step from looping forever.
			// Steps start at Minimum, so Maximum gets a tick only when the step lands on it
			// exactly.
			for (int i = Minimum; smallTickFrequency > 0 && i <= Maximum; i += smallTickFrequency)
			{
				persent = (i - Minimum) / (float)(Maximum - Minimum);
				float p = persent * this.totalAngle;
				// pa is the offset from the top of the dial. With totalAngle 270 it is 135 at
				// Minimum (lower left, since x = cx - sin*r and y = cy - cos*r), 0 at mid-range
				// (straight up) and -135 at Maximum (lower right), so the scale is symmetric about
				// the top.
				float pa = (this.totalAngle/2f)- p;

				double x1 = center.X - (Math.Sin(pa / 180 * Math.PI)) * backTick;
				double x2;
				double y1 = center.Y - (Math.Cos(pa / 180 * Math.PI)) * backTick;
				double y2;
				int currentTick = lenLargeTick;
				// Multiples of largeTickFrequency, counted from zero rather than from Minimum, get
				// the longer length held in lenSmallTick; a zero frequency skips the test.
				if (this.largeTickFrequency != 0 && i % this.largeTickFrequency == 0) currentTick = lenSmallTick;

				// Numbers use the same zero-based multiple test with numberFrequency and are
				// centered on their point by subtracting half of the measured text size.
				if (this.showNumbers && i % this.numberFrequency == 0)
				{
					int numberRadius = lenSmallTick + Font.Height;
					double x = center.X - (Math.Sin(pa / 180 * Math.PI)) * numberRadius;
					double y = center.Y - (Math.Cos(pa / 180 * Math.PI)) * numberRadius;
					string label = FormatValue(i);
					SizeF s = g.MeasureString(label, Font);
					x -= s.Width / 2; y -= s.Height / 2;
					g.DrawString(label,Font,labelBrush, 
						new Point((int)x,(int)y));
				}

				x2 = center.X - (Math.Sin(pa / 180 * Math.PI)) * currentTick;
				y2 = center.Y - (Math.Cos(pa / 180 * Math.PI)) * currentTick;

				PointF lowPoint = new PointF((float)x1, (float)y1);
				PointF hiPoint = new PointF((float)x2, (float)y2);
				// Ticks whose value reaches dangerValue switch to the danger pen.
				if (i < this.dangerValue)
				{
					g.DrawLine(scaleBrush, lowPoint, hiPoint);
				}
				else
				{
					g.DrawLine(dangerScaleBrush, lowPoint, hiPoint);
				}
			}
			g.Flush();
		}
		private void DrawPointer(Graphics g, Point p, float angle, float rad)
		{
			// Uses the same angle rule as the tick loop, so the pointer lines up with the tick for
			// Value. The line runs outward from the center.
			float pa = (this.totalAngle / 2f) - angle;

			double x = p.X - (Math.Sin(pa / 180 * Math.PI)) * rad;
			double y = p.Y - (Math.Cos(pa / 180 * Math.PI)) * rad;

			Point z = new Point((int)x, (int)y);
			Pen pen = new Pen(this.pointerColor);
			g.DrawLine(pen, p, z);
		}

		protected override void OnTextChanged(System.EventArgs e)
		{
			Invalidate();
			base.OnTextChanged(e);
		}
	}

	/// <summary>
	/// A minimal License subclass that holds no resources, so Dispose does nothing.
	/// </summary>
	internal class JalveVexLicense : License
	{
		#region License Members

		public override void Dispose()
		{

		}

		public override string LicenseKey
		{
			get { return string.Empty; }
		}

		#endregion
	}
}
