/*
 * Paints a level meter that fills from the bottom (vertical) or from the left (horizontal) in
 * proportion to where Value sits between Minimum and Maximum, inside WorkRectangle. Draw builds
 * two gradient brushes over the whole bar from the same blend positions: a full-color one for the
 * filled part and a half-brightness one for the rest, so a given spot shows the same color, dimmed
 * when unlit. In Smooth mode the two parts are filled as solid spans. Otherwise the bar is blacked
 * out and drawn as separate LED segments. Each appearance setter repaints through Invalidate, and
 * the inherited text, font and color properties are hidden from the designer.
 */
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.Drawing.Drawing2D;
using System.Drawing.Design;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap( typeof( LevelBar ) )]
	[DefaultProperty( "Value" )]
	public class LevelBar : ValuePresenter
	{
		private Color endColor = Color.Red;
		/// <summary>
		/// Thickness in pixels of each LED segment in the non-smooth style; segments are stepped
		/// ledHeight + 1 apart, leaving a one-pixel black gap.
		/// </summary>
		private int ledHeight = 3;
		private Color middleColor = Color.Yellow;
		private Orientation orientation = Orientation.Vertical;
		private bool smooth = false;
		private Color startColor = Color.Lime;

		/// <summary>
		/// Returns a six-stop blend with positions only. Draw fills Colors so stops 0-1 hold
		/// endColor, 2-3 middleColor and 4-5 startColor, giving flat bands joined by gradients over
		/// 0.1 to 0.3 and 0.45 to 0.8.
		/// </summary>
		private ColorBlend CreateBlend()
		{
			ColorBlend blend = new ColorBlend( 6 );
			blend.Positions[ 0 ] = 0.0f;
			blend.Positions[ 1 ] = 0.1f;
			blend.Positions[ 2 ] = 0.3f;
			blend.Positions[ 3 ] = 0.45f;
			blend.Positions[ 4 ] = 0.8f;
			blend.Positions[ 5 ] = 1.0f;
			return blend;
		}

		/// <summary>
		/// Halves each channel and drops alpha, so the result is opaque; Lime (0,255,0) becomes
		/// (0,127,0).
		/// </summary>
		private Color Darking( Color c )
		{
			return Color.FromArgb( c.R / 2, c.G / 2, c.B / 2 );
		}

		protected override void Draw( Graphics g, Rectangle r )
		{
			base.Draw( g, r );

			int actualValue;
			int actualInvertedValue;

			Rectangle rect = WorkRectangle;
			Rectangle bigger = rect;
			bigger.Inflate( 1, 1 );

			// Fraction of the range covered. With Minimum 0, Maximum 100, Value 25 and a 128-pixel
			// tall bar, actualValue is 32 and actualInvertedValue is 96.
			float relativeValue = (float)( Value - Minimum ) / ( Maximum - Minimum );

			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
			{
				actualValue = (int)( relativeValue * rect.Height );
				actualInvertedValue = rect.Height - actualValue;
			}
			else
			{
				actualValue = (int)( relativeValue * rect.Width );
				actualInvertedValue = rect.Width - actualValue;
			}

			LinearGradientBrush enabledBrush;
			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical)
			{
				// Blend position 0 lands at the top in vertical mode and at the right edge at
				// angle 180, so endColor sits at the far end of the fill and startColor where it
				// begins. Both brushes span the whole bar rather than the filled part, so colors
				// stay put as the value moves.
				enabledBrush = new LinearGradientBrush( bigger, endColor, startColor, LinearGradientMode.Vertical );
			}else{
				enabledBrush = new LinearGradientBrush( bigger, startColor, endColor, 180 );
			}

			ColorBlend enabledBlend = CreateBlend();

			enabledBlend.Colors[ 0 ] = endColor;
			enabledBlend.Colors[ 1 ] = endColor;
			enabledBlend.Colors[ 2 ] = middleColor;
			enabledBlend.Colors[ 3 ] = middleColor;
			enabledBlend.Colors[ 4 ] = startColor;
			enabledBlend.Colors[ 5 ] = startColor;

			// Assigning InterpolationColors replaces the two colors passed to the constructor.
			enabledBrush.InterpolationColors = enabledBlend;

			LinearGradientBrush disabledBrush;
			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
			{
				disabledBrush = new LinearGradientBrush( bigger, endColor, startColor, LinearGradientMode.Vertical );
			}else{
				disabledBrush = new LinearGradientBrush( bigger, startColor, endColor, 180 );
			}

			ColorBlend disabledBlend = CreateBlend();

			disabledBlend.Colors[ 0 ] = Darking( endColor );
			disabledBlend.Colors[ 1 ] = Darking( endColor );
			disabledBlend.Colors[ 2 ] = Darking( middleColor );
			disabledBlend.Colors[ 3 ] = Darking( middleColor );
			disabledBlend.Colors[ 4 ] = Darking( startColor );
			disabledBlend.Colors[ 5 ] = Darking( startColor );

			disabledBrush.InterpolationColors = disabledBlend;

			if( smooth )
			{
				// Each span is drawn only when non-empty: nothing is lit at Minimum and nothing is
				// dimmed at Maximum.
				if( Value > Minimum )
				{
					Rectangle brushRect = rect;
					if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
					{
						// The lit span is the bottom actualValue pixels in vertical mode and the
						// leftmost ones in horizontal mode; the dimmed span takes the remainder.
						brushRect.Y = brushRect.Y + actualInvertedValue;
						brushRect.Height -= actualInvertedValue;
					}else{
						brushRect.Width -= actualInvertedValue;
					}
					g.FillRectangle( enabledBrush, brushRect );
				}

				if( Value < Maximum )
				{
					Rectangle brushRect = rect;
					if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
					{
						brushRect.Height -= actualValue;
					}else{
						brushRect.Width -= actualValue;
						brushRect.X += actualValue;
					}
					g.FillRectangle( disabledBrush, brushRect );
				}
			}
			else
			{
				// This black fill shows through as the one-pixel gap between segments.
				g.FillRectangle( Brushes.Black, rect );
				if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
				{
					// Segments run upward from the bottom, each covering i to len pixels above
					// rect.Bottom, with the last one clipped to the height. A segment is lit when
					// its midpoint is below actualValue: with ledHeight 3 and actualValue 64, the
					// segment at i 60 (midpoint 62) is lit and the one at i 64 (midpoint 66) is
					// not.
					for( int i = 0; i < rect.Height; i += ledHeight + 1 )
					{
						int len = i + ledHeight;
						if( len > rect.Height )
							len = rect.Height;

						Brush brush;
						if( ( i + len + 1 ) / 2 < actualValue )
							brush = enabledBrush;
						else
							brush = disabledBrush;
						Rectangle brushRect = new Rectangle( rect.Left, rect.Bottom - len, rect.Width, len - i );
						g.FillRectangle( brush, brushRect );
					}
				}
				else
				{
					// Segments are counted from the right edge, so comparing the midpoint with
					// rect.Width - actualValue lights those within actualValue pixels of the left
					// edge.
					for( int i = 0; i < rect.Width; i += ledHeight + 1 )
					{
						int len = i + ledHeight;
						if( len > rect.Width )
							len = rect.Width;

						Brush brush;
						if( ( i + len + 1 ) / 2 > rect.Width - actualValue )
							brush = enabledBrush;
						else
							brush = disabledBrush;
						Rectangle brushRect = new Rectangle( rect.Right - len, rect.Top, len - i, rect.Height );
						g.FillRectangle( brush, brushRect );
					}
				}
			}
			g.Flush();
		}

		/// <summary>
		/// Hidden from the Properties window and IntelliSense but still forwarded to the base, as
		/// are BackgroundImage, Font, ForeColor and Text below.
		/// </summary>
		[Browsable( false )]
		[EditorBrowsable( EditorBrowsableState.Never )]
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

		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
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

		protected override Size DefaultSize
		{
			get
			{
				return new Size( 24, 128 );
			}
		}

		[Category( "Appearance" )]
		[Description( "End gauge color" )]
		[DefaultValue( typeof( Color ), "Red" )]
		public Color EndColor
		{
			get
			{
				return endColor;
			}
			set
			{
				endColor = value;
				Invalidate();
			}
		}

		[Browsable( false )]
		[EditorBrowsable( EditorBrowsableState.Never )]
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

		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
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

		[Description( "Height of leds" )]
		[Category( "Appearance" )]
		[DefaultValue( 3 )]
		public int LedHeight
		{
			get
			{
				return ledHeight;
			}
			set
			{
				ledHeight = value;
				Invalidate();
			}
		}

		[Description( "Middle gauge color" )]
		[Category( "Appearance" )]
		[DefaultValue( typeof( Color ), "Yellow" )]
		public Color MiddleColor
		{
			get
			{
				return middleColor;
			}
			set
			{
				middleColor = value;
				Invalidate();
			}
		}

		[Description( "Control's orientation" )]
		[Category( "Appearance" )]
		[DefaultValue( 0 )]
		public Orientation Orientation
		{
			get
			{
				return orientation;
			}
			set
			{
				orientation = value;
				Invalidate();
			}
		}

		[Description( "Smooth indicator visualization style" )]
		[DefaultValue( false )]
		[Category( "Appearance" )]
		public bool Smooth
		{
			get
			{
				return smooth;
			}
			set
			{
				smooth = value;
				Invalidate();
			}
		}

		[Description( "Start gauge color" )]
		[Category( "Appearance" )]
		[DefaultValue( typeof( Color ), "Lime" )]
		public Color StartColor
		{
			get
			{
				return startColor;
			}
			set
			{
				startColor = value;
				Invalidate();
			}
		}

		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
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
	}
}
