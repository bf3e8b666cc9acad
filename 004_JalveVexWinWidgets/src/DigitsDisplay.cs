/*
 * Draws text as seven-segment LED figures onto a Graphics supplied by the caller. A static table
 * maps each supported character to a flag set of lit segments. PaintString builds the seven
 * segment outlines lazily from the current size properties, then walks the text. For each mapped
 * character it fills every segment in the active or inactive colour and shifts the origin right.
 * The cached outlines are state shared between painting and the geometry setters: changing height,
 * width, segment spacing or thickness discards them, so the next paint rebuilds them at the new
 * size.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Diagnostics;
using JalveVex.Win.Widgets.Design;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Display digits, such as digits of electronic clock 
	/// </summary>
	[System.ComponentModel.TypeConverter(typeof(DigitsDisplayConverter))]
	public class DigitsDisplay
	{
		/// <summary>
		/// Each flag's bit position equals the index of its outline in segmentPaths (Top is bit 0
		/// and path 0, Middle is bit 6 and path 6). This is what lets PaintDigit test the lowest
		/// bit and then shift. Renumbering a flag without moving its path would light the wrong
		/// bar.
		/// </summary>
		[Flags]
		private enum Segments
		{
			None = 0, // nothing
			Bottom = 2,
			RightBottom = 32,
			Middle = 64,
			LeftBottom = 16,
			LeftTop = 4,
			Top = 1,
			RightTop = 8,
			/// <summary>
			/// All is 127, the seven low bits, and is used for '8'.
			/// </summary>
			All = Segments.Bottom | Segments.RightBottom | Segments.Middle |
				Segments.LeftBottom | Segments.LeftTop | Segments.Top | Segments.RightTop
		}

		#region Backing fields
		private Color activeColor = Color.Lime; // Цвет активного сегмента
		/// <summary>
		/// When true, PaintString switches the Graphics to high-quality smoothing for the length of
		/// the call.
		/// </summary>
		private bool antiAlias = false;
		private int digitHeight = 24; // Высота сегмента цифры
		private int digitSpace = 3; // Расстояние по горизонтали между символами.
		private int digitWidth = 12; // Ширина сегмента цифры
		private Color inactiveColor = Color.DarkGreen; // Цвет неактивного сегмента
		/// <summary>
		/// Gap left at each end of a bar so that neighbouring segments do not touch.
		/// </summary>
		private int segmentSpace = 1;
		private int segmentThickness = 2; // Толщина отрезка, ограничивающего сегмент
		#endregion
		#region Privates

		/// <summary>
		/// Built once by the static constructor and read by every instance; keys are boxed chars
		/// and values are boxed Segments.
		/// </summary>
		private static Hashtable CharSegments;

		/// <summary>
		/// Null means the outlines must be rebuilt; CalculateRegions fills indices 0 to 6 from the
		/// current size properties.
		/// </summary>
		private GraphicsPath[] segmentPaths = null;

		/// <summary>
		/// Wraps the points as one closed polygon and stores it at the given index, so the array
		/// must already be allocated.
		/// </summary>
		private void AddSegmentRegion(int num, PointF[] path)
		{
			GraphicsPath gp = new GraphicsPath();
			gp.StartFigure();
			gp.AddLines(path);
			gp.CloseFigure();
			segmentPaths[num] = gp;
		}

		/// <summary>
		/// Builds the outlines only when the cache is empty, so repeated paints reuse them. dh2 and
		/// st2 come from integer division, so an odd height of 25 gives dh2 = 12. With defaults
		/// (width 12, height 24, space 1, thickness 2) the top bar is the trapezoid (1,0), (11,0),
		/// (9,2), (3,2). The middle bar is a hexagon between x 1 and 11, centred on y 12.
		/// </summary>
		private void CalculateRegions()
		{
			if (segmentPaths == null)
			{
				segmentPaths = new GraphicsPath[8];
				float dh2 = DigitHeight / 2;
				float st2 = SegmentThickness / 2;
				PointF[] path;

				// Top segment
				path = new PointF[] {
					new PointF (SegmentSpace, 0),
					new PointF (DigitWidth-SegmentSpace, 0),
					new PointF (DigitWidth-SegmentSpace-SegmentThickness, SegmentThickness),
					new PointF (SegmentSpace+SegmentThickness, SegmentThickness) };
				AddSegmentRegion(0, path);

				// Bottom segment
				path = new PointF[] {
					new PointF (SegmentSpace, DigitHeight),
					new PointF (DigitWidth-SegmentSpace, DigitHeight),
					new PointF (DigitWidth-SegmentSpace-SegmentThickness, DigitHeight-SegmentThickness),
					new PointF (SegmentSpace+SegmentThickness, DigitHeight-SegmentThickness) };
				AddSegmentRegion(1, path);

				// LeftTop segment
				path = new PointF[] {
					new PointF (0, SegmentSpace),
					new PointF (0, dh2-SegmentSpace),
					new PointF (SegmentThickness, dh2-SegmentSpace-SegmentThickness),
					new PointF (SegmentThickness, SegmentSpace+SegmentThickness) };
				AddSegmentRegion(2, path);

				// RightTop segment
				path = new PointF[] {
					new PointF (DigitWidth, SegmentSpace),
					new PointF (DigitWidth, dh2-SegmentSpace),
					new PointF (DigitWidth-SegmentThickness, dh2-SegmentSpace-SegmentThickness),
					new PointF (DigitWidth-SegmentThickness, SegmentSpace+SegmentThickness) };
				AddSegmentRegion(3, path);

				// LeftBottom segment
				path = new PointF[] {
					new PointF (0, DigitHeight-SegmentSpace),
					new PointF (0, DigitHeight-dh2+SegmentSpace),
					new PointF (SegmentThickness, DigitHeight-dh2+SegmentSpace+SegmentThickness),
					new PointF (SegmentThickness, DigitHeight-SegmentSpace-SegmentThickness) };
				AddSegmentRegion(4, path);

				// RightBottom segment
				path = new PointF[] {
					new PointF (DigitWidth, DigitHeight-SegmentSpace),
					new PointF (DigitWidth, DigitHeight-dh2+SegmentSpace),
					new PointF (DigitWidth-SegmentThickness, DigitHeight-dh2+SegmentSpace+SegmentThickness),
					new PointF (DigitWidth-SegmentThickness, DigitHeight-SegmentSpace-SegmentThickness) };
				AddSegmentRegion(5, path);

				// Middle segment
				path = new PointF[] {
					new PointF (SegmentSpace, dh2),
					new PointF (SegmentSpace+st2, dh2-st2),
					new PointF (DigitWidth-SegmentSpace-st2, dh2-st2),
					new PointF (DigitWidth-SegmentSpace, dh2),
					new PointF (DigitWidth-SegmentSpace-st2, dh2+st2),
					new PointF (SegmentSpace+st2, dh2+st2)
				 };
				AddSegmentRegion(6, path);
			}
		}

		/// <summary>
		/// Geometry setters call this so that the next PaintString recomputes the outlines at the
		/// new size.
		/// </summary>
		private void ClearRegions()
		{
			segmentPaths = null;
		}

		/// <summary>
		/// Coordinates come from the transform set up by PaintString, not from pos. Every segment
		/// is filled: lit ones in the active colour, the rest in the inactive colour, so unlit bars
		/// stay visible as dim shapes. For '1' (mask 8 | 32 = 40), only paths 3 and 5 get the
		/// active brush.
		/// </summary>
		private void PaintDigit(Graphics g, PointF pos, Segments digit)
		{
			Brush active = new SolidBrush(activeColor);
			Brush passive = new SolidBrush(inactiveColor);
			int mask = (int)digit;
			for (int i = 0; i < 7; i++)
			{
				if (segmentPaths[i] != null)
				{
					Brush currentBrush = ((mask & 1) == 1) ? active : passive;
					g.FillPath(currentBrush, segmentPaths[i]);
					// Shifting after each path brings the next flag bit into the lowest position.
					mask >>= 1;
				}
			}
		}

		#endregion

		/// <summary>
		/// Draw text using digits. Draw following characters as corresponding figures:
		/// digits 0..9,
		/// 'minus' sign,
		/// 'blank' space.
		/// Any other character is skipped.
		/// Sets of characters to be displaied as digits. Note that
		/// Colon -- draw two dots,
		/// Comma, dot -- draw one dot.
		/// </summary>
		/// <param name="g">
		/// <imp> Graphics, </imp> to draw with
		/// </param>
		/// <param name="pos">
		/// <imp> left top point of drawing, </imp> in which the first digit will be painted.
		/// </param>
		/// <param name="text">
		/// <imp> <see cref="string"/>, to be drawn. </imp>
		/// </param>
		public void PaintString(Graphics g, PointF pos, string text)
		{
			// Rebuild the outlines first, in case a geometry setter cleared them.
			CalculateRegions();
			Brush active = new SolidBrush(activeColor);
			// The container scopes the translations and the smoothing change, so the caller's
			// Graphics state returns at EndContainer.
			GraphicsContainer gc = g.BeginContainer();
			g.TranslateTransform(pos.X, pos.Y);
			if (antiAlias)
			{
				g.SmoothingMode = SmoothingMode.HighQuality;
			}
			foreach (char c in text)
			{
				// Space is a mapped character, so it paints all bars dim and still advances.
				// Characters that match none of the branches draw nothing and do not move the
				// origin.
				if (CharSegments.ContainsKey(c))
				{
					PaintDigit(g, pos, (Segments)CharSegments[c]);
					// With defaults the origin advances by 3 + 12 = 15 units per glyph.
					g.TranslateTransform(digitSpace + digitWidth, 0);
				}
				else if (c == ':')
				{
					// With height 24 the two dots sit at y 7.2 and 16.8. The colon advances only
					// by spacing plus thickness, 5 units by default.
					g.FillRectangle(active, 0, digitHeight * 0.3f, SegmentThickness, SegmentThickness);
					g.FillRectangle(active, 0, digitHeight * 0.7f, SegmentThickness, SegmentThickness);
					g.TranslateTransform(digitSpace + SegmentThickness, 0);
				}
				else if (c == '.' || c == ',')
				{
					// The dot's top edge lies at the digit's full height, so it hangs just below
					// the bottom bar.
					g.FillRectangle(active, 0, digitHeight, SegmentThickness, SegmentThickness);
					g.TranslateTransform(digitSpace + SegmentThickness, 0);
				}
			}
			g.EndContainer(gc);
		}

		/// <summary>
		/// '-' lights only the middle bar and ' ' lights none.
		/// </summary>
		static DigitsDisplay()
		{
			CharSegments = new Hashtable();
			CharSegments.Add('0', Segments.LeftBottom | Segments.LeftTop | Segments.RightTop | Segments.RightBottom |
				Segments.Bottom | Segments.Top);
			CharSegments.Add('1', Segments.RightTop | Segments.RightBottom);
			CharSegments.Add('2', Segments.Middle | Segments.LeftBottom | Segments.RightTop | Segments.Top |
				Segments.Bottom);
			CharSegments.Add('3', Segments.Middle | Segments.RightTop | Segments.RightBottom | Segments.Bottom |
				Segments.Top);
			CharSegments.Add('4', Segments.Middle | Segments.LeftTop | Segments.RightBottom | Segments.RightTop);
			CharSegments.Add('5', Segments.Middle | Segments.LeftTop | Segments.RightBottom | Segments.Bottom |
				Segments.Top);
			CharSegments.Add('6', Segments.LeftTop | Segments.LeftBottom | Segments.Bottom | Segments.RightBottom |
				Segments.Middle | Segments.Top);
			CharSegments.Add('7', Segments.Top | Segments.RightTop | Segments.RightBottom);
			CharSegments.Add('8', Segments.All);
			CharSegments.Add('9', Segments.LeftTop | Segments.RightBottom | Segments.Middle | Segments.Top |
				Segments.Bottom | Segments.RightTop);
			CharSegments.Add(' ', Segments.None);
			CharSegments.Add('-', Segments.Middle);
		}
		/// <summary>
		/// Read at each paint, so a change shows on the next PaintString without rebuilding the
		/// outlines.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Active led color")]
		[System.ComponentModel.DefaultValue(typeof(Color), "Lime")]
		public Color ActiveColor
		{
			get
			{
				return activeColor;
			}
			set
			{
				if (activeColor != value)
				{
					activeColor = value;
				}
			}
		}
		/// <summary>
		/// When false, the smoothing mode already set on the passed Graphics is left unchanged.
		/// </summary>
		[System.ComponentModel.DefaultValue(false)]
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Switch antialiasing mode for drawing digits")]
		public bool AntiAlias
		{
			get
			{
				return antiAlias;
			}
			set
			{
				if (antiAlias != value)
				{
					antiAlias = value;
				}
			}
		}

		/// <summary>
		/// Setting a different value discards the cached outlines; setting an equal value keeps
		/// them.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DefaultValue(24)]
		[System.ComponentModel.Description("Height of partial digit")]
		public int DigitHeight
		{
			get
			{
				return digitHeight;
			}
			set
			{
				if (digitHeight != value)
				{
					digitHeight = value;
					ClearRegions();
				}
			}
		}

		/// <summary>
		/// Affects only the horizontal advance between glyphs, so no outline rebuild is needed.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Space behind neightbours digits")]
		[System.ComponentModel.DefaultValue(3)]
		public int DigitSpace
		{
			get
			{
				return digitSpace;
			}
			set
			{
				if (digitSpace != value)
				{
					digitSpace = value;
				}
			}
		}

		/// <summary>
		/// As with DigitHeight, a change makes CalculateRegions rebuild the outlines on the next
		/// paint.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Width of partial digit")]
		[System.ComponentModel.DefaultValue(12)]
		public int DigitWidth
		{
			get
			{
				return digitWidth;
			}
			set
			{
				if (digitWidth != value)
				{
					digitWidth = value;
					ClearRegions();
				}
			}
		}

		/// <summary>
		/// Used for every unlit segment, so it sets how visible the dark bars are.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Ininactive led color")]
		[System.ComponentModel.DefaultValue(typeof(Color), "DarkGreen")]
		public Color InactiveColor
		{
			get
			{
				return inactiveColor;
			}
			set
			{
				if (inactiveColor != value)
				{
					inactiveColor = value;
				}
			}
		}

		/// <summary>
		/// Changing it moves every bar's end points, so the cached outlines are discarded.
		/// </summary>
		[System.ComponentModel.DefaultValue(1)]
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Space behind led segments")]
		public int SegmentSpace
		{
			get
			{
				return segmentSpace;
			}
			set
			{
				if (segmentSpace != value)
				{
					segmentSpace = value;
					ClearRegions();
				}
			}
		}

		/// <summary>
		/// Also sets the size of colon and dot squares and the advance after them, besides the bar
		/// outlines.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Led segment thickness")]
		[System.ComponentModel.DefaultValue(2)]
		public int SegmentThickness
		{
			get
			{
				return segmentThickness;
			}
			set
			{
				if (segmentThickness != value)
				{
					segmentThickness = value;
					ClearRegions();
				}
			}
		}
	}
}
