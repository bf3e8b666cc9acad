/*
 * Abstract base for buttons that draw a centred caption, which can be preceded by an ImageList
 * image and a small status LED. The properties store their value and repaint. For ImageList,
 * ImageIndex and LedShape they also raise the matching change event through the virtual On...
 * methods. Subclasses call DrawCaption from their own painting. It measures the text once, draws
 * the image and LED to the left of where the centred text would sit, and shifts the text right by
 * the room they take. The LED colour follows the Pressed state.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Summary description for MultimediaButton.
	/// </summary>
	public abstract class MultimediaButtonBase : ButtonBase
	{
        /// <summary>
        /// Fill of the LED while the button is pressed; inactiveLedColor is used otherwise.
        /// </summary>
        private Color activeLedColor = Color.LightGreen;
        /// <summary>
        /// Index into imageList; values outside its range make DrawCaption skip the image instead
        /// of failing.
        /// </summary>
        private int imageIndex = 0;
        private ImageList imageList;
        private Color inactiveLedColor = Color.Green;
        /// <summary>
        /// None turns the LED off in DrawCaption.
        /// </summary>
        private ShapeKinds ledShape = ShapeKinds.None;
		protected MultimediaButtonBase()
		{
		}

        #region Properties
        [DefaultValue( typeof(Color), "LightGreen" ), Category("Appearance"), Description("Active led color")]
        public Color ActiveLedColor
        {
            get { return activeLedColor; }
            set
            {
                if (value != activeLedColor)
                {
                    activeLedColor = value;
                    this.Invalidate();
                }
            }
        }

        [DefaultValue(typeof(Color), "Green"), Category("Appearance"), Description("Inactive led color")]
        public Color InactiveLedColor
        {
            get { return inactiveLedColor; }
            set
            {
                if (value != inactiveLedColor)
                {
                    inactiveLedColor = value;
                    this.Invalidate();
                }
            }
        }

        /// <summary>
        /// Gets or sets ImageList shape style
        /// </summary>
        [DefaultValue(null), Category("Appearance"), Description("ImageList shape style")]
        public ImageList ImageList
        {
            get { return imageList; }
            set
            {
                if (imageList != value)
                {
                    imageList = value;
                    this.Invalidate();
                    // Raised after the repaint is queued, and only when the reference actually
                    // changes.
                    OnImageListChanged(new EventArgs());
                }
            }
        }

        /// <summary>
        /// ImageIndex
        /// </summary>
        [TypeConverter(typeof(System.Windows.Forms.ImageIndexConverter)), Category("Appearance"), DefaultValue(0), Description("ImageIndex")]
        public int ImageIndex
        {
            get { return imageIndex; }
            set
            {
                if (imageIndex != value)
                {
                    imageIndex = value;
                    this.Invalidate();
                    OnImageIndexChanged(new EventArgs());
                }
            }
        }

        /// <summary>
        /// Led shape
        /// </summary>
        [DefaultValue(ShapeKinds.None), Category("Appearance"), Description("Led shape")]
        public ShapeKinds LedShape
        {
            get { return ledShape; }
            set
            {
                if (ledShape != value)
                {
                    ledShape = value;
                    this.Invalidate();
                    OnLedShapeChanged(new EventArgs());
                }
            }
        }

        #endregion

        #region Apply Configuration

        #region Events
        [Category("Property Changed")]
        [Description("Occurs when the ImageIndex property changed")]
        public event EventHandler ImageIndexChanged;

        [Category("Property Changed")]
        [Description("Occurs when the ImageList property changed")]
        public event EventHandler ImageListChanged;

        #region LedShape
        /// <summary>
        /// Occurs when the Shape property changed.
        /// </summary>
        [Category("Property Changed"), Description("Occurs when the Shape property changed")]
        public event EventHandler LedShapeChanged;
        #endregion
        #endregion

        /// <summary>
        /// Override points for subclasses; each raises its event only when a handler is attached.
        /// </summary>
        protected virtual void OnImageIndexChanged(EventArgs e)
        {
            ImageIndexChanged?.Invoke(this, e);
        }

        protected virtual void OnImageListChanged(EventArgs e)
        {
            ImageListChanged?.Invoke(this, e);
        }

        protected virtual void OnLedShapeChanged(EventArgs e)
        {
            LedShapeChanged?.Invoke(this, e);
        }
        #endregion

        #region Paint Utils Methods
        protected void DrawCaption(Graphics g, Rectangle captionRect)
        {
            StringFormat format = new StringFormat();
            format.Alignment = StringAlignment.Center;
            format.LineAlignment = StringAlignment.Center;
            // Measured within the caption size, so wrapped text reports its wrapped width; that
            // width places the image and LED.
            SizeF textSize = g.MeasureString(Text, Font, captionRect.Size, format);
            int lockupOffset = 0;

            // An index below zero or past the last image draws no image and adds no offset.
            if (this.ImageList != null && this.ImageIndex >= 0 && this.ImageIndex < ImageList.Images.Count)
            {
                // The image is centred as if alone, then moved left by half the text width. With a
                // 100 px wide rect at X 0, 40 px text and 16 px images: 50 - 8 - 20 = 22, and the
                // offset becomes 8 + 2 = 10.
                int imageX = captionRect.X + captionRect.Width / 2 - ImageList.ImageSize.Width / 2 - (int)textSize.Width / 2;
                int imageY = captionRect.Y + captionRect.Height / 2 - ImageList.ImageSize.Height / 2;

                ImageList.Draw(g, imageX, imageY, this.ImageIndex);
                lockupOffset += ImageList.ImageSize.Width / 2 + 2;
            }

            if (LedShape != ShapeKinds.None)
            {
                Size ledSize = new Size(9, 9);
                // Placed like the image, then moved right by lockupOffset so it does not overlap
                // it. Continuing the example with the fixed 9 px LED: 50 - 4 - 20 = 26, plus 10
                // gives 36, and the offset grows by 4 + 2 to 16.
                int ledX = captionRect.X + captionRect.Width / 2 - ledSize.Width / 2 - (int)textSize.Width / 2;
                int ledY = captionRect.Y + captionRect.Height / 2 - ledSize.Height / 2;

                Rectangle ledRect = new Rectangle(new Point(ledX + lockupOffset, ledY), ledSize);
                System.Drawing.Drawing2D.GraphicsPath ledPath = ShapeGenerator.GenerateShape(LedShape, ledRect);

                Brush ledBrush;
                // Pressed picks the active colour; the brush is rebuilt on every paint.
                if (Pressed)
                    ledBrush = new SolidBrush(ActiveLedColor);
                else
                    ledBrush = new SolidBrush(InactiveLedColor);
                g.FillPath(ledBrush, ledPath);

                lockupOffset += ledSize.Width / 2 + 2;
            }

            // The text stays centred, but inside a rectangle shifted right by the accumulated
            // offset (16 in the example), which moves it clear of the image and LED.
            captionRect.X += lockupOffset;
            g.DrawString(this.Text, Font, new SolidBrush(ForeColor), captionRect, format);
        }
        #endregion
    }
}
