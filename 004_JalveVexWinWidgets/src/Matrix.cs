/*
 * Renders Text as a grid of LED dots. Each paint draws the text in white into a bitmap one third
 * the size of the work area, then turns each bitmap pixel into a 2×2 dot, lit in ForeColor or
 * dimmed to a third of it. When scrolling is on, a lazily created timer calls DoScroll, which
 * shifts the text's horizontal offset by one LED column per tick and wraps or reverses it once the
 * text leaves the grid. The starting offset is set lazily in Draw: ResetScroll zeroes the measured
 * width, and the next paint with scrolling on calls InitScroll to measure the text and place it
 * for the current ScrollStyle.
 */
using System;



using System.Windows.Forms;

using System.Drawing;

using System.ComponentModel;



namespace JalveVex.Win.Widgets

{
    /// <summary>

    /// Matrix led text display

    /// </summary>

    [ToolboxBitmap(typeof(Matrix))]

    public class Matrix : InstrumentationControl

    {

        #region Fields



        /// <summary>
        /// Created only when ScrollText is first turned on, and disposed with the control.
        /// </summary>
        private Timer timer = null;



        private int scrollInterval = 100;



        private TextScrollStyle scrollStyle = TextScrollStyle.RightToLeft;



        private bool scrollText = false;



        /// <summary>
        /// Horizontal offset, in LED columns, at which the text is drawn into the small bitmap; 0
        /// draws it from the left edge.
        /// </summary>
        private int text_dx = 0;



        /// <summary>
        /// Columns moved per timer tick: -1 moves left and +1 moves right; Reverse flips the sign
        /// at each bound.
        /// </summary>
        private int text_move = 0;



        /// <summary>
        /// Measured text width in pixels, which equals LED columns because the text is drawn
        /// unscaled into the bitmap. A value of 0 means InitScroll must run on the next paint.
        /// </summary>
        private int textLenght = 0;



        #endregion



        #region Ctor



        public Matrix()

        {

            BackColor = Color.Black;

            ForeColor = Color.Lime;

        }



        #endregion



        #region Virtual methods



        protected override void Dispose(bool disposing)

        {

            if (disposing)

                if (timer != null)

                {

                    timer.Dispose();

                    timer = null;

                }

            base.Dispose(disposing);

        }









        protected override void Draw(Graphics g, Rectangle r)

        {

            base.Draw(g, r);



            // Measuring needs a Graphics, so scroll initialisation is deferred to paint time.
            if (textLenght == 0 && ScrollText)

                InitScroll(g);



            Rectangle rect = this.WorkRectangle;

            // One LED per 3 pixels, so a 198×96 work rectangle gives a 66×32 grid. Below 3 pixels
            // in either direction, nothing beyond the base drawing is painted.
            int w = rect.Width / 3;

            int h = rect.Height / 3;

            if (w <= 0 || h <= 0)

                return;



            Bitmap bmp = new Bitmap(w, h);

            Graphics offs = Graphics.FromImage(bmp);



            offs.FillRectangle(Brushes.Black, 0, 0, w, h);

            // White on black, so a non-zero red channel marks a lit pixel, including antialiased
            // edge pixels.
            offs.DrawString(this.Text, this.Font, Brushes.White, 1 + text_dx, 1);



            Brush brushOn = new SolidBrush(this.ForeColor);

            // Unlit LEDs use ForeColor at one third per channel; for example, Lime (0,255,0) gives
            // (0,85,0).
            Brush brushOff = new SolidBrush(Color.FromArgb(this.ForeColor.R / 3, this.ForeColor.G / 3, this.ForeColor.B / 3));



            // Each bitmap pixel becomes a 2×2 dot at a 3-pixel pitch, leaving a 1-pixel gap,
            // offset by 1 inside the work rectangle.
            for (int x = 0; x < w; x++)

                for (int y = 0; y < h; y++)

                    g.FillRectangle(

                      (bmp.GetPixel(x, y).R != 0) ? brushOn : brushOff,

                      rect.X + 1 + x * 3, rect.Y + 1 + y * 3, 2, 2

                    );

            offs.Dispose();

            bmp.Dispose();

        }

        #endregion



        /// <summary>
        /// RightToLeft and Reverse start the text just past the right edge of the grid, moving
        /// left. LeftToRight starts one text width left of the grid, so the text enters from the
        /// left.
        /// </summary>
        private void InitScroll(Graphics g)

        {

            textLenght = (int)g.MeasureString(Text, Font).Width;

            switch (scrollStyle)

            {

                case TextScrollStyle.RightToLeft:

                    text_dx = WorkRectangle.Width / 3;

                    text_move = -1;

                    break;

                case TextScrollStyle.LeftToRight:

                    text_dx = -textLenght;

                    text_move = +1;

                    break;

                case TextScrollStyle.Reverse:

                    text_dx = WorkRectangle.Width / 3;

                    text_move = -1;

                    break;

            }



        }

