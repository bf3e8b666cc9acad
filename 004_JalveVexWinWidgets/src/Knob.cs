using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Knob control displays range of integer values
	/// as a rotary knob with ticks and numbers.
	/// </summary>
	[DefaultEvent("ValueChanged"), DefaultProperty("Value"), ToolboxBitmap(typeof(Knob))]
	public class Knob : ValuePresenter
	{
		#region Fields

		private Color activeLedColor = Color.LightGreen;
		private Color dialColor = Color.White;
		private int dialRadius = 30;
		private Color inactiveLedColor = Color.Green;
		private int largeTickFrequency = 10;
		private bool showNumbers = true;
		private bool showTicks = true;
		private int smallTickFrequency = 2;
		private int totalAngle = 270;
		private bool showValue=false;

		#endregion

		/// <summary>
		/// Creates an instance of the <see cref="Knob"/> control.
		/// </summary>
		public Knob()
		{
			// Selectable lets the knob take focus, which makes keyboard handling possible.
			SetStyle( ControlStyles.Selectable, true );
		}

		/// <summary>
		/// Draws various parts of the control.
		/// </summary>
		/// <param name="g">Graphics.</param>
		/// <param name="r">Work Rectangle.</param>
		protected override void Draw( Graphics g, Rectangle r )
		{                                                
			base.Draw( g, r );

			Pen pen				= new Pen( ForeColor );
			Brush brush			= new SolidBrush( ForeColor );

			Point c				= Center;
			// The same angle mapping as the rotary switch. Equal Minimum and Maximum give a zero
			// divisor here too.
			float percent		= (float)(Value - Minimum) / (Maximum - Minimum);			
			float angle			= percent * totalAngle;
			
			DrawDial( g , c, angle );

			int tickRadius		= dialRadius + 2;
			int numberRadius	= tickRadius+3;
			int textRadius		= numberRadius+5;

			if (showTicks && smallTickFrequency > 0)
			{
				// Ticks step by SmallTickFrequency from Minimum. A value of zero or less draws
				// no ticks.
				for ( int n=Minimum; n<=Maximum; n+=smallTickFrequency )
				{
					percent			= (float)( n - Minimum) / (Maximum - Minimum);
					float valAngle	= percent * totalAngle;
					float tickAngle	= totalAngle / 2f - valAngle;

					double x1		= c.X - Math.Sin( tickAngle / 180f * Math.PI ) * tickRadius;
					double y1		= c.Y - Math.Cos( tickAngle / 180f * Math.PI ) * tickRadius;

					double tickLength	= numberRadius;
					// Large ticks are chosen by the value itself being a multiple, not by the
					// offset from Minimum. With Minimum 1 and steps of 2, no value is a multiple
					// of 10, so none is marked large. A LargeTickFrequency of zero marks no
					// tick large.
					if ( largeTickFrequency != 0 && n % largeTickFrequency == 0 )
					{
						tickLength = textRadius;

						if ( showNumbers )
						{
							// Numbers sit one font height beyond the long tick and are centred on
							// that point by half their measured size.
							int mt1			= textRadius+Font.Height;
							double mx		= c.X - Math.Sin( tickAngle / 180f * Math.PI ) * mt1;
							double my		= c.Y - Math.Cos( tickAngle / 180f * Math.PI ) * mt1;
						
							string s		= FormatValue(n);
						
							SizeF ms		= g.MeasureString( s, Font );
							mx				-= ms.Width / 2;
							my				-= ms.Height / 2;

							g.DrawString( s, Font, brush, new Point( (int)mx, (int)my ) );
						}
					}

					double x2		= c.X - Math.Sin( tickAngle / 180f * Math.PI ) * tickLength;
					double y2		= c.Y - Math.Cos( tickAngle / 180f * Math.PI ) * tickLength;
					g.DrawLine( pen, (int)x1, (int)y1, (int)x2, (int)y2 );
				}
			}

			// The caption is centred under the dial, half a font height past the longest tick
			// ring.
			g.DrawString( Text, Font, brush, 
				new Point( c.X - 
				(int)(g.MeasureString( Text, Font ).Width / 2) ,
				c.Y + textRadius + Font.Height / 2 ) );
		}

		/// <summary>
		/// Draws dial part of the control.
		/// </summary>
		/// <param name="g">Graphics.</param>
		/// <param name="p">Dial center point.</param>
		/// <param name="angle">Angle in this case refers to pointer position.</param>
		private void DrawDial( Graphics g , Point p , float angle )
		{
			Rectangle r			= new Rectangle( 
				p.X - dialRadius, 
				p.Y - dialRadius, 
				dialRadius * 2, 
				dialRadius * 2 );
			// A gradient that is off-centre and oversized gives a lit-from-upper-left look while
			// covering the whole dial disc.
			float px			= p.X - dialRadius * 0.6f;
			float py			= p.Y - dialRadius * 0.6f;
			float radius		= dialRadius * 1.85f;
			
			GraphicsPath path	= new GraphicsPath();
			path.AddEllipse( px - radius, py - radius , radius * 2 , radius * 2 );

			PathGradientBrush 
				brush = new PathGradientBrush( path );

			brush.CenterColor	= dialColor;
			brush.SurroundColors = new Color[]{ 
				GraphicsUtils.ScaleColor( dialColor, 0.4f )
			};

			GraphicsContainer cont = g.BeginContainer();

			g.SmoothingMode		= SmoothingMode.AntiAlias;

			g.FillEllipse( brush, r );			
			
			// The pointer and value text are drawn inside the container, so they share its
			// anti-aliasing and the caller's state is restored afterwards.
			DrawPointer( g, p, angle );

			if (showValue)
			{
				StringFormat stringFormat = new StringFormat();
				stringFormat.Alignment = StringAlignment.Center;
				stringFormat.LineAlignment = StringAlignment.Center;
				g.DrawString(FormatValue(Value),Font,new SolidBrush(ForeColor),r,stringFormat);
			}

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
			Brush brush;
			float arrowAngle= totalAngle / 2f - angle;
			// The marker dot sits six pixels inside the rim. A DialRadius under six puts it on the
			// opposite side of the centre.
			int arrowRadius	= dialRadius - 6;
			double arrowX	= p.X - Math.Sin( arrowAngle / 180f * Math.PI ) * arrowRadius;
			double arrowY	= p.Y - Math.Cos( arrowAngle / 180f * Math.PI ) * arrowRadius;
			
			// A 5 by 5 rectangle offset by 2 centres the dot on the computed point.
			Rectangle r		= new Rectangle( 
				(int)arrowX - 2, 
				(int)arrowY - 2, 
				5, 
				5 );

			// The dot uses the active color only while the control holds mouse capture, which is
			// during a drag.
			if (Capture)
			{
				brush	= new SolidBrush( activeLedColor );
			}
			else
			{
				brush	= new SolidBrush( inactiveLedColor );
			}

			g.FillEllipse( brush , r );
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
			// Maps a mouse point back to a value, mirroring the Draw angle convention. Handling is
			// the same as in the rotary switch: a click level with the centre avoids Atan
			// division, and points outside the sweep clamp to the ends.
			Point c = Center;
			float dx	= c.X - p.X;
			float dy	= c.Y - p.Y;
			
			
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
				double pre	= Math.Atan( dx / dy ) * 180 / Math.PI;
				if ( dy > 0 )
					loc		= pre;
				else
				{
					if (dx > 0 )
						loc	= pre + 180;
					else
						loc = pre - 180;
				}
			}
			
			double locLoc = (totalAngle / 2) - loc;
			double percent = locLoc / totalAngle;

			if (percent <= 0)
				return Minimum;
			if (percent >= 1)
				return Maximum;
			// Truncation means Maximum is returned only when the full angle is reached.
			return Minimum + (int)((Maximum - Minimum) * percent);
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
				return new Size( 128, 128 );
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

		/// <summary>
		/// Define frequency of large ticks
		/// </summary>
		[ System.ComponentModel.Description( "Define frequency of large ticks" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( 10 ) ]
		public int LargeTickFrequency
		{
			get
			{
				return this.largeTickFrequency;
			}
		
			set
			{
				if (this.largeTickFrequency != value)
				{
					largeTickFrequency = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Indicate if the control paints dial numbers
		/// </summary>
		[ System.ComponentModel.Description( "Indicate if the control paints dial numbers" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( true ) ]
		public bool ShowNumbers
		{
			get
			{
				return this.showNumbers;
			}
		
			set
			{
				if (this.showNumbers != value)
				{
					showNumbers = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Indicate if the control paints dial ticks
		/// </summary>
		[ System.ComponentModel.Description( "Indicate if the control paints dial ticks" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( true ) ]
		public bool ShowTicks
		{
			get
			{
				return this.showTicks;
			}
		
			set
			{
				if (this.showTicks != value)
				{
					showTicks = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Define frequency of small ticks
		/// </summary>
		[ System.ComponentModel.Description( "Define frequency of small ticks" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( 2 ) ]
		public int SmallTickFrequency
		{
			get
			{
				return this.smallTickFrequency;
			}
		
			set
			{
				if (this.smallTickFrequency != value)
				{
					smallTickFrequency = value;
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
		/// Indicate if the control paints current value
		/// </summary>
		[ System.ComponentModel.Description( "Indicate if the control paints current value" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue(false)]
		public bool ShowValue 
		{
			get
			{
				return this.showValue;
			}
		
			set
			{
				if (this.showValue != value)
				{
					showValue = value;
					Invalidate();
				}
			}
		}
	}
}
