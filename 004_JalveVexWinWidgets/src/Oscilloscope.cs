/*
 * Plots one or two scrolling traces over a grid. Each MoveRays call pushes a new sample to the
 * front of a per-ray history, shifts older ones back and asks for a repaint. Draw then maps each
 * stored sample onto the work rectangle, with the newest at the right edge and older ones further
 * left. The histories are sized to the work rectangle width on first use and dropped on resize, so
 * traces restart after a size change.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// reVision control, displays curve of a set of points.
	/// </summary>
	[ToolboxBitmap(typeof(Oscilloscope))]
	public class Oscilloscope : InstrumentationControl
	{
		protected override Size DefaultSize {
			get { return new Size(168, 128); }
		}
		/// <summary>
		/// Sample histories with the newest value at index 0. They are null until the first sample
		/// after creation or after a resize.
		/// </summary>
		private int[] hystory1;
		private int[] hystory2;
		/// <summary>
		/// Number of samples in each history that Draw plots.
		/// </summary>
		private int depth1 = 0;
		private int depth2 = 0;
		private bool enableSecondRay = false;
		private int gridStepX = 20;
		private int gridStepY = 10;
		private int maximum = 100;
		private int minimum = 0;
		private Color rayColor1 = Color.LightGreen;
		private Color rayColor2 = Color.Yellow;

		public Oscilloscope()
		{
			BackColor = Color.Black;
			ForeColor = Color.Green;
		}
		[Category("Appearance"), DefaultValue(false),
		Description("Get or set whether second ray should be shown")]
		public bool EnableSecondRay {
			get { return enableSecondRay; }
			set 
			{
				if (enableSecondRay != value) {
					enableSecondRay = value;
					Invalidate();
				}
			}
		}
		[Category("Appearance"), DefaultValue(20),
		Description("Get or set step beetween vertical grid lines")]
		public int GridStepX {
			get { return gridStepX; }
			set 
			{
				if (gridStepX != value) {
					gridStepX = value;
					Invalidate();
				}
			}
		}
        
		[Category("Appearance"), DefaultValue(10),
		 Description("Get or set step beetween horizontal grid lines")]
		public int GridStepY {
			get { return gridStepY; }
			set 
			{
				if (gridStepY != value) {
					gridStepY = value;
					Invalidate();
				}
			}
		}
		[DefaultValue(100), Description("The upper bound of the value property"), 
		 Category("Behavior")]
		public int Maximum {
			get { return maximum; }
			set 
			{
				if (maximum != value) {
					maximum = value;
					Invalidate();
				}
			}
		}

		[Description("The lower bound of the value property"),
		Category("Behavior"), DefaultValue(0)]
		public int Minimum {
			get { return minimum; }
			set 
			{
				if (minimum != value) {
					minimum = value;
					Invalidate();
				}
			}
		}
		[DefaultValue(typeof(Color), "LightGreen"), Category("Appearance"),
		Description("Color of the first ray")]
		public Color RayColor1 {
			get { return rayColor1; }
			set 
			{
				if (rayColor1 != value) {
					rayColor1 = value;
					Invalidate();
				}
			}
		}

		[Description("Color of the first ray"), 
		 DefaultValue(typeof(Color), "Yellow"),
		 Category("Appearance")]
		public Color RayColor2 {
			get { return rayColor2; }
			set 
			{
				if (rayColor2 != value) {
					rayColor2 = value;
					Invalidate();
				}
			}
		}

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			Rectangle rc = WorkRectangle;
			Pen pen = new Pen(ForeColor);
			int i;
			for (i = gridStepX;i<rc.Width; i+=gridStepX) {
				g.DrawLine(pen,i, rc.Y, i, rc.Y+rc.Height);
			}
			// Horizontal lines are spaced in value units. With a range of 0..100, a height of 128
			// and a step of 10, the first line falls at y = 12.
			for (i = gridStepY; i <= Maximum-Minimum; i+=gridStepY) {
				int y = (int)((i/((double)(Maximum-Minimum)))*rc.Height);
				g.DrawLine(pen, rc.X, y, rc.X+ rc.Width, y);
			}
			// DrawLines needs at least two points, so a ray shows from its second sample on.
			if ( hystory1 != null && depth1 > 1) {
				Point[] points = new Point[depth1];
				for (i = 0;i < depth1; i++) {
					// Each sample is scaled into the value range and drawn up from the bottom. A
					// value of 50 in 0..100 on a height of 128 lands 64 pixels above rc.Bottom,
					// and values outside the range fall beyond the rectangle.
					float dFloat = (float)(hystory1[i]-Minimum)/(Maximum-Minimum);
					// Index i sits i pixels left of the right edge, so the trace scrolls left as
					// samples are added.
					int x = rc.Right - i;
					int y = rc.Bottom - (int)(dFloat*rc.Height);
					points[i]=new Point(x, y);
				}
				Pen pen1 = new Pen(rayColor1,2f);
				// Antialiasing is on only while the ray is drawn, then reset so later drawing is
				// unaffected.
				g.SmoothingMode = SmoothingMode.AntiAlias;
				g.DrawLines(pen1, points);
				g.SmoothingMode = SmoothingMode.Default;
			}
			if (enableSecondRay && hystory2 != null && depth2 > 1) {
				Point[] points = new Point[depth2];
				for (i = 0;i < depth2; i++) {
					float dFloat = (float)(hystory2[i]-Minimum)/(Maximum-Minimum);
					int x = rc.Right - i;
					int y = rc.Bottom - (int)(dFloat*rc.Height);
					points[i]=new Point(x, y);
				}
				Pen pen2 = new Pen(rayColor2,2f);
				g.SmoothingMode = SmoothingMode.AntiAlias;
				g.DrawLines(pen2, points);
				g.SmoothingMode = SmoothingMode.Default;
			}
		}

		private void MoveRay1(int value)
		{
			if (hystory1 == null) {
				hystory1 = new int[WorkRectangle.Width];
				depth1 = 0;
			}
			// The count stops two short of the array length so the shift below, which writes index
			// depth+1, stays inside the array. With a width of 100, depth stops at 98 and the
			// loop's last write lands at index 99.
			if (depth1 < hystory1.Length -2) {
				depth1 ++;
			}
			// Shifts from the back so each value is moved before it is overwritten.
			for (int i = depth1;i >= 0; i--) {
				hystory1[i+1]=hystory1[i];
			}
			hystory1[0]=value;
		}
		private void MoveRay2(int value)
		{
			if (hystory2 == null) {
				hystory2 = new int[WorkRectangle.Width];
				depth2 = 0;
			}
			if (depth2 < hystory2.Length -2) {
				depth2 ++;
			}
			for (int i = depth2;i >= 0; i--) {
				hystory2[i+1]=hystory2[i];
			}
			hystory2[0]=value;
		}

		public void MoveRays(int value1)
		{
			MoveRay1(value1);
			Invalidate();
		}

		public void MoveRays(int value1, int value2)
		{
			MoveRay1(value1);
			MoveRay2(value2);
			Invalidate();
		}

		protected override void OnResize(EventArgs e)
		{
			// Dropping the histories makes the next sample allocate arrays at the new width.
			hystory1 = null;
			hystory2 = null;
			base.OnResize(e);
		}

		protected override void OnTextChanged(EventArgs e)
		{
			Invalidate();
			base.OnTextChanged(e);
		}
	}
}
