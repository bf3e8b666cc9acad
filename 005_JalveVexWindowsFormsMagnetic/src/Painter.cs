/*
 * Static painting helpers: each fill or outline asks ShapeGenerator.GenerateShape for a path of
 * the chosen kind inside a rectangle and paints it, and the Color overloads build a pen or solid
 * brush and pass it on. FillShapeButton chooses a flat, vertical-gradient or radial 3D face from
 * one base color, and the gradients darken that color with ScaleColor. PaintBevel draws one or two
 * border rings with system pens, and PaintText3D layers shadow and highlight copies under a
 * string.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace JalveVex.Windows.Forms.Magnetic
{
	class Painter
	{
		
		public static void DrawShape(Graphics g, Rectangle rect, ShapeKinds shape, Color color)
		{
			DrawShape(g, rect, shape, new Pen(color));
		}
		public static void DrawShape(Graphics g, Rectangle rect, ShapeKinds shape, Pen pen)
		{
			GraphicsPath path = ShapeGenerator.GenerateShape(shape, rect);
			g.DrawPath(pen, path);
		}
		public static void FillShape(Graphics g, Rectangle rect, ShapeKinds shape, Brush brush)
		{
			GraphicsPath path = ShapeGenerator.GenerateShape(shape, rect);
			g.FillPath(brush, path);
		}
		public static void FillShape(Graphics g, Rectangle rect, ShapeKinds shape, Color color)
		{
			FillShape(g, rect, shape, new SolidBrush(color));
		}
		
		public static void FillShape3D(Graphics g, Rectangle rect, ShapeKinds shape, Color color, bool invert)
		{
			// The gradient is laid over a larger rectangle shifted up and left, so its center,
			// where the full color sits, lands off the shape's center. The offsets use the old
			// size because they are computed before Width and Height change. For 100 x 40 at
			// (0,0), invert gives (-20,-8) 200 x 80 with center (80,32), lower right; otherwise it
			// gives (-60,-24) 185 x 74 with center (32.5,13), upper left.
			Rectangle newRect = rect;
		   	if(invert)
			{	
				newRect.X -= (int)(newRect.Width * 0.2f);
				newRect.Y -= (int)(newRect.Height * 0.2f);
				newRect.Height = (int)(newRect.Height * 2);
				newRect.Width = (int)(newRect.Width * 2);
			}
			else
			{
				newRect.X -= (int)(newRect.Width * 0.6f);
				newRect.Y -= (int)(newRect.Height * 0.6f);
				newRect.Height = (int)(newRect.Height * 1.85f);
				newRect.Width = (int)(newRect.Width * 1.85f);
			}
				
			// Only an ellipse gets an elliptical gradient; every other shape, arrows and triangles
			// included, is lit through a rectangle.
			ShapeKinds kind = ShapeKinds.Rectangle;
			if(shape == ShapeKinds.Ellipse)
			{
				kind = ShapeKinds.Ellipse;
			}

			PathGradientBrush brush = new PathGradientBrush(ShapeGenerator.GenerateShape(kind, newRect));
			brush.CenterColor = color;
			// The rim of the gradient is the base color at half strength.
			brush.SurroundColors = new Color[] {ScaleColor(color, 0.5f)};
			FillShape(g, rect, shape, brush);
		}
		
	    public static void FillShapeButton(Graphics g, Rectangle rect, ButtonFaceStyle style, ShapeKinds shape, Color color, bool invert)
		{	
			// An empty face has nothing to fill (GDI+ refuses gradients on it); Mono paints
			// zero-width buttons where Windows does not.
			if(rect.Width <= 0 || rect.Height <= 0) return;
			switch(style)
			{
				case ButtonFaceStyle.Flat:
					FillShape(g, rect, shape, color);
					break;
				case ButtonFaceStyle.Gradient:
					FillShapeGradient(g, rect, shape, color, invert);
					break;
				case ButtonFaceStyle.Gradient3D:
					FillShape3D(g, rect, shape, color, invert);
					break;
				default:
					break;
			}
		}
		
		public static void FillShapeGradient(Graphics g, Rectangle rect, ShapeKinds shape, Color color, bool invert)
		{
			Brush brush;
			// The gradient runs vertically between the color and 60% of it: lighter on top
			// normally, darker on top when inverted. For (200,100,50) the other end is
			// (120,60,30).
			if(invert)
			{
				brush = new LinearGradientBrush(rect, ScaleColor(color, 0.6F), color, LinearGradientMode.Vertical);
			}
			else
			{
				brush = new LinearGradientBrush(rect, color, ScaleColor(color, 0.6F), LinearGradientMode.Vertical);
			}
			FillShape(g, rect, shape, brush);
		}
		public static void PaintBevel(Graphics g, BevelStyles style, Rectangle rect)
		{
			  
			if (style != BevelStyles.None)
			{
				Point pt1 = rect.Location;
				Point pt2 = rect.Location + rect.Size;
				Pen lightPen = SystemPens.ControlLightLight;
				Pen darkPen = SystemPens.ControlDark;
				Pen outPen = Pens.Black;
				Pen inPen = Pens.Black;
				switch(style)
				{
					case BevelStyles.Flat:
						outPen = darkPen;
						inPen = darkPen;
						break;
					case BevelStyles.Single:
						outPen = Pens.Black;
						inPen = Pens.Black;
						break;
					case BevelStyles.Double:
						outPen = Pens.Black;
						inPen = Pens.Black;
						break;
					case BevelStyles.Raised:
						outPen = lightPen;
						inPen = darkPen;
						break;
					case BevelStyles.Lowered:
						outPen = darkPen;
						inPen = lightPen;
						break;
					case BevelStyles.DoubleRaised:
						outPen = lightPen;
						inPen = darkPen;
						break;
					case BevelStyles.DoubleLowered:
						outPen = darkPen;
						inPen = lightPen;
						break;
					case BevelStyles.FrameRaised:
						outPen = lightPen;
						inPen = darkPen;
						break;
					case BevelStyles.FrameLowered:
						outPen = darkPen;
						inPen = lightPen;
						break;
					default:
						break;
				}
				// The outer pen draws the left and top edges and the inner pen the bottom and
				// right ones, so a light outer pen reads as raised and a dark one as lowered.
				g.DrawLine(outPen, pt1.X, pt1.Y, pt1.X, pt2.Y);
				g.DrawLine(outPen, pt1.X, pt1.Y, pt2.X, pt1.Y);
				g.DrawLine(inPen, pt1.X, pt2.Y, pt2.X, pt2.Y);
				g.DrawLine(inPen, pt2.X, pt1.Y, pt2.X, pt2.Y);
				if(style == BevelStyles.Double || style == BevelStyles.DoubleRaised || style == BevelStyles.DoubleLowered || style == BevelStyles.FrameLowered || style == BevelStyles.FrameRaised)
				{
					// Frame styles swap pens for the second ring, which sits one pixel inside the
					// first, so the two rings contrast into a ridge or groove.
					if(style == BevelStyles.FrameLowered || style == BevelStyles.FrameRaised)
					{
						Pen temp = outPen;
						outPen = inPen;
						inPen = temp;
					}
					pt1.X += 1;
					pt1.Y += 1;
					pt2.X -= 1;
					pt2.Y -= 1;
					g.DrawLine(outPen, pt1.X, pt1.Y, pt1.X, pt2.Y);
					g.DrawLine(outPen, pt1.X, pt1.Y, pt2.X, pt1.Y);
					g.DrawLine(inPen, pt1.X, pt2.Y, pt2.X, pt2.Y);
					g.DrawLine(inPen, pt2.X, pt1.Y, pt2.X, pt2.Y);
				}
			}
			
		}
		public static void PaintText3D(Graphics g, string text, Text3D text3D, Font font, Brush brush, Rectangle txtRect, StringFormat format)
		{
			// Draw order matters: the shadow at +2 goes first, the highlight at +1 over it, then
			// the main text on top, so each later pass covers part of the earlier one.
			if(text3D.Shadow)
			{
				Rectangle r = new Rectangle(new Point(txtRect.X + 2, txtRect.Y + 2), txtRect.Size);
				g.DrawString(text, font, new SolidBrush(text3D.ShadowColor), r, format);
			}
			if(text3D.Highlight)
			{
				Rectangle r = new Rectangle(new Point(txtRect.X + 1, txtRect.Y + 1), txtRect.Size);
				g.DrawString(text, font, new SolidBrush(text3D.HighlightColor), r, format);
			}
			
			g.DrawString(text, font, brush, txtRect, format);
		}
		
		public static Color ScaleColor(Color sourceColor, float scale)
		{
			// Each channel is multiplied and truncated, then capped at 255 so scales above 1 still
			// give a valid color; alpha is not carried over and the result is opaque. A scale of
			// 0.5 on (200,100,50) gives (100,50,25).
			int r = (int) (sourceColor.R * scale);
			int g = (int) (sourceColor.G * scale);
			int b = (int) (sourceColor.B * scale);
			if(r > 255) r = 255;
			if(g > 255) g = 255;
			if(b > 255) b = 255;
			return Color.FromArgb(r, g, b);
		}
	}
}
