/*
 * Lays out the bar and indicator rectangles for sliders along one axis of the work area inherited
 * from LinearControlBase. CenterLine picks the coordinate across that axis, moving it toward one
 * edge depending on where labels and ticks sit. BarRectangle and IndicatorRectangle center their
 * thickness on that line and shorten their length by BarIndent at each end. The width and indent
 * setters repaint only when the value actually changes.
 */
using System.ComponentModel;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
    public abstract class AdvancedSliderBase : LinearControlBase
    {
        private int barIndent = 10;
        [Category("Appearance"),
        DefaultValue(10),
        Description("Left and right indents")]
        public int BarIndent
        {
            get { return barIndent; }
            set
            {
                if (barIndent != value)
                {
                    barIndent = value;
                    Invalidate();
                }
            }
        }
        /// <summary>
        /// For example, a horizontal WorkRectangle (0, 0, 200, 100) with default widths and a
        /// CenterLine of 50 gives (10, 45, 180, 10).
        /// </summary>
        protected System.Drawing.Rectangle BarRectangle
        {
            get
            {
                System.Drawing.Rectangle wr = WorkRectangle;
                if (Orientation == Orientation.Horizontal)
                {
                    return new System.Drawing.Rectangle(wr.X + BarIndent,
                        CenterLine - barWidth / 2, wr.Width - BarIndent * 2,
                        barWidth);
                }
                else
                {
                    return new System.Drawing.Rectangle(CenterLine - barWidth / 2,
                        wr.Y + BarIndent, barWidth, wr.Height - BarIndent * 2);
                }
            }
        }
        private int barWidth = 10;
        [Category("Appearance"),
        DefaultValue(10),
        Description("Bar Width")]
        public int BarWidth
        {
            get { return barWidth; }
            set
            {
                if (barWidth != value)
                {
                    barWidth = value;
                    Invalidate();
                }
            }
        }
        /// <summary>
        /// Measures across the slider: X and Width when vertical, Y and Height when horizontal.
        /// Labels at TopLeft push the indicator against the bottom or right edge, BottomRight
        /// against the top or left, backing off TicksLenght + 2 when ticks are on that same side or
        /// Both; any other labels position uses the midpoint. For example, height 100, indicator
        /// 20, ticks Both with length 5 and labels TopLeft give 100 - 10 - 7 = 83.
        /// </summary>
        protected override int CenterLine
        {
            get
            {
                int width;
                int pos;
                
                System.Drawing.Rectangle wr = WorkRectangle;
                if (Orientation == Orientation.Vertical)
                {
                    pos = wr.X;
                    width = wr.Width;
                }
                else
                {
                    pos = wr.Y;
                    width = wr.Height;
                }
                int ret = pos + width / 2;
                switch (LabelsPosition)
                {
                    case SliderElementsPosition.TopLeft:
                        return pos + width - indicatorWidth / 2 - (TicksPosition == SliderElementsPosition.BottomRight ||TicksPosition == SliderElementsPosition.Both ? TicksLenght + 2 : 0);
                    case SliderElementsPosition.BottomRight:
                        return pos + indicatorWidth / 2 + (TicksPosition == SliderElementsPosition.TopLeft || TicksPosition == SliderElementsPosition.Both ? TicksLenght + 2 : 0);
                    default:
                        return ret;
                }
            }
        }

        /// <summary>
        /// Same layout as BarRectangle with indicatorWidth as thickness; the earlier example gives
        /// (10, 40, 180, 20).
        /// </summary>
        protected override System.Drawing.Rectangle IndicatorRectangle
        {
            get
            {
                System.Drawing.Rectangle wr = WorkRectangle;
                if (Orientation == Orientation.Horizontal)
                {
                    return new System.Drawing.Rectangle(wr.X + BarIndent,
                        CenterLine - indicatorWidth / 2, wr.Width - BarIndent * 2,
                        indicatorWidth);
                }
                else
                {
                    return new System.Drawing.Rectangle(CenterLine - indicatorWidth / 2,
                        wr.Y + BarIndent, indicatorWidth, wr.Height - BarIndent * 2);
                }
            }
        }
        private int indicatorWidth = 20;
        [Category("Appearance"),
        DefaultValue(20),
        Description("Bar Width")]
        public int IndicatorWidth
        {
            get { return indicatorWidth; }
            set
            {
                if (indicatorWidth != value)
                {
                    indicatorWidth = value;
                    Invalidate();
                }
            }
        }
    }
}
