/*
 * Draws a round analog clock face inside WorkRectangle: twelve hour ticks, an optional caption,
 * and hour, minute and optional second hands, all placed using the shared Center and Radius
 * properties. Draw turns ClockTime into angles and passes each one to DrawPointer, which turns an
 * angle and a length into a line. Repaints are requested through Invalidate from UpdateTime, which
 * the Clock base calls when the shown time changes, and from changes to the text and pointer
 * color.
 */
using System;
using System.Drawing;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(AnalogClock))]
	public class AnalogClock : Clock
	{
		#region public methods

		/// <summary>
		/// Paint the control
		/// </summary>
		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			Rectangle clock = WorkRectangle;
			Pen scaleBrush = new Pen(this.ForeColor);
			Pen arrowBrush = new Pen(this.pointerColor);

			Pen minuteBrush = new Pen(this.pointerColor, 2.2f);
			minuteBrush.EndCap = System.Drawing.Drawing2D.LineCap.Triangle;
			Pen hourBrush = new Pen(this.pointerColor, 4.0f);
			hourBrush.StartCap = System.Drawing.Drawing2D.LineCap.RoundAnchor;
			hourBrush.EndCap = System.Drawing.Drawing2D.LineCap.Triangle;

			Brush labelBrush = new SolidBrush(this.ForeColor);

			Point center = this.Center;
			int radius = this.Radius;

			// Round section

			for (int k = 0; k < 12; k++)
			{
				// Angles are degrees clockwise from twelve o'clock: x comes from sin and y from
				// minus cos because screen y grows downward, so a = 90 puts a tick at three
				// o'clock. Each tick runs from 0.75 to 0.9 of the radius.
				float a = 30 * k;
				float rad = 0.9f * radius;
				double x = center.X + (Math.Sin(a / 180 * Math.PI)) * rad;
				double y = center.Y - (Math.Cos(a / 180 * Math.PI)) * rad;
				Point p1 = new Point((int)x, (int)y);
				rad = 0.75f * radius;
				x = center.X + (Math.Sin(a / 180 * Math.PI)) * rad;
				y = center.Y - (Math.Cos(a / 180 * Math.PI)) * rad;
				Point p2 = new Point((int)x, (int)y);
				g.DrawLine(scaleBrush, p2, p1);
			}

			// The caption is centered horizontally and placed just below the center, so it sits
			// under the pivot of the hands.
			if (this.Text != "")
				g.DrawString(this.Text, Font, labelBrush, new Point(center.X -
					(int)(g.MeasureString(Text, Font).Width / 2), center.Y + 4 + this.Font.Height / 2));


			// Each hand also moves with the smaller units. At 3:30:00 the hour hand is at 3*30 +
			// 30*0.5 = 105 degrees and the minute hand at 180; the % 12 folds 15:00 onto 3:00.
			float hourAngle = (ClockTime.Hour % 12) * 360f / 12f + ClockTime.Minute * 360f / 60f / 12f + ClockTime.Second * 360f / 60f / 60f / 12f;
			float minuteAngle = ClockTime.Minute * 360f / 60f + ClockTime.Second * 360f / 60f / 60f;
			float secondAngle = ClockTime.Second * 360f / 60f;

			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality;
			// The last argument is a tail length behind the pivot: none for the hour hand, 10 px
			// for the minute hand and 18 px for the second hand.
			DrawPointer(g, hourBrush, center, hourAngle, radius * 0.5f, 0);
			DrawPointer(g, minuteBrush, center, minuteAngle, radius * 0.6f, 10);
			if (ShowSecond)
			{
				DrawPointer(g, arrowBrush, center, secondAngle, radius * 0.9f, 18);
			}
			g.DrawEllipse(arrowBrush, center.X - 5, center.Y - 5, 10, 10);
			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
			g.Flush();
		}
		/// <summary>
		/// Draws one line from backRadius px behind the center, on the side opposite the angle, to
		/// radius px ahead of it. It uses the same clockwise-from-twelve convention as the tick
		/// loop.
		/// </summary>
		private void DrawPointer(Graphics g, Pen pen, Point center, float angle, float radius, float backRadius)
		{
			double x = center.X + (Math.Sin(angle / 180 * Math.PI)) * radius;
			double y = center.Y - (Math.Cos(angle / 180 * Math.PI)) * radius;
			double x1 = center.X - (Math.Sin(angle / 180 * Math.PI)) * backRadius;
			double y1 = center.Y + (Math.Cos(angle / 180 * Math.PI)) * backRadius;

			PointF p = new PointF((float)x, (float)y);
			PointF p1 = new PointF((float)x1, (float)y1);
			g.DrawLine(pen, p1, p);
		}
		#endregion

		#region private methods

		private Point Center
		{
			get
			{
				Rectangle r = WorkRectangle;
				return new Point((r.Left + r.Right) / 2, (r.Bottom + r.Top) / 2);
			}
		}

		/// <summary>
		/// Half of the shorter side, so the face still fits when the work area is not square.
		/// </summary>
		private int Radius
		{
			get
			{
				Rectangle r = WorkRectangle;
				if (r.Width < r.Height)
					return r.Width / 2;
				return r.Height / 2;
			}
		}
		#endregion

		#region event handling

		/// <summary>
		/// Handle text changes
		/// </summary>
		protected override void OnTextChanged(EventArgs e)
		{
			Invalidate();
			base.OnTextChanged(e);
		}

		/// <summary>
		/// Clock calls this only when the shown hour, minute or, with seconds on, second changes,
		/// so repaints follow the clock's resolution.
		/// </summary>
		protected override void UpdateTime(DateTime oldTime, DateTime newTime)
		{
			Invalidate();
		}
		#endregion

		#region properties
		/// <summary>
		/// The drawing colors
		/// </summary>
		Color pointerColor = Color.Blue;

		/// <summary>
		/// Gets or sets the Color of clock pointer
		/// </summary>		
		[Category("Appearance")]
		[Description("Color of the  pointer")]
		[DefaultValue(typeof(Color), "Blue")]
		public Color PointerColor
		{
			get
			{
				return pointerColor;
			}
			set
			{
				if (pointerColor != value)
				{
					pointerColor = value;
					Invalidate();
				}
			}
		}
		#endregion

		protected override Size DefaultSize
		{
			get
			{
				return new Size(136, 136);
			}
		}
	}
}
