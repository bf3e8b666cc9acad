/*
 * Draws a float as a row of rolling counter digits. DrawNumber fits as many digit cells as the
 * width allows, splits the whole part into digits, and passes each cell to DrawDigit with a roll
 * fraction. The rightmost digit always rolls by the value's fractional part, and a higher digit
 * rolls along only while every digit to its right is 9, as a carry would. DrawDigit either scrolls
 * or cross-fades the current and next digit, depending on Style. Draw then lays an optional
 * shading gradient over the whole work area.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(Odometer))]
	[DefaultProperty("Value")]
	public class Odometer : InstrumentationControl
	{
		private Color firstDigitBackColor = Color.Red;
		private Color firstDigitForeColor = Color.White;
		private bool showGradient = true;
		private OdometerStyle style = OdometerStyle.Mechanic;
		private float value = 0.0f;

		[Description("Occurs when Value of the control changed")]
		[Category("Action")]
		public event EventHandler ValueChanged;

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);

			DrawNumber(g);

			if (showGradient)
			{
				Rectangle workRectangle = WorkRectangle;
				// Half-opaque black at the top and bottom, fading to transparent at 40% of the
				// height, darkens the edges of every cell.
				LinearGradientBrush blendFillBrush = new LinearGradientBrush(workRectangle, Color.FromArgb(128, 0, 0, 0), Color.FromArgb(128, 0, 0, 0), LinearGradientMode.Vertical);
				ColorBlend blend = new ColorBlend(3);
				blend.Positions[0] = 0.0f;
				blend.Positions[1] = 0.4f;
				blend.Positions[2] = 1.0f;
				blend.Colors[0] = Color.FromArgb(128, 0, 0, 0);
				blend.Colors[1] = Color.Transparent;
				blend.Colors[2] = Color.FromArgb(128, 0, 0, 0);

				blendFillBrush.InterpolationColors = blend;
				g.FillRectangle(blendFillBrush, workRectangle);
				blendFillBrush.Dispose();
			}
		}

		private void DrawDigit(Graphics g, Rectangle rect, Color color, Color digitColor, int digit, float delta)
		{
			// The container restores the clip after IntersectClip, so digits sliding out of this
			// cell do not paint into its neighbors.
			GraphicsContainer container = g.BeginContainer();
			g.IntersectClip(rect);

			g.FillRectangle(new SolidBrush(color), rect);

			StringFormat _formatCenter = new StringFormat();
			_formatCenter.Alignment = StringAlignment.Center;
			_formatCenter.LineAlignment = StringAlignment.Center;

			int nextDigit = (digit == 9) ? 0 : digit + 1;

			// The roll distance is one digit's text height. With height 20 and delta 0.25, the
			// current digit moves up 5 pixels and the next one sits 15 pixels below its rest
			// position.
			float height = g.MeasureString("8", this.Font).Height;

			Rectangle newRect = rect;
			newRect.Y = newRect.Y + (int)height - (int)(height * delta);
			if (style == OdometerStyle.Mechanic)
			{
				rect.Y = rect.Y - (int)(height * delta);
				g.DrawString(digit.ToString(), Font, new SolidBrush(digitColor), rect, _formatCenter);
				if (delta != 0)
				{
					g.DrawString(nextDigit.ToString(), Font, new SolidBrush(digitColor), newRect, _formatCenter);
				}
			}
			else
			{
				Color actualDigitColor = digitColor;
				// In cross-fade style the current digit keeps its full color until delta 0.6, then
				// its factor falls as 1 - (delta - 0.6) * 2, so delta 0.8 gives 0.6. The next
				// digit's factor equals delta.
				if (delta >= 0.6f)
				{
					actualDigitColor = GraphicsUtils.TransparentColor(digitColor, 1.0f - (delta - 0.6f) * 2);
				}
				g.DrawString(digit.ToString(), Font, new SolidBrush(actualDigitColor), rect, _formatCenter);
				if (delta != 0)
				{
					Color nextDigitColor = GraphicsUtils.TransparentColor(digitColor, delta);
					g.DrawString(nextDigit.ToString(), Font, new SolidBrush(nextDigitColor), newRect, _formatCenter);
				}
			}

			g.EndContainer(container);
		}

		private void DrawNumber(Graphics g)
		{
			Rectangle rect = WorkRectangle;

			Size size = Size.Ceiling(g.MeasureString("8", Font));
			// Each cell is the width of "8" plus a 2-pixel gap, and cells are laid out right to
			// left from the work area's right edge.
			int count = rect.Width / (size.Width + 2);
			int[] digits = new int[count];

			string format = string.Empty;
			for (int a = 0; a < count; a++)
			{
				format = format + "0";
			}

			// Only the lowest count digits are shown; a negative value wraps as on a real counter.
			double whole = Math.Floor(value) % Math.Pow(10, count);
			if (whole < 0) whole += Math.Pow(10, count);
			// Zero-padded to count characters, so str[i] is the digit at position i from the left.
			string str = whole.ToString(format);
			for (int i = 0; i < count; i++)
			{
				digits[i] = short.Parse(str[i].ToString());
			}

			for (int i = 0; i < count; i++)
			{
				int index = count - 1 - i;

				int digit = digits[index];

				Rectangle drawRect = new Rectangle(rect.X + rect.Width - (i + 1) * (size.Width + 2), rect.Y, size.Width, rect.Height);
				float fill = 0;

				// With four cells and value 1299.5 the digits are 1 2 9 9. The two 9s and the 2
				// roll by 0.5 because everything to their right is 9, while the 1 stays still
				// because the 2 is not a 9.
				if (i == 0)
				{
					// Math.Floor rounds down for negatives, so -1.25 gives a fraction of 0.75,
					// matching the wrapped digits.
					fill = value - (float)Math.Floor(value);
				}
				else
				{
					bool allOnes = true;
					for (int j = index + 1; j <= count - 1; j++)
					{
						if (digits[j] != 9)
						{
							allOnes = false;
						}
					}
					if (allOnes)
					{
						fill = value - (float)Math.Floor(value);
					}
				}

				// Only the rightmost cell uses the first-digit colors; the others use the
				// control's BackColor and ForeColor.
				Color backColor = (i == 0) ? firstDigitBackColor : BackColor;
				Color foreColor = (i == 0) ? firstDigitForeColor : ForeColor;
				DrawDigit(g, drawRect, backColor, foreColor, digit, fill);
			}
		}

		protected virtual void OnValueChanged(EventArgs e)
		{
			if (ValueChanged != null) ValueChanged(this, e);
		}

		[Description("Back Color of the first digit")]
		[Category("Appearance")]
		[DefaultValue(typeof(Color), "Red")]
		public Color FirstDigitBackColor
		{
			get
			{
				return firstDigitBackColor;
			}
			set
			{
				if (firstDigitBackColor != value)
				{
					firstDigitBackColor = value;
					Invalidate();
				}
			}
		}

		[Description("Fore Color of the first digit")]
		[Category("Appearance")]
		[DefaultValue(typeof(Color), "White")]
		public Color FirstDigitForeColor
		{
			get
			{
				return firstDigitForeColor;
			}
			set
			{
				if (firstDigitForeColor != value)
				{
					firstDigitForeColor = value;
					Invalidate();
				}
			}
		}

		[Description("Gets or sets whether control should use gradient background")]
		[Category("Appearance")]
		[DefaultValue(true)]
		public bool ShowGradient
		{
			get
			{
				return showGradient;
			}
			set
			{
				if (showGradient != value)
				{
					showGradient = value;
					Invalidate();
				}
			}
		}

		[Description("The odometer appearance style")]
		[Category("Appearance")]
		[DefaultValue(OdometerStyle.Mechanic)]
		public OdometerStyle Style
		{
			get
			{
				return style;
			}
			set
			{
				if (style != value)
				{
					style = value;
					Invalidate();
				}
			}
		}

		[Description("The position of the marker")]
		[Category("Behavior")]
		[DefaultValue(0.0f)]
		public float Value
		{
			get
			{
				return value;
			}
			set
			{
				// ValueChanged fires, followed by a repaint, only when the value actually changes.
				if (value != this.value)
				{
					this.value = value;
					OnValueChanged(EventArgs.Empty);
					Invalidate();
				}
			}
		}
	}
}
