/*
 * Draws a toggle switch as a button with CheckBox behaviour, whose face shifts when pressed. Draw
 * lets the base paint and then calls DrawToggle, which reads Pressed to choose the colour bands.
 * When pressed, the LED strip moves up and the grip stripes end depth pixels higher. Each
 * appearance property repaints only when its value changes.
 */
using System.Drawing;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(Switch))]
	public class Switch : ButtonBase
	{
		#region Construction & Initialization

		public Switch()
		{
			// The Behaviour override declares the same DefaultValue, so the designer does not
			// serialize this setting.
			Behaviour = ButtonBehaviour.CheckBox;
		}

		#endregion
		
		#region Private Methods

		void DrawToggle(Graphics g)
		{
			Brush		ledBrush;
			Rectangle	rect = WorkRectangle;

			// When pressed, the upper half is Silver, the lower half is Gainsboro ending depth
			// pixels early, and a Gray band of height depth fills the bottom. With height 48 and
			// depth 4 the bands are 0–24, 24–44 and 44–48.
			if(Pressed)
			{
				g.FillRectangle(Brushes.Silver, rect.X, rect.Y, rect.Width, rect.Height / 2);
				g.FillRectangle(Brushes.Gainsboro, rect.X, rect.Y + rect.Height / 2, rect.Width, rect.Height / 2 - depth);
				g.FillRectangle(Brushes.Gray, rect.X, rect.Y + rect.Height - depth, rect.Width, depth);
			}
			else
			{
				// Released mirrors this: a Gainsboro band of height depth at the top, DarkGray
				// down to the middle, and a Silver lower half.
				g.FillRectangle(Brushes.Gainsboro, rect.X, rect.Y, rect.Width, depth);
				g.FillRectangle(Brushes.DarkGray, rect.X, rect.Y + depth, rect.Width, rect.Height / 2 - depth);
				g.FillRectangle(Brushes.Silver, rect.X, rect.Y + rect.Height /2, rect.Width, rect.Height / 2);
			}

			//led
			if(Pressed)
				ledBrush = new SolidBrush(activeLedColor);
			else
				ledBrush = new SolidBrush(inactiveLedColor);

			// A 4-pixel-high LED strip, inset 3 pixels at the sides and placed depth + 3 below the
			// top; when pressed it moves up by depth.
			Rectangle	ledRect = new Rectangle(rect.X + 3, rect.Y + depth + 3, rect.Width - 7, 4);
			if(Pressed)
				ledRect.Y -= depth;
			g.FillRectangle(ledBrush, ledRect);

			//draw stripes
			if(faceStyle != FaceStyle.Smooth)
			{
				// Stripes run in the lower half, from height/2 + 2 down to p, every 3 pixels. With
				// height 48 and depth 4 that gives y = 26 … 44 when released and 26 … 38 when
				// pressed.
				int	p = rect.Height - 4;
				if(Pressed)
					p -= depth;
				Pen	lightPen = SystemPens.ControlLightLight,
					darkPen = SystemPens.ControlDark;

				// RaisedNotch swaps the pens, so the light line of each pair is drawn above the
				// dark one.
				if(faceStyle == FaceStyle.RaisedNotch)
				{
					darkPen = SystemPens.ControlLightLight;
					lightPen = SystemPens.ControlDark;
				}

				for(int	yy = rect.Height / 2 + 2; yy <= p; yy += 3)
				{
					g.DrawLine(darkPen, rect.X + 2, rect.Y + yy, rect.X + rect.Width - 4, rect.Y + yy);
					g.DrawLine(lightPen, rect.X + 2, rect.Y + yy + 1, rect.X + rect.Width - 4, rect.Y + yy + 1);
				}
			}
		}
		#endregion

		#region Overrides
	
		protected override void Draw(Graphics g, Rectangle r)
		{
			// The base draws first, so the toggle face paints over it.
			base.Draw(g, r);

			DrawToggle(g);
		}

		#endregion

		#region Public Properties
			
		[Category("Appearance")]
		[DefaultValue(typeof(Color), "LightGreen")]
		[Description("Active led color")]
		public Color ActiveLedColor
		{
			get		{ return activeLedColor;}
			set		
			{	
				if(activeLedColor != value)
				{
					activeLedColor = value;
					Invalidate();
				}
			}
		}

		
		[DefaultValue(ButtonBehaviour.CheckBox)]
		public override ButtonBehaviour Behaviour
		{
			get{ return base.Behaviour;}
			set{ base.Behaviour = value;}
		}

		
		protected override Size DefaultSize
		{
			get
			{
				return new Size(32, 48);
			}
		}

		
		[Category("Appearance")]
		[Description("Press depth")]
		[DefaultValue(4)]
		public int Depth
		{
			get			{ return depth;}
			set			
			{	
				if(depth != value)
				{
					depth = value;
					Invalidate();
				}
			}
		}


		[Category("Appearance")]
		[Description("Control face appearrance")]
		[DefaultValue(FaceStyle.RaisedNotch)]
		public FaceStyle FaceStyle
		{
			get		{ return faceStyle;}
			set		{ if(faceStyle != value)
						{
							faceStyle = value;
							Invalidate();
						}
					}
		}


		[Category("Appearance")]
		[Description("Inactive led color")]
		[DefaultValue(typeof(Color), "Green")]
		public Color InactiveLedColor
		{
			get	{ return inactiveLedColor;}
			set	{ if(inactiveLedColor != value)
				{
					inactiveLedColor = value;
					Invalidate();
				}
			}
		}
		#endregion

		#region Members
		
		private Color activeLedColor = Color.LightGreen;
		private int depth = 4;
		private FaceStyle faceStyle = FaceStyle.RaisedNotch;
		private Color inactiveLedColor = Color.Green;
		#endregion
	}
}
