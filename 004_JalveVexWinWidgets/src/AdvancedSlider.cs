using System.ComponentModel;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Slider the mouse drags: a sunken bar, filled up to Value, with a raised thumb at Value.
	/// </summary>
	[ToolboxBitmap(typeof(AdvancedSlider))]
	[DefaultEvent("ValueChanged")]
	[DefaultProperty("Value")]
	public class AdvancedSlider : AdvancedSliderBase
	{
		public AdvancedSlider()
		{
			SetStyle(System.Windows.Forms.ControlStyles.Selectable, true);
		}

		protected override bool Editable
		{
			get { return true; }
		}

		protected override Size DefaultSize
		{
			get { return new Size(200, 60); }
		}

		protected override void DrawBar(Graphics g)
		{
			Rectangle bar = BarRectangle;
			g.FillRectangle(new SolidBrush(GraphicsUtils.ScaleColor(BackColor, 0.8f)), bar);
			Point p = ValueToPoint(Value);
			Rectangle fill = bar;
			Rectangle thumb = IndicatorRectangle;
			// The thumb is 8 pixels along the bar, centred on the value's point.
			if (Orientation == Orientation.Horizontal)
			{
				fill.Width = p.X - bar.X;
				thumb.X = p.X - 4;
				thumb.Width = 8;
			}
			else
			{
				fill.Height = bar.Bottom - p.Y;
				fill.Y = p.Y;
				thumb.Y = p.Y - 4;
				thumb.Height = 8;
			}
			g.FillRectangle(new SolidBrush(ForeColor), fill);
			GraphicsUtils.DrawBevel(g, bar, BevelStyle.Lowered);
			g.FillRectangle(SystemBrushes.Control, thumb);
			GraphicsUtils.DrawBevel(g, thumb, BevelStyle.Raised);
		}
	}
}
