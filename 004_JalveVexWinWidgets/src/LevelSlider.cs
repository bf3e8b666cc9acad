/*
 * Extends the level bar with a draggable knob. Draw paints the bar through the base, then places
 * the knob at the value's position along TrackRectangle. TrackRectangle is the work area shortened
 * by sliderHalfHeight at both ends, so a knob centered on Minimum or Maximum still fits inside the
 * control. PointToValue inverts the same mapping to turn a pointer position into a value, and the
 * knob's inner LED switches to activeLedColor while the control holds mouse capture.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	[DefaultProperty( "Value" )]
	[ToolboxBitmap( typeof( LevelSlider ) )]
	[DefaultEvent( "ValueChanged" )]
	public class LevelSlider : LevelBar
	{
		private const int sliderHalfHeight = 5;

		private Color activeLedColor = Color.LightGreen;
		private Color inactiveLedColor = Color.Green;

		public LevelSlider()
		{
			// Lets the control receive focus.
			SetStyle( ControlStyles.Selectable, true );
		}

		protected override void Draw( Graphics g, Rectangle r )
		{
			base.Draw( g, r );

			Rectangle rect = TrackRectangle;
			float relativeValue = (float)( Value - Minimum ) / (float)( Maximum - Minimum );
			Point sliderPoint;

			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
			{
				int actualValue = (int)( relativeValue * rect.Height );
				// Values grow upward in vertical mode, so the knob's Y is measured back from the
				// track's bottom.
				sliderPoint = new Point( rect.X + rect.Width / 2, rect.Y + rect.Height - actualValue );
			}
			else
			{
				int actualValue = (int)( relativeValue * rect.Width );
				sliderPoint = new Point( rect.X + actualValue, rect.Y + rect.Height / 2 );
			}

			DrawSlider( g, sliderPoint );
		}
		private void DrawSlider( Graphics g, Point p )
		{
			Rectangle rect;
			Brush brsh;
			Rectangle wRect = WorkRectangle;

			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
			{
				// The knob is 2 * sliderHalfHeight pixels along the track and spans the full work
				// width (or height), centered on p.
				rect = new Rectangle( wRect.X, p.Y - sliderHalfHeight, wRect.Width, sliderHalfHeight * 2 );
			}
			else
			{
				rect = new Rectangle( p.X - sliderHalfHeight, wRect.Y, sliderHalfHeight * 2, wRect.Height );
			}

			Point point1 = rect.Location;
			Point point2 = rect.Location + rect.Size;

			Pen highlightPen = SystemPens.ControlLightLight;
			Pen shadowPen = SystemPens.ControlDark;

			Rectangle brushRect = rect;
			Brush fillBrush = new LinearGradientBrush( brushRect, Color.White, Color.Gray, LinearGradientMode.Horizontal );

			g.FillRectangle( fillBrush, rect );
			// Light edges on the left and top and dark edges on the bottom and right give a raised
			// bevel.
			g.DrawLine( highlightPen, point1.X, point1.Y, point1.X, point2.Y );
			g.DrawLine( highlightPen, point1.X, point1.Y, point2.X, point1.Y );
			g.DrawLine( shadowPen, point1.X, point2.Y, point2.X, point2.Y );
			g.DrawLine( shadowPen, point2.X, point1.Y, point2.X, point2.Y );

			// Capture is true while the control holds the mouse, so the LED brightens during a
			// drag.
			if( Capture )
			{
				brsh = new SolidBrush( activeLedColor );
			}
			else
			{
				brsh = new SolidBrush( inactiveLedColor );
			}
			Rectangle ledRect = rect;
			// Insetting 3 pixels on each side leaves a 4-pixel LED strip across the 10-pixel knob.
			ledRect.Inflate( -3, -3 );
			g.FillRectangle( brsh, ledRect );
		}

		protected override void OnResize( EventArgs e )
		{
			base.OnResize( e );
		}

		/// <summary>
		/// Points beyond either end of the track clamp to Minimum or Maximum; between them the int
		/// cast truncates toward zero. With a WorkRectangle 128 high starting at 0, the track is Y
		/// 5, height 118, so p.Y 64 gives 59/118 = 0.5 and, for a range of 0 to 100, a value of 50.
		/// </summary>
		protected override int PointToValue( Point p )
		{
			double relativeValue;
			Rectangle rect = TrackRectangle;

			if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
			{
				if( p.Y >= rect.Bottom ) return Minimum;
				if( p.Y <= rect.Top ) return Maximum;
				relativeValue = (double)( rect.Y + rect.Height - p.Y ) / (double)rect.Height;
			}
			else
			{
				if( p.X <= rect.Left ) return Minimum;
				if( p.X >= rect.Right ) return Maximum;
				relativeValue = (float)( p.X - rect.X ) / (float)rect.Width;
			}

			return (int)( relativeValue * ( Maximum - Minimum ) ) + Minimum;

		}

		[DefaultValue( typeof( Color ), "LightGreen" )]
		[Description( "Active led color" )]
		[Category( "Appearance" )]
		public Color ActiveLedColor
		{
			get
			{
				return activeLedColor;
			}
			set
			{
				// Repaints only on a real change.
				if( value != activeLedColor )
				{
					activeLedColor = value;
					Invalidate();
				}
			}
		}

		protected override bool Editable
		{
			get
			{
				return true;
			}
		}

		[DefaultValue( typeof( Color ), "Green" )]
		[Description( "Inactive led color" )]
		[Category( "Appearance" )]
		public Color InactiveLedColor
		{
			get
			{
				return inactiveLedColor;
			}
			set
			{
				if( value != inactiveLedColor )
				{
					inactiveLedColor = value;
					Invalidate();
				}
			}
		}

		private Rectangle TrackRectangle
		{
			get
			{
				Rectangle rect = WorkRectangle;
				if( this.Orientation == JalveVex.Win.Widgets.Orientation.Vertical )
				{
					rect.Y += sliderHalfHeight;
					rect.Height -= sliderHalfHeight * 2;
					return rect;
				}
				else
				{
					rect.X += sliderHalfHeight;
					rect.Width -= sliderHalfHeight * 2;
					return rect;
				}
			}
		}

	}
}
