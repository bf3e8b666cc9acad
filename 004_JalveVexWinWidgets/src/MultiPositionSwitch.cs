/*
 * Draws an integer range as a rotary switch and turns points back into values. Draw maps Value to
 * an angle within TotalAngle and paints the shaded dial and its pointer through DrawDial. It then
 * adds one tick and label for each integer from Minimum to Maximum, and finally centers Text below
 * the dial. Labels come from Cases by offset from Minimum. PointToValue inverts the same angle
 * convention and clamps the result to Minimum..Maximum. Setters store the new value and call
 * Invalidate, so the next paint shows it.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// MultiPositionSwitch control displays range of integer values
	/// as a rotary switch.
	/// </summary>
	[ToolboxBitmap(typeof(MultiPositionSwitch)), DefaultEvent("ValueChanged"), DefaultProperty("Value")]
	public class MultiPositionSwitch : ValuePresenter
	{
		/// <summary>
		/// Constructs instance of the control.
		/// </summary>
		public MultiPositionSwitch()
		{
			SetStyle( ControlStyles.Selectable, true );
			// These match the DefaultValue(5) and DefaultValue(1) attributes on the Maximum and
			// Increment overrides, so the designer treats them as defaults.
			Maximum		= 5;
			Increment	= 1;
		}

		/// <summary>
		/// Draws value on the work rectangle.
		/// </summary>
		/// <param name="g">Graphics</param>
		/// <param name="r">Work Rectangle</param>
		protected override void Draw( Graphics g, Rectangle r )
		{
			base.Draw (g, r);
			
			Pen pen			= new Pen( ForeColor );
			Brush brush		= new SolidBrush( ForeColor );

			Point c			= Center;
			// With Minimum 0, Maximum 5 and Value 2, percent is 0.4 and angle is 108 degrees of
			// the default 270.
			float percent	= (float)(Value - Minimum) / (Maximum - Minimum);
			float angle		= percent * totalAngle;
			
			DrawDial( g , c, angle );

			// Each tick runs from 2 px outside the dial to 6 px further out. stringFix is the
			// length of the horizontal leader that joins a tick end to its label.
			int numberRadius	= dialRadius + 2;
			int textRadius		= numberRadius + 6;
			int stringFix		= 7;

			// There is one position per integer step, regardless of Increment.
			for ( int n=Minimum; n<=Maximum; n++ )
			{
				percent			= (float)( n - Minimum) / (Maximum - Minimum);
				float valAngle	= percent * totalAngle;
				// Angles are measured from straight up, with positive values to the left, because
				// x uses minus sine. For the range 0..5 at 270 degrees, 0 sits at 135 (lower
				// left), 5 at -135 (lower right), and the middle is at the top.
				float tickAngle	= totalAngle / 2f - valAngle;

				double x1		= c.X - Math.Sin( tickAngle / 180f * Math.PI ) * numberRadius;
				double y1		= c.Y - Math.Cos( tickAngle / 180f * Math.PI ) * numberRadius;
				double x2		= c.X - Math.Sin( tickAngle / 180f * Math.PI ) * textRadius;
				double y2		= c.Y - Math.Cos( tickAngle / 180f * Math.PI ) * textRadius;
				g.DrawLine( pen, (int)x1, (int)y1, (int)x2, (int)y2 );

				int fromZero	= n - Minimum;
				string number;
				
				// Cases is indexed by offset from Minimum. Positions beyond the array fall back to
				// "case " plus the value itself, not the offset.
				if ( cases.Length > fromZero )
				{
					number		= cases[fromZero];
				}
				else
				{
					number		= "case " + n.ToString();
				}

				SizeF size		= g.MeasureString( number, Font );

				double nx;
				double ny;
				Point loc;
				// The half point uses integer division. For 0..5 it is 2, so offsets 0 and 1 are
				// labelled to the left of their tick and 3 to 5 to the right. Offset 2 is centered
				// above its tick end, even though the exact top would be 2.5.
				if ( n - Minimum < (Maximum - Minimum) / 2 )
				{
					nx			= x2 - stringFix;
					ny			= y2 ;
					loc			= new Point( (int)nx - (int)size.Width - 2 , (int)ny - (int)size.Height );
				}
				else if ( n-Minimum > (Maximum - Minimum) / 2 )
				{
					nx			= x2 + stringFix;
					ny			= y2 ;
					loc			= new Point( (int)nx + 2 , (int)ny - (int)size.Height );
				}
				else
				{
					nx			= x2;
					ny			= y2 ;
					loc			= new Point( (int)nx - (int)(size.Width /2f), (int)ny - (int)size.Height - 3);
				}
				// Draws the leader from the shifted point back to the tick end. For a centered
				// label this line has zero length.
				g.DrawLine( pen, (int)nx, (int)ny, (int)x2, (int)y2 );

				Font font	= Font;
				g.DrawString( number , font , brush, loc );
			}

			// The caption sits below the dial, half a font height beyond textRadius.
			g.DrawString( Text, Font, brush, 
				new Point( c.X - 
				(int)(g.MeasureString( Text, Font ).Width / 2) ,
				c.Y + textRadius + Font.Height / 2 ) );
		}

		/// <summary>
		/// Fills the dial with a gradient whose bright center sits up and to the left. It then adds
		/// a darker inner disc of PointerRadius and a triangular pointer, plus nine gray lines that
		/// turn with the pointer. All of this is drawn inside a graphics container.
		/// </summary>
		private void DrawDial( Graphics g , Point p , float angle )
		{
			Rectangle r1		= new Rectangle( 
				p.X - pointerRadius, 
				p.Y - pointerRadius, 
				pointerRadius * 2, 
				pointerRadius * 2 );
			Rectangle r			= new Rectangle( 
				p.X - dialRadius, 
				p.Y - dialRadius, 
				dialRadius * 2, 
				dialRadius * 2 );
		
			// The gradient path is a circle of 1.85 times dialRadius centered 0.6 radius up and
			// left, so the lit spot is off-center and the rim shades toward the 0.25-scaled color.
			float px			= p.X - dialRadius * 0.6f;
			float py			= p.Y - dialRadius * 0.6f;
			float radius		= dialRadius * 1.85f;
			
			GraphicsPath path	= new GraphicsPath();
			path.AddEllipse( px - radius, py - radius , radius * 2 , radius * 2 );

			PathGradientBrush 
				brush = new PathGradientBrush( path );
			brush.CenterColor	= dialColor;
			brush.SurroundColors = new Color[]{ 
				GraphicsUtils.ScaleColor( dialColor, 0.25f )
			};
			SolidBrush brush2	= new SolidBrush( 
				GraphicsUtils.ScaleColor( dialColor, 0.75f ) );
			
			// EndContainer restores the caller's state, so the AntiAlias setting does not carry
			// over to the ticks and labels drawn after this call.
			GraphicsContainer cont = g.BeginContainer();

			g.SmoothingMode		= SmoothingMode.AntiAlias;

			g.FillEllipse( brush, r );
			g.FillEllipse( brush2, r1 );

			float arrowAngle	= totalAngle / 2f - angle;

			double arrowx		= p.X - Math.Sin( arrowAngle / 180f * Math.PI ) * pointerRadius;
			double arrowy		= p.Y - Math.Cos( arrowAngle / 180f * Math.PI ) * pointerRadius;
			// The two base corners lie 90 degrees either side of the pointer direction, 3 px from
			// the center, so the triangle is 6 px wide at its base.
			double arrowx1		= p.X - Math.Sin( (90f + arrowAngle) / 180f * Math.PI ) * 3;
			double arrowy1		= p.Y - Math.Cos( (90f + arrowAngle) / 180f * Math.PI ) * 3;
			double arrowx2		= p.X - Math.Sin( (-90f + arrowAngle) / 180f * Math.PI ) * 3;
			double arrowy2		= p.Y - Math.Cos( (-90f + arrowAngle) / 180f * Math.PI ) * 3;
			PointF[]ps			= new PointF[]{
				new PointF( (float)arrowx, (float)arrowy ),
				new PointF( (float)arrowx1, (float)arrowy1 ),
				new PointF( (float)arrowx2, (float)arrowy2 )
			};

			g.FillPolygon( new SolidBrush( pointerColor ), ps );

			#region Hachure
			int hachures		= 9;
			for ( int i=0; i<hachures; i++ )
			{
				// The nine lines are 40 degrees apart and offset by the pointer angle. Each spans
				// from PointerRadius out to DialRadius, so the pattern rotates with the value.
				float hachureAngle	= 360f / hachures * i + arrowAngle;
				double hachureX1	= p.X - Math.Sin( hachureAngle / 180f * Math.PI ) * pointerRadius;
				double hachureY1	= p.Y - Math.Cos( hachureAngle / 180f * Math.PI ) * pointerRadius;
				PointF hachureStart	= new PointF( (float)hachureX1, (float)hachureY1 );
				double hachureX2	= p.X - Math.Sin( hachureAngle / 180f * Math.PI ) * dialRadius;
				double hachureY2	= p.Y - Math.Cos( hachureAngle / 180f * Math.PI ) * dialRadius;
				PointF hachureEnd	= new PointF( (float)hachureX2, (float)hachureY2 );

				g.DrawLine( Pens.Gray, hachureStart, hachureEnd );
			}
			#endregion

			g.EndContainer( cont );
		}

		/// <summary>
		/// Draws pointer in specified position.
		/// </summary>
		/// <param name="g">Work Rectangle.</param>
		/// <param name="p">Dial center.</param>
		/// <param name="angle">Angle in this case refers to pointer position.</param>
		private void DrawPointer( Graphics g , Point p , float angle )
		{
			// Uses the same angle convention as DrawDial and draws a plain line from the center to
			// PointerRadius.
			float arrowAngle= totalAngle / 2f - angle;
			double arrowX	= p.X - Math.Sin( arrowAngle / 180f * Math.PI ) * pointerRadius;
			double arrowY	= p.Y - Math.Cos( arrowAngle / 180f * Math.PI ) * pointerRadius;
			
			Point arrEnd	= new Point( (int)arrowX, (int)arrowY );
			g.DrawLine( new Pen( pointerColor ), p , arrEnd );
		}

		/// <summary>
		/// Raises the TextChanged event.
		/// </summary>
		/// <param name="e">The event data.</param>
		protected override void OnTextChanged(EventArgs e)
		{
			Invalidate();
			base.OnTextChanged (e);
		}

		/// <summary>
		/// Converts point to value depending on current position of the control.
		/// </summary>
		/// <param name="p">Point to convert.</param>
		/// <returns>Converted value.</returns>
		protected override int PointToValue( Point p )
		{
			// dx and dy are center minus point, so positive dx means the point lies left of the
			// center and positive dy means it lies above.
			Point c			= Center;
			float dx		= c.X - p.X;
			float dy		= c.Y - p.Y;


			double loc;
			if ( dy == 0 )
			{
				if ( dx > 0 )
					loc		= 90;
				else
					loc		= -90;
			}
			else
			{
				// For points above the center, Atan gives the angle directly. Below the center,
				// adding or subtracting 180 degrees extends the range to -180..180, with positive
				// values on the left as in Draw.
				double pre	= Math.Atan( dx / dy ) * 180 / Math.PI;
				if ( dy > 0 )
					loc		= pre;
				else
				{
 					if (dx > 0 )
						loc	= pre + 180;
					else
						loc	= pre - 180;
				}
			}
			
			// Example for 0..5 at 270 degrees: straight up gives loc 0, percent 0.5 and value
			// (int)2.5 = 2. Due left gives loc 90, percent about 0.17 and value 0. Lower right at
			// loc -170 gives percent above 1, so Maximum. A point level with the center, or at it,
			// gets -90.
			double locLoc	= (totalAngle / 2) - loc;
			double percent	= locLoc / totalAngle;
			if (percent <= 0)
				return Minimum;
			if ( percent >= 1 )
				return Maximum;
			return Minimum + (int)((Maximum - Minimum) * percent );
		}

		/// <summary>
		/// Cases text
		/// </summary>
		[ System.ComponentModel.Description( "Cases text" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		public string[] Cases
		{
			get
			{
				return this.cases;
			}
		
			set
			{
				// The setter keeps the caller's array reference and always invalidates. Later
				// edits to its elements only show after some other repaint.
				this.cases = value;
				Invalidate();
			}
		}

		private Point Center
		{
			get
			{
				Rectangle r		= WorkRectangle;
				return new Point( (r.Left + r.Right) / 2, (r.Top + r.Bottom) / 2 );
			}
		}

		/// <summary>
		/// Default size of the control.
		/// </summary>
		protected override Size DefaultSize
		{
			get
			{
				// The default size is larger than the dial alone so side labels have room.
				return new Size( 180, 170 );
			}
		}

		/// <summary>
		/// Color of the dial
		/// </summary>
		[ System.ComponentModel.Description( "Color of the dial" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "White" ) ]
		public Color DialColor
		{
			get
			{
				return this.dialColor;
			}
		
			set
			{
				if (this.dialColor != value)
				{
					dialColor = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Radius of dial
		/// </summary>
		[ System.ComponentModel.Description( "Radius of dial" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( 30 ) ]
		public int DialRadius
		{
			get
			{
				return this.dialRadius;
			}
		
			set
			{
				if (this.dialRadius != value)
				{
					this.dialRadius = value;
					Invalidate();
				}
			}
		}

		/// <inheritdoc />
		protected override bool Editable
		{
			get
			{
				return true;
			}
		}

		/// <inheritdoc />
		[DefaultValue(1)]
		public override int Increment
		{
			get
			{
				return base.Increment;
			}
			set
			{
				base.Increment = value;
			}
		}

		/// <inheritdoc />
		[DefaultValue(5)]
		public override int Maximum
		{
			get
			{
				return base.Maximum;
			}
			set
			{
				base.Maximum = value;
			}
		}

		/// <summary>
		/// Color of the pointer
		/// </summary>
		[ System.ComponentModel.Description( "Color of the pointer" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "Black" ) ]
		public Color PointerColor
		{
			get
			{
				return this.pointerColor;
			}
		
			set
			{
				if (this.pointerColor != value)
				{
					pointerColor = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Radius of slider
		/// </summary>
		[ System.ComponentModel.Description( "Radius of slider" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( 20 ) ]
		public int PointerRadius
		{
			get
			{
				return this.pointerRadius;
			}
		
			set
			{
				if (this.pointerRadius != value)
				{
					pointerRadius = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Angle behind minimum and maximum positions
		/// </summary>
		[ System.ComponentModel.Description( "Angle behind minimum and maximum positions" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( 270 ) ]
		public int TotalAngle
		{
			get
			{
				return this.totalAngle;
			}
		
			set
			{
				if (this.totalAngle != value)
				{
					totalAngle = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Starts empty, so every position shows the "case n" fallback until Cases is set.
		/// </summary>
		private string[] cases = new string[0];
		private Color dialColor = Color.White;
		private int dialRadius = 30;
		private Color pointerColor = Color.Black;
		/// <summary>
		/// The inner disc and pointer use this radius, which is smaller than dialRadius; the
		/// hachure lines fill the ring between the two.
		/// </summary>
		private int pointerRadius = 20;
		private int totalAngle = 270;
	}
}
