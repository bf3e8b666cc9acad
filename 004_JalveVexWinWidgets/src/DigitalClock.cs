/*
 * Clock control that paints its time string with a segment-style DigitsDisplay on a black
 * background. The Clock base supplies ClockText and calls UpdateTime when the time moves. This
 * class only invalidates there, so each change leads to a Draw. Draw lets the base paint first and
 * then writes ClockText with the digits painter. Font, ForeColor and Text are overridden only to
 * hide them from the designer and the code editor.
 */
using System;
using System.ComponentModel;
using System.Drawing;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Sept 2006
	/// DigitalClock 
	/// </summary>
    [ToolboxBitmap(typeof(DigitalClock))]
    public class DigitalClock : Clock
	{
		private DigitsDisplay digits = new DigitsDisplay();
		
		public DigitalClock()
		{
			BackColor = Color.Black;
        }

        #region Properties
        /// <summary>
        /// Matches the colour set in the constructor, so the designer writes no BackColor while it
        /// is left black.
        /// </summary>
        [ DefaultValue(typeof (Color), "Black")]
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
        /// <summary>
		/// Gets or sets digit paint properties. Please use DigitsDisplay.Settings class to change predefined measures.
		/// DigitsDisplay.Settings.MediumSize is set by default.
		/// </summary>
		[
		 Category("Appearance"), Description("Segment digits"),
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
				// Compares references, so assigning the same DigitsDisplay instance again does not
				// repaint.
				if (digits != value)
				{
					digits = value;
					this.Invalidate();
				}
			}
		}
        #endregion

        #region Overrides
        [System.ComponentModel.Browsable(false), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
		public override System.Drawing.Font Font
		{
			get
			{
				return base.Font;
			}
			set
			{
				base.Font = value;
			}
		}
		[ System.ComponentModel.Browsable(false), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
		public override System.Drawing.Color ForeColor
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
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public override string Text
        {
            get
            {
                return base.Text;
            }
            set
            {
                base.Text = value;
            }
        }

		protected override System.Drawing.Size DefaultSize
		{
			get
			{
				return new System.Drawing.Size(112, 48);
			}
		}

		protected override void Draw(Graphics g, System.Drawing.Rectangle r)
		{
			// The digits start 5 px in from the left and are centred vertically on DigitHeight. A
			// work area at top 0 and height 48 with DigitHeight 20 puts the top edge at 24 - 10 =
			// 14.
			Rectangle cr = WorkRectangle;
			base.Draw(g, r);
			Point point = new Point(cr.Left + 5, cr.Top + cr.Height/2 - digits.DigitHeight/2);
			 digits.PaintString(g, point, this.ClockText);
        }

        protected override void UpdateTime(System.DateTime oldTime, System.DateTime newTime)
        {
            // Drawing is the only response to a time change; the new text is read from ClockText
            // during the repaint.
            Invalidate();
        }
        #endregion
    }
}
