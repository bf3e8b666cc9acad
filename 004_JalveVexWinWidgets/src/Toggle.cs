/*
 * Draws a two-position toggle switch on top of ButtonBase's checkbox behaviour: a click flips
 * Checked, and the lever is drawn in the upper half of the work area while Pressed (checked or
 * momentarily held) and in the lower half otherwise. The lever is a gradient bar with a bevelled
 * edge, optional grip notches chosen by FaceStyle, and an LED strip in the active or inactive
 * colour. Each appearance setter repaints only when its value changes.
 */
using System.Windows.Forms;

using System.Drawing;

using System.ComponentModel;



namespace JalveVex.Win.Widgets

{
    [ToolboxBitmap(typeof(Toggle))]

    public class Toggle : ButtonBase

    {

        #region Fields



        private Color activeLedColor = Color.LightGreen;



        private FaceStyle faceStyle = FaceStyle.RaisedNotch;



        private Color inactiveLedColor = Color.Green;



        #endregion



        #region Ctor



        public Toggle()

        {

            // Defaults to CheckBox, so each click flips Checked and the lever stays where it was
            // put.
            Behaviour = ButtonBehaviour.CheckBox;

        }



        #endregion



        #region Virtual methods



        protected override void Draw(Graphics g, Rectangle r)

        {

            base.Draw(g, r);

            this.DrawToggle(g);

        }



        #endregion



        private void DrawToggle(Graphics g)

        {

            Brush ledBrush;

            Rectangle r = this.WorkRectangle;

            // The lever takes half the height: the top half while Pressed, the bottom half
            // otherwise.
            r.Height /= 2;

            if (!Pressed)

                r.Y += r.Height;

            // Shrunk by one so the lines drawn at the far corner pd fall inside the lever area.
            r.Width -= 1;

            r.Height -= 1;



            Point p, pd;

            Pen pen, pend;

            p = r.Location;

            pd = r.Location + r.Size;

            pen = SystemPens.ControlLightLight;

            pend = SystemPens.ControlDark;

            Rectangle rect = r;

            Brush b = new System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.White, Color.Gray, System.Drawing.Drawing2D.LinearGradientMode.Horizontal);

            g.FillRectangle(b, r);

            b.Dispose();

            // Light top and left edges with dark bottom and right edges give a raised bevel.
            g.DrawLine(pen, p.X, p.Y, p.X, pd.Y);

            g.DrawLine(pen, p.X, p.Y, pd.X, p.Y);

            g.DrawLine(pend, p.X, pd.Y, pd.X, pd.Y);

            g.DrawLine(pend, pd.X, p.Y, pd.X, pd.Y);

            // dash



            if (FaceStyle != FaceStyle.Smooth)

            {

                // Notches start 8 pixels down, below the LED strip, and repeat every 3 pixels
                // while they end at least 4 pixels above the bottom; a height of 23 gives notches
                // at 8, 11, 14 and 17. LoweredNotch puts the dark line above the light one, and
                // other styles reverse the pair.
                for (int y = 8; y <= (r.Height - 4); y += 3)

                    switch (FaceStyle)

                    {

                        case FaceStyle.LoweredNotch:

                            g.DrawLine(pend, r.X + 2, r.Y + y, r.X + r.Width - 4, r.Y + y);

                            g.DrawLine(pen, r.X + 2, r.Y + y + 1, r.X + r.Width - 4, r.Y + y + 1);

                            break;



                        default: // raised

                            g.DrawLine(pen, r.X + 2, r.Y + y, r.X + r.Width - 4, r.Y + y);

                            g.DrawLine(pend, r.X + 2, r.Y + y + 1, r.X + r.Width - 4, r.Y + y + 1);

                            break;

                    }

            }



            // led

            if (Pressed)

                ledBrush = new SolidBrush(activeLedColor);

            else

                ledBrush = new SolidBrush(inactiveLedColor);

            // The LED strip is 4 pixels high near the top of the lever, inset 3 pixels on the left
            // and 4 on the right.
            Rectangle ledRect = new Rectangle(r.X + 3, r.Y + 2, r.Width - 7, 4);

            g.FillRectangle(ledBrush, ledRect);

        }



        #region Properties



        /// <summary>

        /// Active led color

        /// </summary>

        [Description("Active led color")]

        [Category("Appearance")]

        [DefaultValue(typeof(Color), "LightGreen")]

        public Color ActiveLedColor

        {

            get { return activeLedColor; }

            set

            {

                if (activeLedColor != value)

                {

                    activeLedColor = value;

                    Invalidate();

                }

            }

        }



        /// <summary>
        /// Redeclared so the designer default matches the constructor's CheckBox; both accessors
        /// pass straight through to the base.
        /// </summary>
        [DefaultValue(ButtonBehaviour.CheckBox)]

        public override ButtonBehaviour Behaviour

        {

            get

            {

                return base.Behaviour;

            }

            set

            {

                base.Behaviour = value;

            }

        }



        protected override Size DefaultSize

        {

            get

            {

                // The default size is taller than it is wide, matching the vertical two-position
                // lever.
                return new Size(32, 48);

            }

        }



        /// <summary>

        /// Control face appearrance

        /// </summary>

        [Description("Control face appearrance")]

        [Category("Appearance")]

        [DefaultValue(FaceStyle.RaisedNotch)]

        public FaceStyle FaceStyle

        {

            get { return faceStyle; }

            set

            {

                if (faceStyle != value)

                {

                    faceStyle = value;

                    Invalidate();

                }

            }

        }



        /// <summary>

        /// Inactive led color

        /// </summary>

        [Description("Inactive led color")]

        [Category("Appearance")]

        [DefaultValue(typeof(Color), "Green")]

        public Color InactiveLedColor

        {

            get { return inactiveLedColor; }

            set

            {

                if (inactiveLedColor != value)

                {

                    inactiveLedColor = value;

                    Invalidate();

                }

            }

        }



        #endregion



    }

}
