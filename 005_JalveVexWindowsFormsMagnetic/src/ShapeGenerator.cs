/*
 * Builds GDI+ GraphicsPath outlines for the ShapeKinds values it handles, each fitted to a
 * caller's rectangle; Painter fills and strokes these paths. GenerateShape is the single public
 * entry: it adds rectangles, ellipses and arcs directly, and turns polygon kinds into one closed
 * figure from a point array. The point arrays for shafted arrows, block arrows and the tag,
 * chevron and bent arrows come from the private helpers Arrow, RectArrow and PointedShape. Sizes
 * scale with the rectangle, and head or corner sizes are capped by the smaller side so narrow
 * rectangles keep their shape.
 */
using System;
using System.Drawing.Drawing2D;
using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Windows.Forms.Magnetic
{
	/// <summary>
	/// Generates graphics paths
	/// </summary>
	public class ShapeGenerator
	{
		/// <summary>
		/// Seven-point outline of an arrow with a narrow shaft: griph insets the shaft from both
		/// sides by 30% of the cross width, and d, the head length, is half the smaller side. For
		/// UpArrow at (0,0) 40 x 100, griph is 12 and d is 20, so the shaft runs at x 12 to 28 from
		/// y 100 up to 20, and the head spans x 0 to 40 up to the tip (20,0). Kinds other than the
		/// four arrows return null; GenerateShape calls it only with those four.
		/// </summary>
		static PointF[] Arrow(Rectangle rectangle, ShapeKinds shape)
		{
			// A float copy keeps halves and fractions from being truncated.
			RectangleF rect = rectangle;
			switch(shape)
			{
				case ShapeKinds.UpArrow:
					float griph = rect.Width * 0.3F;
					
					float d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptUpArrow = 
						{
							new PointF(rect.X + griph, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width - griph, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width - griph, rect.Y + d),
							new PointF(rect.X + rect.Width, rect.Y + d),
							new PointF(rect.X + rect.Width / 2, rect.Y),
							new PointF(rect.X, rect.Y + d),
							new PointF(rect.X + griph, rect.Y + d)
						};
					return ptUpArrow;
				// The down arrow uses the same measures, flipped top to bottom.
				case ShapeKinds.DownArrow:
					griph = rect.Width * 0.3F;
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptDownArrow = 
						{
							new PointF(rect.X + griph, rect.Y),
							new PointF(rect.X + rect.Width - griph, rect.Y),
							new PointF(rect.X + rect.Width - griph, rect.Y + rect.Height - d),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height - d),
							new PointF(rect.X + rect.Width / 2, rect.Y + rect.Height),
							new PointF(rect.X, rect.Y + rect.Height - d),
							new PointF(rect.X + griph, rect.Y + rect.Height - d)
						};
					return ptDownArrow;
				case ShapeKinds.LeftArrow:
					// Horizontal arrows take the shaft inset from the height instead.
					griph = rect.Height * 0.3F;
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptLeftArrow = 
						{
							new PointF(rect.X + rect.Width, rect.Y + griph),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height - griph),
							new PointF(rect.X + d, rect.Y + rect.Height - griph),
							new PointF(rect.X + d, rect.Y + rect.Height),
							new PointF(rect.X , rect.Y + rect.Height / 2),
							new PointF(rect.X + d, rect.Y),
							new PointF(rect.X + d, rect.Y + griph)
		
						};
					return ptLeftArrow;
				case ShapeKinds.RightArrow:
					griph = rect.Height * 0.3F;
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptRightArrow = 
						{
							new PointF(rect.X, rect.Y + griph),
							new PointF(rect.X, rect.Y + rect.Height - griph),
							new PointF(rect.X + rect.Width - d, rect.Y + rect.Height - griph),
							new PointF(rect.X + rect.Width - d, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height / 2),
							new PointF(rect.X + rect.Width - d, rect.Y),
							new PointF(rect.X + rect.Width - d, rect.Y + griph)
						};
					return ptRightArrow;
			}
			return null;
		}
		public static GraphicsPath GenerateShape(ShapeKinds shape, Rectangle rectangle)
		{
			RectangleF rect = rectangle;
			// A new path is built on each call.
			GraphicsPath myPath = new GraphicsPath();
			// An empty rectangle gives an empty path (GDI+ refuses arcs of no size).
			if (rectangle.Width <= 0 || rectangle.Height <= 0) return myPath;
			switch (shape)
			{
				case ShapeKinds.Rectangle:
					myPath.AddRectangle(rectangle);
					return myPath;
				
				case ShapeKinds.RoundedRectangle:
					// The corner radius is a fifth of the smaller side; for 100 x 50, d is 10 and
					// each corner arc fits a 20 x 20 box. Edges and arcs run clockwise from the
					// top edge, each arc starting where the last line ended.
					float d = Math.Min(rect.Height / 5, rect.Width / 5); 
					myPath.StartFigure();
					myPath.AddLine(rect.Left + d, rect.Top, rect.Right - d, rect.Top);
					myPath.AddArc(rect.Right - 2 * d, rect.Top, 2 * d, 2 * d, -90, 90);
					myPath.AddLine(rect.Right, rect.Top + d, rect.Right, rect.Bottom - d);
					myPath.AddArc(rect.Right - 2 * d, rect.Bottom - 2 * d, 2 * d, 2 * d, 0, 90);
					myPath.AddLine(rect.Right - d, rect.Bottom, rect.Left + d, rect.Bottom);
					myPath.AddArc(rect.Left, rect.Bottom - 2 * d, 2 * d, 2 * d, 90, 90);
					myPath.AddLine(rect.Left, rect.Bottom - d, rect.Left, rect.Top + d);
					myPath.AddArc(rect.Left, rect.Top, 2 * d, 2 * d, 180, 90);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Ellipse:
					myPath.AddEllipse(rectangle);
					return myPath;
				case ShapeKinds.Diamond:
					myPath.StartFigure();
					// The diamond's corners are the midpoints of the four sides, listed from the
					// top through left, bottom and right.
					PointF[] diam = { new PointF(rect.X + rect.Width / 2, rect.Y), new PointF(rect.X, rect.Y + rect.Height / 2), new PointF(rect.X + rect.Width / 2, rect.Y + rect.Height), new PointF(rect.X + rect.Width, rect.Y + rect.Height / 2) };
					myPath.AddLines(diam);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.UpArrow:
					myPath.StartFigure();			
					myPath.AddLines(Arrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.DownArrow:
					myPath.StartFigure();			
					myPath.AddLines(Arrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.LeftArrow:
					myPath.StartFigure();			
					myPath.AddLines(Arrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.RightArrow:
					myPath.StartFigure();			
					myPath.AddLines(Arrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.UpRectArrow:
					myPath.StartFigure();			
					myPath.AddLines(RectArrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.DownRectArrow:
					myPath.StartFigure();			
					myPath.AddLines(RectArrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.LeftRectArrow:
					myPath.StartFigure();			
					myPath.AddLines(RectArrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.RightRectArrow:
					myPath.StartFigure();			
					myPath.AddLines(RectArrow(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.UpTriangle:
					myPath.StartFigure();
					// Each triangle spans the full side opposite its apex, with the apex at the
					// middle of the other side.
					PointF[] paUp = { new PointF(rect.X, rect.Y + rect.Height), new PointF(rect.X + rect.Width, rect.Y + rect.Height), new PointF(rect.X + rect.Width / 2, rect.Y) };
					myPath.AddLines(paUp);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.DownTriangle:
					myPath.StartFigure();
					PointF[] paDown = { new PointF(rect.X, rect.Y), new PointF(rect.X + rect.Width, rect.Y), new PointF(rect.X + rect.Width / 2, rect.Y + rect.Height) };
					myPath.AddLines(paDown);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.LeftTriangle:
					myPath.StartFigure();
					PointF[] paLeft = { new PointF(rect.X + rect.Width, rect.Y), new PointF(rect.X + rect.Width, rect.Y + rect.Height), new PointF(rect.X, rect.Y + rect.Height / 2) };
					myPath.AddLines(paLeft);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.RightTriangle:
					myPath.StartFigure();
					PointF[] paRight = { new PointF(rect.X, rect.Y), new PointF(rect.X, rect.Y + rect.Height), new PointF(rect.X + rect.Width, rect.Y + rect.Height / 2) };
					myPath.AddLines(paRight);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Octagon:
					// Eight sides come from cutting each corner at 30% and 70% along each edge.
					float x = (float)0.3;
					float X = 1 - x;
					myPath.StartFigure();
					PointF[] pa =
						{
							new PointF(rect.X + rect.Width * x, rect.Y),
							new PointF(rect.X + rect.Width * X, rect.Y),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height * x),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height * X),
							new PointF(rect.X + rect.Width * X, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width * x, rect.Y + rect.Height),
							new PointF(rect.X, rect.Y + rect.Height * X),
							new PointF(rect.X, rect.Y + rect.Height * x)
						};
					myPath.AddLines(pa);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Parallelogram:
					// The slant is a third of the smaller side: the top edge starts that far right
					// of the left side and the bottom edge ends that far left of the right. For 90
					// x 60 it is 20.
					float draw = Math.Min(rect.Height / 3, rect.Width / 3); 
					myPath.StartFigure();
					PointF[] pt = {new PointF(rect.Left + draw, rect.Top), new PointF(rect.Right, rect.Top), new PointF(rect.Right - draw, rect.Bottom), new PointF(rect.Left, rect.Bottom)};
					myPath.AddLines(pt);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Arrow:
					myPath.StartFigure();
					// The plain Arrow kind reuses the right-pointing shafted arrow.
					myPath.AddLines(Arrow(rectangle, ShapeKinds.RightArrow));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.ArrowLeft:
				case ShapeKinds.ArrowRight:
				case ShapeKinds.Arrow2Left:
				case ShapeKinds.Arrow2Right:
				case ShapeKinds.Arrow90CW:
				case ShapeKinds.Arrow90CCW:
					myPath.StartFigure();
					myPath.AddLines(PointedShape(rectangle, shape));
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Right:
					// A half ellipse, at most half the width deep, closes the right end.
					float r = Math.Min(rect.Width / 2, rect.Height / 2);
					myPath.StartFigure();
					myPath.AddLine(rect.Left, rect.Top, rect.Right - r, rect.Top);
					myPath.AddArc(rect.Right - 2 * r, rect.Top, 2 * r, rect.Height, -90, 180);
					myPath.AddLine(rect.Right - r, rect.Bottom, rect.Left, rect.Bottom);
					myPath.CloseFigure();
					return myPath;
				case ShapeKinds.Left:
					// Mirror of Right: the half ellipse closes the left end, traced from the
					// bottom edge round to the top.
					r = Math.Min(rect.Width / 2, rect.Height / 2);
					myPath.StartFigure();
					myPath.AddLine(rect.Right, rect.Bottom, rect.Left + r, rect.Bottom);
					myPath.AddArc(rect.Left, rect.Top, 2 * r, rect.Height, 90, 180);
					myPath.AddLine(rect.Left + r, rect.Top, rect.Right, rect.Top);
					myPath.CloseFigure();
					return myPath;
				// Unlisted kinds give an empty path, so nothing is painted.
				default:
				return myPath;
			}
		}
		/// <summary>
		/// Outlines of the tag, chevron and bent arrows. Each is built pointing right (the bent
		/// arrow rising from the lower left) and mirrored across the rectangle for the left and
		/// counter-clockwise kinds.
		/// </summary>
		static PointF[] PointedShape(Rectangle rectangle, ShapeKinds shape)
		{
			RectangleF rect = rectangle;
			// The side coordinates are kept as floats so the mirror below can use L + R.
			float L = rect.Left, T = rect.Top, R = rect.Right, B = rect.Bottom;
			float midY = T + rect.Height / 2;
			PointF[] pts;
			switch (shape)
			{
				case ShapeKinds.ArrowLeft:
				case ShapeKinds.ArrowRight:
					// Tag: the point is a third of the height deep. For 90 x 60 it starts at x + 70.
					float tip = Math.Min(rect.Height / 3, rect.Width / 2);
					pts = new PointF[] { new PointF(L, T), new PointF(R - tip, T), new PointF(R, midY), new PointF(R - tip, B), new PointF(L, B) };
					break;
				case ShapeKinds.Arrow2Left:
				case ShapeKinds.Arrow2Right:
					// Chevron: point and notch are the same depth, so the band has a constant width.
					float depth = Math.Min(rect.Height / 2, rect.Width / 3);
					// For 90 x 60 at the origin, depth is 30: the top edge runs to x 60, the tip
					// is at (90,30) and the notch at (30,30).
					pts = new PointF[] { new PointF(L, T), new PointF(R - depth, T), new PointF(R, midY), new PointF(R - depth, B), new PointF(L, B), new PointF(L + depth, midY) };
					break;
				default:
					// Bent arrow: the head spans the top 60% of the height and points right; its
					// shaft, 30% of the height thick, turns down at the left to the bottom edge as a
					// leg 30% of the width wide.
					float headHalf = rect.Height * 0.3F;
					float head = Math.Min(2 * headHalf, rect.Width / 2);
					float bar = rect.Height * 0.15F;
					float leg = rect.Width * 0.3F;
					float barY = T + headHalf;
					pts = new PointF[]
						{
							new PointF(L, B),
							new PointF(L, barY - bar),
							new PointF(R - head, barY - bar),
							new PointF(R - head, T),
							new PointF(R, barY),
							new PointF(R - head, barY + headHalf),
							new PointF(R - head, barY + bar),
							new PointF(L + leg, barY + bar),
							new PointF(L + leg, B)
						};
					break;
			}
			if (shape == ShapeKinds.ArrowLeft || shape == ShapeKinds.Arrow2Left || shape == ShapeKinds.Arrow90CCW)
			{
				// Mirror across the vertical center line: x becomes L + R - x, so with L 10 and R
				// 110 a point at 100 moves to 20. The point order then runs the other way round,
				// but the closed figure is the same.
				for (int i = 0; i < pts.Length; i++)
					pts[i].X = L + R - pts[i].X;
			}
			return pts;
		}
		/// <summary>
		/// Block arrow: the body fills the full cross width and the head, half the smaller side
		/// long, is a triangle at one end. For UpRectArrow 40 x 100 at the origin, d is 20, the
		/// body spans y 20 to 100 and the tip is (20,0). Other kinds return null.
		/// </summary>
		static PointF[] RectArrow(Rectangle rectangle, ShapeKinds shape)
		{
			RectangleF rect = rectangle;
			switch(shape)
			{
				case ShapeKinds.UpRectArrow:
					float d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptUpArrow = 
						{
							new PointF(rect.X, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width, rect.Y + d),
							new PointF(rect.X + rect.Width / 2, rect.Y),
							new PointF(rect.X, rect.Y + d)
						};
					return ptUpArrow;
				case ShapeKinds.DownRectArrow:
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptDownArrow = 
						{
							new PointF(rect.X, rect.Y),
							new PointF(rect.X + rect.Width, rect.Y),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height - d),
							new PointF(rect.X + rect.Width / 2, rect.Y + rect.Height),
							new PointF(rect.X, rect.Y + rect.Height - d)
						};
					return ptDownArrow;
				case ShapeKinds.LeftRectArrow:
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptLeftArrow = 
						{
							new PointF(rect.X + rect.Width, rect.Y),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height),
							new PointF(rect.X + d, rect.Y + rect.Height),
							new PointF(rect.X , rect.Y + rect.Height / 2),
							new PointF(rect.X + d, rect.Y)
		
						};
					return ptLeftArrow;
				case ShapeKinds.RightRectArrow:
					d = Math.Min(rect.Height / 2, rect.Width / 2);
					PointF[] ptRightArrow = 
						{
							new PointF(rect.X, rect.Y),
							new PointF(rect.X, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width - d, rect.Y + rect.Height),
							new PointF(rect.X + rect.Width, rect.Y + rect.Height / 2),
							new PointF(rect.X + rect.Width - d, rect.Y)
						};
					return ptRightArrow;
			}
			return null;
		}
	}
}
