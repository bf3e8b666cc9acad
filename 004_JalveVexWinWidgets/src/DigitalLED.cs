/*
 * Control that shows its Text as segment digits through a DigitsDisplay painter on a black
 * background, starting with the text 0123456789. Any Text change invalidates the control. Draw
 * lets the base paint before writing the text left-aligned 5 px in and vertically centred on
 * DigitHeight.
 */
using System;
using System.ComponentModel;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
    /// <summary>
    /// Sept 2006
    /// DigitalLCD
    /// Paints an LCD representation of string
    /// </summary>
    [ToolboxBitmap(typeof(DigitalLED))]
    public class DigitalLED : InstrumentationControl
    {
        private DigitsDisplay digits = new DigitsDisplay();

        public DigitalLED()
        {
            BackColor = Color.Black;
            this.Text = "0123456789";
        }

        #region Properties
        /// <summary>
        /// Gets or sets digit paint properties. Please use DigitsDisplay.Settings class to change predefined measures.
        /// DigitsDisplay.Settings.MediumSize is set by default.
        /// </summary>
        [
        Category("Appearance"),
        Description("Segment digits"),
        DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)
        ]
        public DigitsDisplay Digits
        {
            get
            {
                return digits;
            }
            set
            {
                // Compares references, so only a different DigitsDisplay instance triggers a
                // repaint.
                if (digits != value)
                {
                    digits = value;
                    Invalidate();
                }
            }
        }
        #endregion

        #region Overrides
        protected override void OnTextChanged(EventArgs e)
        {
            // Text is read only in Draw, so without this invalidate a new string would not show
            // until some other repaint.
            this.Invalidate();
            base.OnTextChanged(e);
        }

        protected override System.Drawing.Size DefaultSize
        {
            get
            {
                return new System.Drawing.Size(168, 48);
            }
        }

        protected override void Draw(Graphics g, System.Drawing.Rectangle r)
        {
            Rectangle cr = this.WorkRectangle;
            base.Draw(g, r);

            // For a 48 px high work area at top 0 and 20 px digits, the top edge of the string
            // lands at 24 - 10 = 14.
            Point point = new Point(cr.Left + 5, cr.Top + cr.Height / 2 - digits.DigitHeight / 2);
            digits.PaintString(g, point, this.Text);
        }

        #endregion
    }
}