        /// <summary>
        /// Resizing changes the grid width, so the start position is recomputed on the next paint.
        /// </summary>
        protected override void OnResize(EventArgs e)

        {

            ResetScroll();

            base.OnResize(e);

        }



        protected override void OnTextChanged(EventArgs e)

        {

            ResetScroll();

            Invalidate();

            base.OnTextChanged(e);

        }



        private void timer_Tick(object sender, EventArgs e)

        {

            DoScroll();

        }





        private void CreateTimer()

        {

            if (timer == null)

            {

                timer = new Timer();

                timer.Tick += new EventHandler(timer_Tick);

            }

        }



        private void DisposeTimer()

        {

            if (timer != null)

            {

                timer.Dispose();

                timer = null;

            }

        }



        /// <summary>
        /// The repaint runs later, so it sees any boundary adjustment. Example, RightToLeft on a
        /// 66-column grid with 40-column text: the offset starts at 66, reaches -42 (below -41)
        /// after 108 ticks, and jumps back to 66. Reverse instead flips direction at either bound,
        /// so the text bounces.
        /// </summary>
        private void DoScroll()

        {

            text_dx += text_move;

            this.Invalidate();

            if (text_dx < -textLenght - 1 || text_dx > 1 + WorkRectangle.Width / 3)

                switch (scrollStyle)

                {

                    case TextScrollStyle.RightToLeft:

                        text_dx = WorkRectangle.Width / 3;

                        break;

                    case TextScrollStyle.LeftToRight:

                        text_dx = -textLenght;

                        break;

                    case TextScrollStyle.Reverse:

                        text_move *= -1;

                        break;

                }

        }



        /// <summary>
        /// Zeroing textLenght triggers InitScroll on the next paint. An offset of 0 is the static
        /// position used when scrolling is off.
        /// </summary>
        private void ResetScroll()

        {

            textLenght = 0;

            text_dx = 0;

        }



        /// <summary>
        /// Touches only an existing timer; its enabled state follows ScrollText, so turning
        /// scrolling off stops ticks but keeps the timer.
        /// </summary>
        private void UpdateTimerSettings()

        {

            if (timer != null)

            {

                timer.Interval = scrollInterval;

                timer.Enabled = scrollText;

            }

        }



        #region Properties



        /// <summary>
        /// Redeclared with a DefaultValue matching the constructor's Black, so the designer treats
        /// Black as the default.
        /// </summary>
        [DefaultValue(typeof(Color), "Black")]

        public override Color BackColor

        {

            get

            {

                return base.BackColor;

            }

            set

            {

                base.BackColor = value;

            }

        }



        protected override Size DefaultSize

        {

            get

            {

                return new Size(200, 100);

            }

        }



        [DefaultValue(typeof(Color), "Lime")]

        public override Color ForeColor

        {

            get

            {

                return base.ForeColor;

            }

            set

            {

                base.ForeColor = value;

            }

        }



        /// <summary>

        /// Scrolling ticks interval

        /// </summary>

        [Description("Scrolling ticks interval")]

        [Category("Appearance")]

        [DefaultValue(100)]

        public int ScrollInterval

        {

            get { return scrollInterval; }

            set

            {

                if (value != scrollInterval)

                {

                    scrollInterval = value;

                    UpdateTimerSettings();

                }

            }

        }



        /// <summary>

        /// Text scrolling direction

        /// </summary>

        [Description("Text scrolling direction")]

        [Category("Appearance")]

        [DefaultValue(TextScrollStyle.RightToLeft)]

        public TextScrollStyle ScrollStyle

        {

            get { return scrollStyle; }

            set

            {

                // The new direction takes effect at the next paint with scrolling on, through
                // InitScroll.
                if (value != scrollStyle)

                {

                    scrollStyle = value;

                    ResetScroll();

                }

            }

        }



        /// <summary>

        /// Indicate whether text should be scrolled

        /// </summary>

        [Description("Indicate whether text should be scrolled")]

        [Category("Appearance")]

        [DefaultValue(false)]

        public bool ScrollText

        {

            get { return scrollText; }

            set

            {

                if (value != scrollText)

                {

                    // Resets before the flip, so both starting and stopping begin from a fresh
                    // position. The timer is created only when turning on, after which the
                    // interval and enabled state are pushed to it.
                    ResetScroll();

                    scrollText = value;

                    if (scrollText)

                        CreateTimer();

                    if (timer != null)

                        UpdateTimerSettings();

                    Invalidate();

                }

            }

        }



        #endregion



    }

}
