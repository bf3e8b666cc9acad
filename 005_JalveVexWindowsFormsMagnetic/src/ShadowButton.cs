/*
 * Draws a shape button with a drop shadow: the face is shrunk by ShadowDepth, and a copy of the
 * shape shifted ShadowDepth down and right is filled behind it in the shadow color. Pressing moves
 * the face toward the shadow by PressShadowDepth, and Highlighted switches the shadow to
 * ShadowHighlightColor. Each of the four appearance properties repaints and raises its own change
 * event only when the new value differs. OnPaint draws the face before calling the base.
 */
namespace JalveVex.Windows.Forms.Magnetic {
	using System;
	using System.ComponentModel;
	using System.Drawing;
	using System.Windows.Forms;

	[ToolboxBitmap(typeof(ShadowButton))]
    public class ShadowButton : ShapeButtonBase  {
        public ShadowButton() {
        }


        [Description("Occurs when the PressShadowDepth property changed")]
        [Category("Property Changed")]
        public event EventHandler PressShadowDepthChanged;
        [DefaultValue(3)]
        [Description("Gets and sets the depth of the shadow for press state.")]
        [Category("Appearance")]
        public int PressShadowDepth {
            get {
                return this.pressShadowDepth;
            }
            set {
                if (pressShadowDepth != value) {
                    pressShadowDepth = value;
                    Invalidate();
                    OnPressShadowDepthChanged(new EventArgs());
                }
            }
        }


        [Description("Occurs when the ShadowColor property changed")]
        [Category("Property Changed")]
        public event EventHandler ShadowColorChanged;
        [DescriptionAttribute("Shadow button color")]
        [CategoryAttribute("Appearance")]
        [DefaultValueAttribute(typeof(System.Drawing.Color), "DarkGray")]
        public Color ShadowColor {
            get {
                return shadowColor;
            }
            set {
                if (shadowColor != value) {
                    shadowColor = value;
                    Invalidate();
                    OnShadowColorChanged(new EventArgs());
                }
            }
        }


        [Description("Occurs when the ShadowDepth property changed")]
        [Category("Property Changed")]
        public event EventHandler ShadowDepthChanged;
        [DefaultValue(5)]
        [Description("Gets and sets the depth of the shadow.")]
        [Category("Appearance")]
        public int ShadowDepth {
            get {
                return this.shadowDepth;
            }
            set {
                if (shadowDepth != value) {
                    shadowDepth = value;
                    Invalidate();
                    OnShadowDepthChanged(new EventArgs());
                }
            }
        }


        [Category("Property Changed")]
        [Description("Occurs when the ShadowHighlightColor property changed")]
        public event EventHandler ShadowHighlightColorChanged;
        [DefaultValueAttribute(typeof(System.Drawing.Color), "SlateGray")]
        [DescriptionAttribute("ShadowHighlight button color")]
        [CategoryAttribute("Appearance")]
        public Color ShadowHighlightColor {
            get {
                return this.shadowHighlightColor;
            }
            set {
                if (shadowHighlightColor != value) {
                    shadowHighlightColor = value;
                    Invalidate();
                    OnShadowHighlightColorChanged(new EventArgs());
                }
            }
        }


        /// <summary>
        /// Face, shadow and caption rectangles all come from the display area; e.g. a 100x40
        /// control with default depths gives r (0,0,99,39), face (0,0,94,34) and shadow
        /// (5,5,94,34), and pressing moves the face to (3,3,94,34), so 2 pixels of shadow stay
        /// visible.
        /// </summary>
        private void DrawFace(Graphics g) {
            Rectangle r = DisplayRectangle;
            --r.Width; --r.Height;
            Rectangle r2 = r;
            r2.Width -= shadowDepth; r2.Height -= shadowDepth;
            //
            Rectangle sr = r2;
            // The shadow keeps the face's size but sits ShadowDepth further down and right, so its
            // far edges line up with those of r.
            sr.X += shadowDepth; sr.Y += shadowDepth;
            if (Pressed) {
                // The face slides toward the shadow; a PressShadowDepth equal to ShadowDepth would
                // place the face exactly over the shadow and hide it.
                r2.X += pressShadowDepth; r2.Y += pressShadowDepth;
            }
            //
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality;
            //
            if (FlatStyle != FlatStyle3D.Flat || Highlighted) {
                // The shadow is filled first so the face painted next covers all of it but the
                // offset edge; in Flat style neither is drawn unless Highlighted is set.
                DrawShadow(g, sr);
                DrawShape(g, r2, false);
            }
            // The caption uses the face rectangle, so it moves with the face when pressed and is
            // drawn even when the shape is skipped.
            DrawCaption(g, r2);
            // Resetting smoothing here means DrawSelect and the base paint that follows run with
            // default smoothing.
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
            if (FlatStyle == FlatStyle3D.Flat) {
                DrawSelect(g);
            }
        }


        private void DrawShadow(Graphics g, Rectangle rect) {
            Painter.FillShape(g, rect, Shape, GetShadowColor());
        }


        /// <summary>
        /// The highlight color wins over the normal shadow color, and the pressed state has no
        /// shadow color of its own.
        /// </summary>
        private Color GetShadowColor() {
            if (Highlighted) {
                return this.shadowHighlightColor;
            }

            return this.shadowColor;
        }


        protected override void OnPaint(PaintEventArgs pe) {
            DrawFace(pe.Graphics);
            base.OnPaint(pe);
        }


        protected virtual void OnPressShadowDepthChanged(EventArgs e) {
            if (PressShadowDepthChanged != null) {
                PressShadowDepthChanged(this, e);
            }
        }


        protected virtual void OnShadowColorChanged(EventArgs e) {
            if (ShadowColorChanged != null) {
                ShadowColorChanged(this, e);
            }
        }


        protected virtual void OnShadowDepthChanged(EventArgs e) {
            if (ShadowDepthChanged != null) {
                ShadowDepthChanged(this, e);
            }
        }


        protected virtual void OnShadowHighlightColorChanged(EventArgs e) {
            if (ShadowHighlightColorChanged != null) {
                ShadowHighlightColorChanged(this, e);
            }
        }


        /// <summary>
        /// These initializers must match the DefaultValue attributes above, because the designer
        /// compares a property against its DefaultValue to decide whether to serialize it.
        /// </summary>
        private int pressShadowDepth = 3;
        private System.Drawing.Color shadowColor = System.Drawing.Color.DarkGray;
        private int shadowDepth = 5;
        private System.Drawing.Color shadowHighlightColor = System.Drawing.Color.SlateGray;
    }
}
