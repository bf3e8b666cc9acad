/*
 * Holds the appearance settings shared by shape-drawn buttons: the face, pressed, highlight,
 * disabled and border colors, the face style, the flat style and the outline shape. Every setter
 * compares the new value with the stored one, and only on a change does it store it, invalidate
 * the control and raise its change event through a protected virtual On...Changed method that
 * derived classes can override. GetColor and GetBorderColor turn the inherited Enabled, Pressed,
 * Highlighted and Focused state into the colors to paint. DrawShape uses both to fill and outline
 * the button in its chosen shape, and derived classes call these from their own painting, as
 * RadioButton does for its mark.
 */
namespace JalveVex.Windows.Forms.Magnetic {
    using System.ComponentModel;
    using System.Drawing;
    using System;

    /// <summary> Base class for shape button.
    /// </summary>
    public abstract class ShapeButtonBase : MagneticButtonBase {

        #region private Fields

        /// <summary>
        /// Each field's initial value matches its property's DefaultValue attribute, which the
        /// designer uses to decide whether to write the value to code and what Reset restores, so
        /// the two must change together.
        /// </summary>
        private Color borderColor = Color.Silver;
        private Color borderHighlightColor = Color.DodgerBlue;
        /// <summary>
        /// Used for the fill whenever the control is disabled, whatever its pressed or highlighted
        /// state.
        /// </summary>
        private Color disabledColor = Color.LightGray;
        /// <summary>
        /// Used only when the button is enabled, not pressed and not highlighted; see GetColor.
        /// </summary>
        private Color faceColor = Color.AliceBlue;
        private ButtonFaceStyle faceStyle = ButtonFaceStyle.Gradient3D;
        private FlatStyle3D flatStyle = FlatStyle3D.Normal;
        /// <summary>
        /// Highlight and pressed both default to LightSteelBlue, so with the defaults, pressing a
        /// highlighted button does not change its fill color.
        /// </summary>
        private Color highlightColor = Color.LightSteelBlue;
        private Color pressedColor = Color.LightSteelBlue;
        /// <summary>
        /// Used for both the fill and the outline in DrawShape, and for the circuit in
        /// RadioButton's mark.
        /// </summary>
        private ShapeKinds shape = ShapeKinds.Ellipse;
        
        #endregion

        #region Properties

        /// <summary>Border button color</summary>
        [  Category("Appearance"),
           Description("Border button color"),
           DefaultValue(typeof(Color), "Silver")
        ]
        public Color BorderColor {
            get {
                return this.borderColor;
            }
            set {
                // Assigning the same value does nothing; otherwise the repaint is queued before
                // listeners hear of the change.
                if (this.borderColor != value) {
                    this.borderColor = value;
                    Invalidate();
                    OnBorderColorChanged(new EventArgs());
                }
            }
        }


        /// <summary>BorderHighlight button color</summary>
        [  Category("Appearance"),
           Description("BorderHighlight button color"),
           DefaultValue(typeof(Color), "DodgerBlue")
        ]
        public Color BorderHighlightColor {
            get {
                return this.borderHighlightColor;
            }
            set {
                if (this.borderHighlightColor != value) {
                    this.borderHighlightColor = value;
                    Invalidate();
                    OnBorderHighlightColorChanged(new EventArgs());
                }
            }
        }

        /// <summary>Default Size</summary>
        protected override Size DefaultSize {
            get {
                // Derived controls may override this; RadioButton replaces it with 128x24.
                return new Size(96, 40);
            }
        }

        /// <summary>Disabled button color</summary>
        [  Category("Appearance"),
           Description("Disabled button color"),
           DefaultValue(typeof(Color), "LightGray")
        ]
        public Color DisabledColor {
            get {
                return this.disabledColor;
            }
            set {
                if (this.disabledColor != value) {
                    this.disabledColor = value;
                    Invalidate();
                    OnDisabledColorChanged(new EventArgs());
                }
            }
        }

