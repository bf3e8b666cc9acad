/*
 * Draws an on/off lever toggle on top of the inherited button behaviour. Draw lets the base paint
 * first, then DrawToggle sizes every part from WorkRectangle and reads Pressed to choose the lever
 * direction and shades. The led color properties only store their value and repaint.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// PowerSwitch control displays Behaviour property
	/// with Led and toggle switch.
	/// </summary>
	[ToolboxBitmap(typeof(PowerSwitch))]
	public class PowerSwitch : ButtonBase
	{
		#region Fields

		private Color activeLedColor = Color.LightGreen;
		private Color inactiveLedColor = Color.Green;
		#endregion

		/// <summary>
		/// Constructs instance of the control.
		/// </summary>
		public PowerSwitch()
		{
			// Switches the inherited behaviour to CheckBox mode before any painting happens.
			this.Behaviour=ButtonBehaviour.CheckBox;
		}

		/// <summary>
		/// Draws the toggle switch of the control.
		/// </summary>
		/// <param name="g">Graphics</param>
		/// <param name="r">Work Rectangle</param>
		protected override void Draw( Graphics g, Rectangle r )
		{
			base.Draw (g, r);
			DrawToggle( g );
		}

		/// <summary>
		/// Draws the toggle.
		/// </summary>
		/// <param name="g">Graphics.</param>
		private void DrawToggle( Graphics g )
		{
			g.SmoothingMode = SmoothingMode.AntiAlias;
			
			Rectangle r		= WorkRectangle;
			Point p			= new Point( r.X + r.Width / 2 , r.Y +r.Height / 2 );

			// The lever tip plus its end cap reaches three radii from the center, so a sixth of
			// the height keeps it inside. For a 32 by 48 rectangle: min(14, 6) = 6, pointerEnd 4,
			// pointerBase 2, and the lever end sits 12 px from the center.
			int dialRadius	= Math.Min( r.Width / 2 - 2, r.Height / 6 - 2 );
			int pointerEnd	= (int)(dialRadius / 1.5f);
			int pointerBase	= (int)(dialRadius / 2.3f);
			int pStart		= p.Y + dialRadius * 2;
			// When pressed the lever points up; otherwise it points down.
			if ( Pressed ) 
				pStart		= p.Y - dialRadius * 2;

			Rectangle r1	= new Rectangle( p.X - pointerEnd, p.Y - pointerEnd, pointerEnd * 2, pointerEnd * 2 );
			Brush brush1	= new LinearGradientBrush( r1, 
				Color.Gainsboro, Color.Gray, 45 );
			g.FillEllipse( brush1, r1 );
			brush1.Dispose();

			Brush brush;
			if ( Pressed )
				brush		= new SolidBrush( Color.DarkGray );
			else
				brush		= new SolidBrush( Color.Gainsboro );

			// A trapezoid from a narrow base at the center, 2*pointerBase wide, widening to
			// 2*dialRadius at the lever end.
			Point[] points	= new Point[]{
				new Point( p.X - pointerBase, p.Y ),
				new Point( p.X + pointerBase, p.Y ),
				new Point( p.X + dialRadius, pStart ),
				new Point( p.X - dialRadius, pStart )
			};

			Rectangle r2		= new Rectangle( p.X - pointerBase, p.Y - pointerBase, pointerBase * 2, pointerBase * 2 );

			g.FillEllipse( brush, r2 );
			g.FillPolygon( brush, points );

			// The end cap takes the shade opposite to the lever body, so the two contrast in
			// either state.
			if ( !Pressed )
				brush		= new SolidBrush( Color.DarkGray );
			else
				brush		= new SolidBrush( Color.Gainsboro );

			Rectangle r3		= new Rectangle( p.X - dialRadius, pStart - dialRadius, dialRadius * 2, dialRadius * 2 );

			g.FillEllipse( brush, r3 );

			// This resets smoothing to Default rather than to whatever mode the caller had before.
			g.SmoothingMode = SmoothingMode.Default;
		}

		/// <summary>
		/// Active led color
		/// </summary>
		[ System.ComponentModel.Description( "Active led color" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "LightGreen" ) ]
		public Color ActiveLedColor
		{
			get
			{
				return this.activeLedColor;
			}
		
			set
			{
				if (value != this.activeLedColor)
				{
					activeLedColor = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// The default size of the control.
		/// </summary>
		protected override Size DefaultSize
		{
			get
			{
				return new Size( 32, 48 ); 
			}
		}
		/// <summary>
		/// Inactive led color
		/// </summary>
		[ System.ComponentModel.Description( "Inactive led color" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "Green" ) ]
		public Color InactiveLedColor
		{
			get
			{
				return this.inactiveLedColor;
			}
		
			set
			{
				if (value != this.inactiveLedColor)
				{
					inactiveLedColor = value;
					Invalidate();
				}
			}
		}
	}
}
