using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Support class for controls like GradientBar.
	/// Provides two powerfull functionalities - declaratrive bevel appearance and
	/// flexible shape construction with several kinds of shapes.
	/// </summary>
	class GraphicsUtils
	{

	#region Bevel

		/// <summary>
		/// Draws bevel with specified style on given graphics surface inside given rectangle
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to draw bevel inside</param>
		/// <param name="style">kind of bevel to draw</param>
		public static void DrawBevel(Graphics g, Rectangle rect, BevelStyle style)
		{
			// None draws nothing. Every other style draws at least one one-pixel outline, with the
			// far lines at Location + Size.
			if(style != BevelStyle.None)
			{
				// p2 is exclusive-style, so the last line falls on rect.Right and rect.Bottom.
				// Callers pass a size one less than the area they want.
				Point	p1 = rect.Location,
						p2 = rect.Location + rect.Size;

				// colors for bevelling
				Pen light = SystemPens.ControlLightLight,
					dark = SystemPens.ControlDark,
					topLeft = Pens.Black,
					bottomRight = Pens.Black;

				// color selection depending on bevelling style
				switch(style)
				{
					case BevelStyle.Flat:
						topLeft = dark;
						bottomRight = dark;
						break;
					case BevelStyle.Single:
						topLeft = Pens.Black;
						bottomRight = Pens.Black;
						break;
					case BevelStyle.Double:
						topLeft = Pens.Black;
						bottomRight = Pens.Black;
						break;
					case BevelStyle.Raised:
						topLeft = light;
						bottomRight = dark;
						break;
					case BevelStyle.Lowered:
						topLeft = dark;
						bottomRight = light;
						break;
					case BevelStyle.DoubleRaised:
						topLeft = light;
						bottomRight = dark;
						break;
					case BevelStyle.DoubleLowered:
						topLeft = dark;
						bottomRight = light;
						break;
					case BevelStyle.FrameRaised:
						topLeft = light;
						bottomRight = dark;
						break;
					case BevelStyle.FrameLowered:
						topLeft = dark;
						bottomRight = light;
						break;
				}

				// draw main bevel border
				g.DrawLine(topLeft, p1.X, p1.Y, p1.X, p2.Y);
				g.DrawLine(topLeft, p1.X, p1.Y, p2.X, p1.Y);
				g.DrawLine(bottomRight, p1.X, p2.Y, p2.X, p2.Y);
				g.DrawLine(bottomRight, p2.X, p1.Y, p2.X, p2.Y);

				// draw second border for some styles
				if(style == BevelStyle.Double
					|| style == BevelStyle.DoubleRaised
					|| style == BevelStyle.DoubleLowered
					|| style == BevelStyle.FrameLowered
					|| style == BevelStyle.FrameRaised)
				{
					// Frame styles swap the pens for the inner line so it contrasts with the outer
					// one and looks like a groove or ridge.
					if(style == BevelStyle.FrameLowered || style == BevelStyle.FrameRaised)
					{
						Pen	p = topLeft;
						topLeft = bottomRight;
						bottomRight = p;
					}
					// The second outline is inset by one pixel on every side.
					p1.X += 1;
					p1.Y += 1;
					p2.X -= 1;
					p2.Y -= 1;
					g.DrawLine(topLeft, p1.X, p1.Y, p1.X, p2.Y);
					g.DrawLine(topLeft, p1.X, p1.Y, p2.X, p1.Y);
					g.DrawLine(bottomRight, p1.X, p2.Y, p2.X, p2.Y);
					g.DrawLine(bottomRight, p2.X, p1.Y, p2.X, p2.Y);
				}
			}
		}

	#endregion Bevel

	
	#region Shapes
		/// <summary>
		/// Draws shape of specified kind with given color on specified graphics surface
		/// inside given rectangle
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to bound shape</param>
		/// <param name="shape">Kind of the shape to constuct and draw</param>
		/// <param name="color">Color to use for drawing</param>
		public static void DrawShape(Graphics g, Rectangle rect, ShapeKinds shape, Color color)
		{
			// A new Pen is created on each call.
			DrawShape(g, rect, shape, new Pen(color));
		}

		
		/// <summary>
		/// Draws shape of specified kind with given pen object on specified graphics surface
		/// inside given rectangle
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to bound shape</param>
		/// <param name="shape">Kind of the shape to constuct and draw</param>
		/// <param name="pen">Pen to use for drawing</param>
		public static void DrawShape(Graphics g, Rectangle rect, ShapeKinds shape, Pen pen)
		{
			GraphicsPath	p = ShapeGenerator.GenerateShape(shape, rect);

			g.DrawPath(pen, p);
		}

		/// <summary>
		/// Draws shape of specific kind with given color on graphics surface inside 
		/// specified rectangle
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to bound shape</param>
		/// <param name="shape">Kind of the shape to constuct and draw</param>
		/// <param name="brush">Brush to use for drawing</param>
		public static void FillShape(Graphics g, Rectangle rect, ShapeKinds shape, Brush brush)
		{
			GraphicsPath	p = ShapeGenerator.GenerateShape(shape, rect);

			g.FillPath(brush, p);
		}


		/// <summary>
		/// Draws shape of specified kind with given color on graphics surface inside 
		/// specified rectangle
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to bound shape</param>
		/// <param name="shape">Kind of the shape to constuct and draw</param>
		/// <param name="color">Color to use for drawing</param>
		public static void FillShape(Graphics g, Rectangle rect, ShapeKinds shape, Color color)
		{
			FillShape(g, rect, shape, new SolidBrush(color));
		}

		/// <summary>
		/// Draws 3D shape of specified kind on graphics surface using given color and
		/// combining highlights to create effect.
		/// </summary>
		/// <param name="g">Graphics surface to draw on</param>
		/// <param name="rect">Rectangle to bound shape</param>
		/// <param name="shape">Kind of the shape to constuct and draw</param>
		/// <param name="color">Color to use for drawing</param>
		/// <param name="invert">If it is true than Center of the highlit area is on bottom area
		/// of the shape otherwise it's on top of it.</param>
		public static void FillShape3D(Graphics g, Rectangle rect, ShapeKinds shape, Color color, bool invert)
		{
			// deviate highlight center applying such operations to larger rectangle
			Rectangle	r = rect;
			// Builds a larger rectangle that is offset toward the top-left, to move the gradient
			// centre. With invert, the 2x rectangle starting 20% before rect puts its centre at
			// 80% of rect, lower down. Otherwise, 1.85x starting 60% before puts it at about
			// 32.5%, higher up.
			if(invert)
			{
				r.X -= (int)(r.Width * 0.2F);
				r.Y -= (int)(r.Height * 0.2F);
				r.Height = (int)(r.Height * 2.0F);
				r.Width = (int)(r.Width * 2.0F);
			}
			else
			{
				r.X -= (int)(r.Width * 0.6F);
				r.Y -= (int)(r.Height * 0.6F);
				r.Height = (int)(r.Height * 1.85F);
				r.Width = (int)(r.Width * 1.85F);
			}

			// highlight work only for rects and ellipses
			ShapeKinds		s = ShapeKinds.Rectangle;
			// The highlight shape is rectangular for every shape except ellipses.
			if(shape == ShapeKinds.Ellipse)
				s = ShapeKinds.Ellipse;

			// Full colour at the centre, fading to 70% brightness at the edge of the enlarged
			// shape.
			PathGradientBrush	b = new PathGradientBrush(ShapeGenerator.GenerateShape(s, r));
			b.CenterColor = color;
			b.SurroundColors = new Color[]{ScaleColor(color, 0.7F)};

			// The original rect and shape are filled, so the enlarged gradient only changes where
			// the highlight falls.
			FillShape(g, rect, shape, b);

		}

	#endregion Shapes

	#region Color

		/// <summary>
		/// Gradient color calculation - generate color between to specified ones
		/// using position which should be specified between 0.0 and 1.0.
		/// The higher position's value close to destination color.
		/// </summary>
		/// <param name="startColor">Starting point color of gradient</param>
		/// <param name="endColor">Destination color of gradient</param>
		/// <param name="position">Position of the generated color between two source colors.</param>
		/// <returns>Generated color</returns>
		public static Color GradientColor(Color startColor, Color endColor, float position)
		{
			// Linear blend: position 0 gives startColor and 1 gives endColor. Alpha is dropped, so
			// the result is always opaque. Values below 0 are not clamped, and FromArgb throws on
			// them.
			int	r = (int)(startColor.R * (1 - position) + endColor.R * position),
				g = (int)(startColor.G * (1 - position) + endColor.G * position),
				b = (int)(startColor.B * (1 - position) + endColor.B * position);

			// Clamping matters only for a position above 1, where the blend can exceed 255.
			if(r > 255)
				r = 255;
			if(g > 255)
				g = 255;
			if(b > 255)
				b = 255;

			return Color.FromArgb(r,g,b);
		}

		/// <summary>
		/// Applies smiple scale factor to color values to generate another color.
		/// </summary>
		/// <param name="sourceColor">Color to scale</param>
		/// <param name="scale">Scale factor</param>
		/// <returns>Scaled color value</returns>
		public static Color ScaleColor(Color sourceColor, float scale)
		{
			// Scales each channel and returns an opaque color. With a scale of 0.7, a channel of
			// 200 becomes 140. Scales above 1 are clamped at 255, while negative scales would
			// throw in FromArgb.
			int	r = (int)(sourceColor.R * scale),
				g = (int)(sourceColor.G * scale),
				b = (int)(sourceColor.B * scale);

			if(r > 255)
				r = 255;
			if(g > 255)
				g = 255;
			if(b > 255)
				b = 255;

			return Color.FromArgb(r,g,b);
		}

		/// <summary>
		/// Converts any color to transparent with alpha according to alpha specified.
		/// </summary>
		/// <param name="sourceColor">Color to process</param>
		/// <param name="alpha">Transperancy alpha (0.0 to 1.0)</param>
		/// <returns>Transparent color</returns>
		public static Color TransparentColor(Color sourceColor, float alpha)
		{
			// Alpha 0.5 gives 127, because the value is truncated and not rounded. Values outside
			// 0 to 1 throw.
			return Color.FromArgb((int)(alpha * 255), sourceColor.R, sourceColor.G, sourceColor.B);
		}
	#endregion Color
	
	}
}