        /// <summary>Face button color</summary>
        [  Category("Appearance"),
           Description("Face button color"),
           DefaultValue(typeof(Color), "AliceBlue")
        ]
        public Color FaceColor {
            get {
                return this.faceColor;
            }
            set {
                if (this.faceColor != value) {
                    this.faceColor = value;
                    Invalidate();
                    OnFaceColorChanged(new EventArgs());
                }
            }
        }

        /// <summary>Face button style</summary>
        [  Category("Appearance"),
           Description(""),
           DefaultValue(ButtonFaceStyle.Gradient3D)
        ]
        public ButtonFaceStyle FaceStyle {
            get {
                return this.faceStyle;
            }
            set {
                if (this.faceStyle != value) {
                    this.faceStyle = value;
                    Invalidate();
                    OnFaceStyleChanged(new EventArgs());
                }
            }
        }

        /// <summary>Width of button's border in pressed state</summary>
        [  Category("Appearance"),
           Description("Width of button's border in pressed state"),
           DefaultValue(FlatStyle3D.Normal)
        ]
        public FlatStyle3D FlatStyle {
            get {
                return this.flatStyle;
            }
            set {
                if (this.flatStyle != value) {
                    this.flatStyle = value;
                    Invalidate();
                    OnFlatStyleChanged(new EventArgs());
                }
            }
        }

        /// <summary>Highlight button color</summary>
        [  Category("Appearance"),
           Description("Highlight button color"),
           DefaultValue(typeof(Color), "LightSteelBlue")
        ]
        public Color HighlightColor {
            get {
                return this.highlightColor;
            }
            set {
                if (this.highlightColor != value) {
                    this.highlightColor = value;
                    Invalidate();
                    OnHighlightColorChanged(new EventArgs());
                }
            }
        }

        /// <summary>Pressed button color</summary>
        [  Category("Appearance"),
           Description("Pressed button color"),
           DefaultValue(typeof(Color), "LightSteelBlue")
        ]
        public Color PressedColor {
            get {
                return this.pressedColor;
            }
            set {
                if (this.pressedColor != value) {
                    this.pressedColor = value;
                    Invalidate();
                    OnPressedColorChanged(new EventArgs());
                }
            }
        }

        /// <summary>Button shape</summary>
        [  Category("Appearance"),
           Description("Button shape"),
           DefaultValue(ShapeKinds.Ellipse)
        ]
        public ShapeKinds Shape {
            get {
                return this.shape;
            }
            set {
                if (this.shape != value) {
                    this.shape = value;
                    Invalidate();
                    OnShapeChanged(new EventArgs());
                }
            }
        }

        #endregion

        #region public Events

        /// <summary>Occurs when the BorderColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the BorderColor property changed")]
        public event EventHandler BorderColorChanged;

        /// <summary>Occurs when the BorderHighlightColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the BorderHighlightColor property changed")]
        public event EventHandler BorderHighlightColorChanged;

        /// <summary>Occurs when the DisabledColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the DisabledColor property changed")]
        public event EventHandler DisabledColorChanged;

        /// <summary>Occurs when the FaceColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the FaceColor property changed")]
        public event EventHandler FaceColorChanged;

        /// <summary>Occurs when the FaceStyle property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the FaceStyle property changed")]
        public event EventHandler FaceStyleChanged;

        /// <summary>Occurs when the FlatStyle property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the FlatStyle property changed")]
        public event EventHandler FlatStyleChanged;

        /// <summary>Occurs when the HighlightColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the HighlightColor property changed")]
        public event EventHandler HighlightColorChanged;

        /// <summary>Occurs when the PressedColor property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the PressedColor property changed")]
        public event EventHandler PressedColorChanged;

        /// <summary>Occurs when the Shape property changed</summary>
        [Category("Property Changed"),
        Description("Occurs when the Shape property changed")]
        public event EventHandler ShapeChanged;
        #endregion

        #region Ctor

        /// <summary>
        /// Protected, so only derived classes can construct it; there is no setup beyond the base
        /// class.
        /// </summary>
        protected ShapeButtonBase() {
        }

        #endregion

