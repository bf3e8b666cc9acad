using System.ComponentModel;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Base of the controls that show Value along a straight line: Draw paints the bevel, the ticks
	/// and labels, then the bar through DrawBar. Values run left to right, or bottom to top.
	/// </summary>
	public abstract class LinearControlBase : ValuePresenter
	{
	#region Public Properties

		[Category("Appearance")]
		[Description("Orientation of the control")]
		[DefaultValue(Orientation.Horizontal)]
		public virtual Orientation Orientation
		{
			get { return orientation; }
			set
			{
				if (orientation != value)
				{
					orientation = value;
					Invalidate();
				}
			}
		}

		[Category("Appearance")]
		[Description("Position of the labels")]
		[DefaultValue(SliderElementsPosition.TopLeft)]
		public SliderElementsPosition LabelsPosition
		{
			get { return labelsPosition; }
			set { labelsPosition = value; Invalidate(); }
		}

		[Category("Appearance")]
		[Description("Position of the ticks")]
		[DefaultValue(SliderElementsPosition.BottomRight)]
		public SliderElementsPosition TicksPosition
		{
			get { return ticksPosition; }
			set { ticksPosition = value; Invalidate(); }
		}

		[Category("Appearance")]
		[Description("Length of the ticks")]
		[DefaultValue(5)]
		public int TicksLenght
		{
			get { return ticksLenght; }
			set { ticksLenght = value; Invalidate(); }
		}

	#endregion

	#region Protected Members

		/// <summary>
		/// Cross-axis position of the bar's centre: the middle of WorkRectangle.
		/// </summary>
		protected virtual int CenterLine
		{
			get
			{
				Rectangle wr = WorkRectangle;
				return Orientation == Orientation.Vertical ? wr.X + wr.Width / 2 : wr.Y + wr.Height / 2;
			}
		}

		/// <summary>
		/// The span the values run along.
		/// </summary>
		protected virtual Rectangle IndicatorRectangle
		{
			get { return WorkRectangle; }
		}

		/// <summary>
		/// The point of a value on the indicator's span, on CenterLine. For 0..100 on a span from
		/// X 10, 200 long, 25 gives X 60.
		/// </summary>
		protected Point ValueToPoint(int value)
		{
			Rectangle ir = IndicatorRectangle;
			float part = Maximum == Minimum ? 0 : (float)(value - Minimum) / (Maximum - Minimum);
			if (Orientation == Orientation.Horizontal)
				return new Point(ir.X + (int)(ir.Width * part), CenterLine);
			return new Point(CenterLine, ir.Bottom - (int)(ir.Height * part));
		}

		/// <summary>
		/// The value at a point, the inverse of ValueToPoint; points past either end give Minimum
		/// or Maximum.
		/// </summary>
		protected override int PointToValue(Point p)
		{
			Rectangle ir = IndicatorRectangle;
			float part;
			if (Orientation == Orientation.Horizontal)
				part = ir.Width == 0 ? 0 : (float)(p.X - ir.X) / ir.Width;
			else
				part = ir.Height == 0 ? 0 : (float)(ir.Bottom - p.Y) / ir.Height;
			if (part <= 0) return Minimum;
			if (part >= 1) return Maximum;
			return Minimum + (int)System.Math.Round((Maximum - Minimum) * part);
		}

		/// <summary>
		/// Paints the bar and its indicator.
		/// </summary>
		protected virtual void DrawBar(Graphics g)
		{
		}

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			DrawScale(g);
			DrawBar(g);
		}

	#endregion

	#region Private Methods

		/// <summary>
		/// Ticks every Increment beside the indicator, and a label at each tick, on the sides
		/// TicksPosition and LabelsPosition name.
		/// </summary>
		private void DrawScale(Graphics g)
		{
			if (Increment <= 0)
				return;
			Rectangle ir = IndicatorRectangle;
			bool horizontal = Orientation == Orientation.Horizontal;
			// Near and far edges of the indicator across the bar.
			int near = horizontal ? ir.Top : ir.Left;
			int far = horizontal ? ir.Bottom : ir.Right;
			Pen pen = new Pen(ForeColor);
			Brush brush = new SolidBrush(ForeColor);
			StringFormat format = new StringFormat();
			format.Alignment = StringAlignment.Center;
			format.LineAlignment = StringAlignment.Center;
			for (int v = Minimum; v <= Maximum; v += Increment)
			{
				Point p = ValueToPoint(v);
				int along = horizontal ? p.X : p.Y;
				if (ticksPosition == SliderElementsPosition.TopLeft || ticksPosition == SliderElementsPosition.Both)
					DrawTick(g, pen, horizontal, along, near - 2 - ticksLenght, near - 2);
				if (ticksPosition == SliderElementsPosition.BottomRight || ticksPosition == SliderElementsPosition.Both)
					DrawTick(g, pen, horizontal, along, far + 2, far + 2 + ticksLenght);
				if (ticksPosition == SliderElementsPosition.Internal)
					DrawTick(g, pen, horizontal, along, near + 1, near + 1 + ticksLenght);

				string label = FormatValue(v);
				SizeF size = g.MeasureString(label, Font);
				int across = horizontal ? (int)size.Height : (int)size.Width;
				if (labelsPosition == SliderElementsPosition.TopLeft || labelsPosition == SliderElementsPosition.Both)
					DrawLabel(g, label, brush, format, horizontal, along, near - across / 2 - 1);
				if (labelsPosition == SliderElementsPosition.BottomRight || labelsPosition == SliderElementsPosition.Both)
					DrawLabel(g, label, brush, format, horizontal, along, far + across / 2 + 1);
				if (labelsPosition == SliderElementsPosition.Internal)
					DrawLabel(g, label, brush, format, horizontal, along, CenterLine);
				// Guards the loop against wrapping past int.MaxValue.
				if (v > Maximum - Increment)
					break;
			}
		}

		private static void DrawTick(Graphics g, Pen pen, bool horizontal, int along, int from, int to)
		{
			if (horizontal)
				g.DrawLine(pen, along, from, along, to);
			else
				g.DrawLine(pen, from, along, to, along);
		}

		private void DrawLabel(Graphics g, string label, Brush brush, StringFormat format, bool horizontal, int along, int across)
		{
			PointF at = horizontal ? new PointF(along, across) : new PointF(across, along);
			g.DrawString(label, Font, brush, at, format);
		}

	#endregion

	#region Members

		private Orientation orientation = Orientation.Horizontal;
		private SliderElementsPosition labelsPosition = SliderElementsPosition.TopLeft;
		private SliderElementsPosition ticksPosition = SliderElementsPosition.BottomRight;
		private int ticksLenght = 5;

	#endregion
	}
}
