/*
 * Draws a vertical slider as a liquid tank: a cylinder with a rounded bottom, filled with liquid
 * up to the current value. DrawBar is called by the slider base. It builds the tank outline with
 * CreatePath and fills it with the tank colour. It then fills a narrower liquid column with its
 * top surface ellipse, lays a translucent shading gradient over the whole tank, and draws the rim
 * ellipse at the top last. Each appearance property repaints through Invalidate only when its
 * value actually changes.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Windows.Forms.Design;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(AdvancedTank))]
	[DefaultEvent("ValueChanged")]
	[DefaultProperty("Value")]
	public class AdvancedTank : AdvancedSliderBase
	{
		#region Members

		private int depth = 8;
		private Color liquidColor = Color.Blue;
		private Color tankColor = Color.Gainsboro;
		private int tankWidth = 3;

		#endregion

		#region Construction & Initialization

		/// <summary>
		/// Orientation is assigned through the overridden setter, which accepts only Vertical.
		/// </summary>
		public AdvancedTank()
		{
			Orientation = Orientation.Vertical;
			BarWidth = 30;
			IndicatorWidth = 35;
			BarIndent = 25;
		}

		#endregion

		#region Private Methods

		/// <summary>
		/// In vertical form the path runs down the rectangle's left side. It then follows a lower
		/// half circle of diameter ir.Width, which bulges ir.Width/2 below the rectangle, and goes
		/// back up the right side; CloseFigure joins the top.
		/// </summary>
		private GraphicsPath CreatePath(Rectangle ir)
		{
			GraphicsPath	p = new GraphicsPath();

			if(Orientation == Orientation.Horizontal)
			{
				p.StartFigure();
				p.AddLine(ir.X, ir.Y, ir.X + ir.Width, ir.Y);
				p.AddArc(ir.X + ir.Width - ir.Height / 2, ir.Y, ir.Height, ir.Height, -90, 180);
				p.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X, ir.Y + ir.Height);
				p.AddArc(ir.X - ir.Height / 2, ir.Y, ir.Height, ir.Height, 90, 180);
				p.CloseFigure();

				return p;
			}
			else
			{
				p.StartFigure();
				p.AddLine(ir.X, ir.Y, ir.X, ir.Y + ir.Height);
				p.AddArc(ir.X, ir.Y - ir.Width / 2 + ir.Height, ir.Width, ir.Width, 0, 180);
				p.AddLine(ir.X + ir.Width, ir.Y + ir.Height, ir.X + ir.Width, ir.Y);
				p.CloseFigure();

				return p;
			}
		}

		/// <summary>
		/// Angle 0 in the vertical case runs the gradient across the tank's width. The four-stop
		/// blend replaces the two constructor colours: translucent black at the left edge,
		/// translucent white a quarter across, fully clear at the middle, and translucent black
		/// again at the right edge.
		/// </summary>
		private LinearGradientBrush CreateTransparencyGradient(Rectangle gradRect)
		{
			Color		b1 = Color.FromArgb(128, 0, 0, 0),
						b2 = Color.FromArgb(128, 255, 255, 255),
						b3 = Color.FromArgb(0, 0, 0, 0),
						b4 = Color.FromArgb(100, 0, 0, 0);

			int	z = (Orientation == Orientation.Horizontal) ? 90 : 0;

			LinearGradientBrush gb = new LinearGradientBrush(gradRect, b4, b1, z);
			ColorBlend cb = new ColorBlend(4);
			cb.Positions[0] = 0.0f;
			cb.Positions[1] = 0.25f;
			cb.Positions[2] = 0.50f;
			cb.Positions[3] = 1.0f;
			cb.Colors[0] = Color.FromArgb(128, 0, 0, 0);
			cb.Colors[1] = Color.FromArgb(128, 255, 255, 255);
			cb.Colors[2] = Color.FromArgb(0, 0, 0, 0);
			cb.Colors[3] = Color.FromArgb(100, 0, 0, 0);

			gb.InterpolationColors = cb;

			return gb;
		}

		#endregion

		#region Overrides

		protected override void DrawBar(Graphics g)
		{
			g.SmoothingMode = SmoothingMode.AntiAlias;

			Rectangle	tankRect = BarRectangle;
			// Raising the top by a third of the width and growing the height by the same amount
			// keeps the bottom fixed. For example, width 30 moves Y up 10 and adds 10 to Height.
			tankRect.Y -= tankRect.Width / 3;
			tankRect.Height += tankRect.Width / 3;
			GraphicsPath	tankPath = CreatePath(tankRect);

			Rectangle	gradRect = tankRect;
			// The gradient rectangle is stretched by half the width above and below, so it also
			// spans the rounded bottom that CreatePath adds under the rectangle.
			if(Orientation == Orientation.Horizontal)
				gradRect.Inflate(tankRect.Height / 2, 0);
			else
				gradRect.Inflate(0, tankRect.Width / 2);
			
			//draw tank back border
			Brush		backBrush = new SolidBrush(tankColor);
			g.FillPath(backBrush, tankPath);

			// At Minimum no liquid is drawn, only the empty tank, its shading and the rim.
			if(Value > Minimum)
			{
				//display
				Rectangle	displayRect = tankRect;
				if(Orientation == Orientation.Horizontal) 
					displayRect.Width = ValueToPoint(Value).X - displayRect.X;
				else
				{
					// The liquid runs from the value's y position down to the bottom of the tank
					// rectangle.
					displayRect.Y = ValueToPoint(Value).Y;
					displayRect.Height = tankRect.Y + tankRect.Height - displayRect.Y;
				}
				// Shrinking by tankWidth at both sides and at the bottom leaves a band of tank
				// colour showing as the wall.
				displayRect.Inflate(-tankWidth, 0);
				displayRect.Height -= tankWidth;

				GraphicsPath	displayPath = CreatePath(displayRect);
				// The body uses 70% of each RGB channel of the liquid colour, so the full-strength
				// surface ellipse stands out against it.
				Brush			displayBrush = new SolidBrush(GraphicsUtils.ScaleColor(liquidColor, 0.7f));

				g.FillPath(displayBrush, displayPath);

				//top
				if(depth > 0)
				{
					Point	valuePoint = ValueToPoint(Value);
					// The surface ellipse is centred on the value line, 2 × depth tall, and inset
					// by tankWidth so it sits inside the wall.
					Rectangle	ellipseRect = new Rectangle(tankRect.X, valuePoint.Y - depth, tankRect.Width, depth * 2);
					ellipseRect.Inflate(-tankWidth, -tankWidth);
					g.FillEllipse(new SolidBrush(GraphicsUtils.ScaleColor(liquidColor, 1.0f)), ellipseRect);
				}
			} //value

			//draw transparency gradient on display path
			Brush	transBrush = CreateTransparencyGradient(gradRect);
			// This is drawn after the liquid, so the wall and the liquid receive the same shading.
			g.FillPath(transBrush, tankPath);

			//draw back ellipse
			if(depth > 0)
			{
				// The rim is drawn last, over the gradient. It is an outer ellipse in 80% tank
				// colour with an ellipse inset by tankWidth in full tank colour, both centred on
				// the tank's top edge.
				Rectangle	ellipseRect = new Rectangle(tankRect.X, tankRect.Y - depth, tankRect.Width, depth * 2);
				g.FillEllipse(new SolidBrush(GraphicsUtils.ScaleColor(tankColor, 0.8f)), ellipseRect);
				ellipseRect.Inflate(-tankWidth, -tankWidth);
				g.FillEllipse(new SolidBrush(GraphicsUtils.ScaleColor(tankColor, 1.0f)), ellipseRect);
			}

			g.SmoothingMode = SmoothingMode.Default;
		}

		protected override Size DefaultSize
		{
			get
			{
				return new Size(100, 200);
			}
		}

		
		#endregion

		#region Public Properties

		/// <summary>
		/// A depth of 0 or less skips both the liquid surface ellipse and the rim ellipse.
		/// </summary>
		[Category("Appearance")]
		[Description("3D depth")]
		[DefaultValue(8)]
		public int Depth
		{
			get	{ return depth;}
			set	
			{	if(value != depth)
				{
					depth = value;
					Invalidate();
				}
			}
		}

		
		[Category("Appearance")]
		[Description("Color of the liquid")]
		[DefaultValue(typeof(Color), "Blue")]
		public Color LiquidColor
		{
			get	{ return liquidColor;}
			set { if(value != liquidColor) 
				{
					liquidColor = value;
					Invalidate();
				}
			}
		}

		[Browsable(false)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public override Orientation Orientation
		{
			get{ return base.Orientation;}
			// Any value other than Vertical throws, so the tank is always drawn vertically.
			set 
			{ 
				//currently driect orientation not supported
				if(value != Orientation.Vertical)
					throw new Exception("Horizontal orientation not supported");

				base.Orientation = value;
			}
		}


		[Category("Appearance")]
		[Description("Color of the tank")]
		[DefaultValue(typeof(Color), "Gainsboro")]
		public Color TankColor
		{
			get		{ return tankColor;}
			set		
			{	if(value != tankColor)
				{
					tankColor = value;
					Invalidate();
				}
			}
		}

		[Category("Appearance")]
		[Description("Width of the tank")]
		[DefaultValue(3)]
		public int TankWidth
		{
			get		{ return tankWidth;}
			set		{	if(value != tankWidth)
						{
							tankWidth = value;
							Invalidate();
						}
					}
		}

		#endregion
	}
}