        #region protected Members

        /// <summary>Drawing</summary>
        protected void DrawShape(Graphics g, Rectangle rect, bool invertFace) {
            // HighQuality smoothing antialiases the shape edges, and the mode is restored
            // afterwards because the Graphics is shared with the rest of the paint pass.
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality;
            // invertFace takes effect only while pressed; an unpressed button always gets the
            // normal face, whatever the caller passes. The fill comes before the outline so the
            // border stays visible on top.
            Painter.FillShapeButton(g, rect, this.FaceStyle, this.Shape, GetColor(), this.Pressed ? invertFace : false);
            Painter.DrawShape(g, rect, Shape, GetBorderColor());
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
        }

        /// <summary>Return border button color</summary>
        protected Color GetBorderColor() {
            // Highlight wins over focus: a highlighted, focused button gets BorderHighlightColor,
            // a focused one that is not highlighted gets black, and any other gets BorderColor.
            // Enabled is not checked here, so a disabled button's border still follows these
            // rules.
            if (Highlighted) {
                return BorderHighlightColor;
            }
            if (Focused) {
                // The focus border is a fixed black and has no property of its own.
                return Color.Black;
            }
            return BorderColor;
        }

        /// <summary>Return button color</summary>
        protected Color GetColor() {
            // Checked in this order, disabled beats pressed and pressed beats highlighted. For
            // example, a disabled button under the mouse paints DisabledColor, while an enabled
            // one held down paints PressedColor even while highlighted.
            if (!Enabled) {
                return DisabledColor;
            } else if (Pressed) {
                return PressedColor;
            } else if (Highlighted) {
                return HighlightColor;
            } else {
                return FaceColor;
            }
        }

        /// <summary>OnBorderColorChanged</summary> 
        protected virtual void OnBorderColorChanged(EventArgs e) {
            // Raises the event only when handlers are attached; the same null check guards every
            // On...Changed method below. An override that does not call the base method stops the
            // event from being raised.
            if (this.BorderColorChanged != null) {
                this.BorderColorChanged(this, e);
            }
        }

        /// <summary>OnBorderHighlightColorChanged</summary> 
        protected virtual void OnBorderHighlightColorChanged(EventArgs e) {
            if (this.BorderHighlightColorChanged != null) {
                this.BorderHighlightColorChanged(this, e);
            }
        }

        /// <summary>OnDisabledColorChanged</summary> 
        protected virtual void OnDisabledColorChanged(EventArgs e) {
            if (this.DisabledColorChanged != null) {
                this.DisabledColorChanged(this, e);
            }
        }

        /// <summary>OnFaceColorChanged</summary> 
        protected virtual void OnFaceColorChanged(EventArgs e) {
            if (this.FaceColorChanged != null) {
                this.FaceColorChanged(this, e);
            }
        }

        /// <summary>OnFaceStyleChanged</summary> 
        protected virtual void OnFaceStyleChanged(EventArgs e) {
            if (this.FaceStyleChanged != null) {
                this.FaceStyleChanged(this, e);
            }
        }

        /// <summary>OnFlatStyleChanged</summary> 
        protected virtual void OnFlatStyleChanged(EventArgs e) {
            if (this.FlatStyleChanged != null) {
                this.FlatStyleChanged(this, e);
            }
        }

        /// <summary>OnHighlightColorChanged</summary> 
        protected virtual void OnHighlightColorChanged(EventArgs e) {
            if (this.HighlightColorChanged != null) {
                this.HighlightColorChanged(this, e);
            }
        }

        /// <summary>OnPressedColorChanged</summary> 
        protected virtual void OnPressedColorChanged(EventArgs e) {
            if (this.PressedColorChanged != null) {
                this.PressedColorChanged(this, e);
            }
        }

        /// <summary>OnShapeChanged</summary> 
        protected virtual void OnShapeChanged(EventArgs e) {
            if (this.ShapeChanged != null) {
                this.ShapeChanged(this, e);
            }
        }
        #endregion

    }//ShapeButtonBase
}
