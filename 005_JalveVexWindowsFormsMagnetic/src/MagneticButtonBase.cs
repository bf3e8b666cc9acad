namespace JalveVex.Windows.Forms.Magnetic {
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// Base of the Magnetic buttons. Pressed and highlighted state, focus rectangle, mouse, Space
    /// key, click, Checked and ImageList come from the widgets library's button bases; this adds
    /// Image and a caption drawn with Text3D.
    /// </summary>
    public abstract class MagneticButtonBase : JalveVex.Win.Widgets.MultimediaButtonBase {

        private Image image;
        private Text3D text3D = new Text3D();

        /// <summary>Image drawn before the caption; it takes precedence over ImageList.</summary>
        [Category("Appearance"),
         Description("Image drawn before the caption"),
         DefaultValue(null)]
        public Image Image {
            get {
                return this.image;
            }
            set {
                if (this.image != value) {
                    this.image = value;
                    Invalidate();
                }
            }
        }

        /// <summary>Shadow and highlight of the caption. Assigning null restores the defaults.</summary>
        [Category("Appearance"),
         Description("Shadow and highlight of the caption")]
        public Text3D Text3D {
            get {
                return this.text3D;
            }
            set {
                this.text3D = value != null ? value : new Text3D();
                Invalidate();
            }
        }

        /// <summary>
        /// Draws the image (Image, else ImageList's ImageIndex), the led, then the 3D caption,
        /// centred together in rect: the image and led sit before the text.
        /// </summary>
        protected new void DrawCaption(Graphics g, Rectangle rect) {
            StringFormat format = new StringFormat();
            format.Alignment = StringAlignment.Center;
            format.LineAlignment = StringAlignment.Center;
            format.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show;
            SizeF textSize = g.MeasureString(Text, Font, rect.Size, format);
            int left = rect.X + rect.Width / 2 - (int)textSize.Width / 2;
            int middle = rect.Y + rect.Height / 2;
            int offset = 0;

            Size imageSize = Size.Empty;
            if (this.image != null) {
                imageSize = this.image.Size;
                g.DrawImage(this.image, left - imageSize.Width / 2, middle - imageSize.Height / 2, imageSize.Width, imageSize.Height);
            }
            else if (this.ImageList != null && this.ImageIndex >= 0 && this.ImageIndex < ImageList.Images.Count) {
                imageSize = ImageList.ImageSize;
                ImageList.Draw(g, left - imageSize.Width / 2, middle - imageSize.Height / 2, ImageIndex);
            }
            if (imageSize.Width > 0) {
                offset += imageSize.Width / 2 + 2;
            }

            if (LedShape != JalveVex.Win.Widgets.ShapeKinds.None) {
                // The widgets' shapes 0 to 17 have the same values here.
                Rectangle led = new Rectangle(left - 4 + offset, middle - 4, 9, 9);
                Painter.FillShape(g, led, (ShapeKinds)(int)LedShape, Pressed ? ActiveLedColor : InactiveLedColor);
                offset += 9 / 2 + 2;
            }

            rect.X += offset;
            Brush brush = new SolidBrush(Enabled ? ForeColor : SystemColors.GrayText);
            Painter.PaintText3D(g, Text, this.text3D, Font, brush, rect, format);
        }
    }
}
