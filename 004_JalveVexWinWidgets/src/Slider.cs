/*
 * A horizontal slider: a thin track near the bottom of WorkRectangle, filled with a gradient up to
 * Value, with a thumb at that position and ticks and numbers above it. TrackRectangle is the one
 * source of geometry shared by Draw, which maps a value to an x position, and PointToValue, which
 * maps an x position back to a value. Property setters invalidate only when the value actually
 * changes. The constructor makes the control selectable, and Editable returns true.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(Slider))]
	[DefaultEvent("ValueChanged")]
	[DefaultProperty("Value")]
	public class Slider : ValuePresenter
	{
		Color endColor = Color.Red;
		Color inactiveLedColor = Color.Green;
		int indent = 10;
		int largeTickFrequency = 20;
		bool showNumbers = true;
		bool showTicks = true;
		Bitmap sliderImage = null;
		int smallTickFrequency = 5;
		Color startColor = Color.Yellow;

		protected override System.Drawing.Size DefaultSize
		{
			get
			{
				return new Size(192, 64);
			}
		}

		/// <summary>
		/// Marks this ValuePresenter as editable to its base class.
		/// </summary>
		protected override bool Editable
		{
			get
			{
				return true;
			}
		}
		Color activeLedColor = Color.LightGreen;

		[Category("Appearance")]
		[Description("Active led color")]
		[DefaultValue(typeof(Color), "LightGreen")]
		public Color ActiveLedColor
		{
			get { return activeLedColor; }
			set
			{
				if (value != activeLedColor)
				{
					activeLedColor = value;
					this.Invalidate();
				}
			}
		}

		[Description("Indicate if the control paints dial numbers")]
		[Category("Appearance")]
		[DefaultValue(true)]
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

		[DefaultValue(true)]
		[Category("Appearance")]
		[Description("Indicate if the control paints dial ticks")]
		public bool ShowTicks
		{
			get
			{
				return showTicks;
			}
			set
			{
				if (showTicks != value)
				{
					showTicks = value;
					this.Invalidate();
				}
			}
		}

		[DefaultValue(10)]
		[Category("Appearance")]
		[Description("Left and Right Indent")]
		public int Indent
		{
			get
			{
				return indent;
			}
			set
			{
				if (indent != value)
				{
					indent = value;
					this.Invalidate();
				}
			}
		}

		[Description("Define frequency of small ticks")]
		[Category("Appearance")]
		[DefaultValue(5)]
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

		[Description("Define frequency of large ticks")]
		[Category("Appearance")]
		[DefaultValue(20)]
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

		[Category("Appearance")]
		[DefaultValue(typeof(Color), "Yellow")]
		[Description("Start gradient color")]
		public Color StartColor
		{
			get { return startColor; }
			set
			{
				if (startColor != value)
				{
					startColor = value;
					this.Invalidate();
				}
			}
		}

		[Description("End gradient color")]
		[DefaultValue(typeof(Color), "Red")]
		[Category("Appearance")]
		public Color EndColor
		{
			get { return endColor; }
			set
			{
				if (endColor != value)
				{
					endColor = value;
					this.Invalidate();
				}
			}
		}

		[Category("Appearance")]
		[DefaultValue(typeof(Color), "Green")]
		[Description("Inactive led color")]
		public Color InactiveLedColor
		{
			get { return inactiveLedColor; }
			set
			{
				if (inactiveLedColor != value)
				{
					inactiveLedColor = value;
					this.Invalidate();
				}
			}
		}

		[Category("Appearance")]
		[DefaultValue(null)]
		[Description("Shape of the slider")]
		public Bitmap SliderImage
		{
			get
			{
				return sliderImage;
			}
			set
			{
				if (sliderImage != value)
				{
					sliderImage = value;
					// MakeTransparent changes the assigned bitmap itself: every pixel with the
					// bottom-right pixel's color becomes transparent, so the thumb's background
					// drops out.
					if (sliderImage != null)
						sliderImage.MakeTransparent(sliderImage.GetPixel(
							sliderImage.Width - 1, sliderImage.Height - 1));
					this.Invalidate();
				}
			}
		}

		/// <summary>
		/// Only X counts. Points left or right of the track clamp to Minimum or Maximum; inside,
		/// the fraction is truncated. For example, track X 10, width 100, range 0..50 and p.X 60
		/// give 0.5 and a value of 25.
		/// </summary>
		protected override int PointToValue(Point p)
		{
			Rectangle r = TrackRectangle;
			if (p.X <= r.Left) return Minimum;
			if (p.X >= r.Right) return Maximum;
			float perc = (p.X - r.X) / (float)(r.Width);
			return (int)(perc * (Maximum - Minimum)) + Minimum;
		}

		private Rectangle TrackRectangle
		{
			get
			{
				Rectangle r = WorkRectangle;
				// A strip 5 px high whose top is 15 px above the bottom of the work area, inset by
				// Indent on each side. With the default Indent of 10 and a 172 px wide work area,
				// it is 152 px long.
				return new Rectangle(r.X + this.Indent, r.Bottom - 15, r.Width - this.Indent * 2, 5);
			}
		}

		#region hidden properties
		/// <summary>
		/// This property is not relevant for this class.
		/// </summary>
		[Browsable(false)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				base.Text = value;
			}
		}
		#endregion hidden properties

		#region construction
		public Slider()
		{
			// Selectable lets the slider receive focus.
			SetStyle(ControlStyles.Selectable, true);
		}
		#endregion construction

		#region paint
		/// <summary>
		/// Dial painting.
		/// </summary>
		protected override void Draw(System.Drawing.Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			Rectangle track = TrackRectangle;
			// DrawRectangle covers Width + 1 pixels, so moving ext one pixel left and up and
			// widening it by one puts the outline one pixel outside every edge of the track.
			Rectangle ext = track;
			ext.X -= 1;
			ext.Y -= 1;
			ext.Width += 1;
			ext.Height += 1;
			g.DrawRectangle(new Pen(this.ForeColor), ext);

			// The same linear map as PointToValue, run in reverse: Value 25 of 0..50 on a 100 px
			// track gives pos 50.
			float perc = (Value - Minimum) / (float)(Maximum - Minimum);

			int pos = (int)(perc * track.Width);
			Point p = new Point(track.X + pos, track.Y + track.Height / 2);

			// The gradient brush spans the whole track while only pos pixels are filled, so each x
			// keeps a fixed color between StartColor and EndColor. The rest of the track is filled
			// black.
			g.FillRectangle(new System.Drawing.Drawing2D.LinearGradientBrush(
				track, startColor, endColor, System.Drawing.Drawing2D.LinearGradientMode.Horizontal), track.X, track.Y, pos, track.Height);
			g.FillRectangle(Brushes.Black, track.X + pos, track.Y, track.Width - pos, track.Height);
			DrawSlider(g, p);
			if (showTicks)
			{
				// Ticks step from Minimum by smallTickFrequency and grow upward from 10 px above
				// the track. Multiples of largeTickFrequency (counted from zero) are 7 px long
				// and, with ShowNumbers on, get a label centered 30 px above the track top; all
				// other ticks are 3 px.
				for (int i = Minimum; i <= Maximum; i += smallTickFrequency)
				{
					perc = (i - Minimum) / (float)(Maximum - Minimum);
					int x = track.X + (int)(perc * track.Width);
					int len = 3;
					if (i % largeTickFrequency == 0) len = 7;
					if (showNumbers && i % largeTickFrequency == 0)
					{
						float xn = x; float yn = track.Top - 30;
						string label = this.FormatValue(i);
						SizeF s = g.MeasureString(label, this.Font);
						xn -= s.Width / 2; yn -= s.Height / 2;
						g.DrawString(label, Font, new SolidBrush(ForeColor),
							new Point((int)xn, (int)yn));
					}
					g.DrawLine(new Pen(this.ForeColor), x, track.Top - 10, x, track.Top - 10 - len);
				}
			}
		}
		/// <summary>
		/// Without SliderImage, the thumb is a raised, gradient-filled 10 x 20 block centered on p,
		/// with a 4 x 14 LED inside. The LED uses activeLedColor while the control holds mouse
		/// capture. A custom image is centered on p at its own size.
		/// </summary>
		void DrawSlider(Graphics g, Point p)
		{
			Brush b;
			if (sliderImage == null)
			{
				Rectangle r = new Rectangle(p.X - 5, p.Y - 10, 10, 20);
				g.FillRectangle(new System.Drawing.Drawing2D.LinearGradientBrush(r, Color.White, Color.Gray, 45), r);
				GraphicsUtils.DrawBevel(g, r, BevelStyle.Raised);
				if (Capture)
					b = new SolidBrush(activeLedColor);
				else
					b = new SolidBrush(inactiveLedColor);
				Rectangle inner = r;
				inner.Inflate(-3, -3);
				g.FillRectangle(b, inner);
			}
			else
			{
				Rectangle r = new Rectangle(p.X - sliderImage.Width / 2, p.Y - sliderImage.Height / 2, sliderImage.Width, sliderImage.Height);
				g.DrawImage(sliderImage, r);
			}
		}
		#endregion paint

		#region event handling
		/// <summary>
		/// Text is hidden and not drawn by this control, but a change still triggers a repaint
		/// before the base raises TextChanged.
		/// </summary>
		protected override void OnTextChanged(System.EventArgs e)
		{
			Invalidate();
			base.OnTextChanged(e);
		}
		#endregion
	}
}
