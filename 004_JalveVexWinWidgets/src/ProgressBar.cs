/*
 * Horizontal progress bar that fills a black work area with a StartColor-to-EndColor gradient. The
 * filled share matches where Value sits between Minimum and Maximum, inherited from
 * ValuePresenter. With Smooth off it draws one gradient bar. With Smooth on it draws a row of
 * blocks separated by one-pixel gaps. BackColor, BackgroundImage, Font, ForeColor and Text are
 * hidden from the designer and the code editor.
 */
using System.Drawing;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Sept 2006, May 2007 
	/// Plain progress bar.
	/// </summary>
	[ToolboxBitmap(typeof(ProgressBar)), DefaultProperty("Value")]
    public class ProgressBar : ValuePresenter
	{
		#region Fields
		private Color endColor = Color.LightBlue;

		private bool smooth = false;
		private Color startColor = Color.DarkBlue;
		#endregion 
        #region Properties
		#region EndColor
		/// <summary>
		/// Gets or sets terminal color of the gradient indicator.
		/// Default value: LightBlue.
		/// </summary>
		[DefaultValue(typeof (Color), "DarkBlue"), Category("Appearance"), Description("End gradient color")]
		public Color EndColor
		{
			get
			{
				return endColor;
			}
			set
			{
				if (endColor != value)
				{
					endColor = value;
					this.Invalidate();
				}
			}
		}
		#endregion
		#region Smooth
		/// <summary>
		/// Smooth indicator visualization style. Default value is false.
		/// </summary>
		[ DefaultValue(false), Description("Smooth indicator visualization style."), Category("Appearance")]
		public bool Smooth
		{
			get
			{
				return smooth; 
			}
			set
			{
				if (smooth != value)
				{
					smooth = value;
					this.Invalidate();
				}
			}
		}
		#endregion
		#region StartColor
		/// <summary> 
		/// Gets or sets origin color of the gradient indicator.
		/// Default value: DarkBlue. 
		/// </summary>
		[DefaultValue( typeof(Color), "DarkBlue"), Description("Start gradient color"), Category("Appearance")]
		public Color StartColor
		{
			get
			{
				return startColor;
			}
			set
			{
				if (startColor != value)
				{
					startColor = value;
					this.Invalidate();
				}
			}
		}

		#endregion
        #endregion

		#region Overrides
		[EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
		public override Color BackColor
		{
			get
			{
				return base.BackColor;
			}
			set
			{
				base.BackColor = value;
			}
		}

		[Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
		public override Image BackgroundImage
		{
			get
			{
				return base.BackgroundImage;
			}
			set
			{
				base.BackgroundImage = value;
			}
		}

		protected override System.Drawing.Size DefaultSize
		{
			get
			{
				return new System.Drawing.Size(128, 16);
			}
		}

		[Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
		public override Font Font
		{
			get
			{
				return base.Font;
			}
			set
			{
				base.Font = value;
			}
		}
		[EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
		public override Color ForeColor
		{
			get
			{
				return base.ForeColor;
			}
			set
			{
				base.ForeColor = value;
			}
		}

		[Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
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

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw (g, r);
			Rectangle wr = WorkRectangle;
			// Fraction of the range covered. For example, Minimum 0, Maximum 100, Value 25 and a
			// 128 px work area give 0.25 and a fill 32 px wide.
			float tick = (float)(Value - Minimum) / (Maximum - Minimum);
			int newWidth = (int)(tick * wr.Width);

			g.FillRectangle(Brushes.Black, wr);

			// Create fade effect
			Rectangle fadeRectangle = WorkRectangle;
			// The brush spans the whole work area plus one pixel on each side, so the colour at a
			// given x depends only on position. A short bar shows just the start of the gradient.
			fadeRectangle.Inflate(1, 1);
			Brush fadeBrush = new System.Drawing.Drawing2D.LinearGradientBrush(fadeRectangle, startColor, endColor, System.Drawing.Drawing2D.LinearGradientMode.Horizontal);

			if (!smooth)
			{
				// Painting filled gradient... 
				if (Value > Minimum)
				{
					Rectangle fillRectangle = wr;
					fillRectangle.Width = newWidth;
					g.FillRectangle(fadeBrush, fillRectangle);
				}
			}
			else	// Smooth values animation...
			{
				// Blocks are Height - 1 wide and repeat every Height pixels. A block is drawn
				// while its middle (x plus half a step) does not pass newWidth. With Height 16 and
				// newWidth 32, blocks start at 0 and 16, and 32 stops because 32 + 8 exceeds 32.
				int deltaX = wr.Height - 1;
				for (int x = 0; x + (deltaX + 1) / 2 <= newWidth; x += deltaX + 1)
				{
					int delta = x + deltaX;
					// Keeps the last block from running past the right edge.
					if (delta > wr.Width)
						delta = wr.Width;
					
					Rectangle rt = new Rectangle(wr.Left + x, wr.Top, delta - x, wr.Height);
					g.FillRectangle(fadeBrush, rt);
				}
			}
			g.Flush();
		}

		#endregion
	}
}
