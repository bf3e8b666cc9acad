/*
 * Shows Value by picking one frame of a multi-frame image along its time dimension and drawing it,
 * either stretched over the display rectangle or unscaled at the control's center. Nothing is
 * drawn while Image is null, and changing Image or ImageMode repaints.
 */
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Design;
using System.Drawing.Imaging;

namespace JalveVex.Win.Widgets
{
    [ToolboxBitmap(typeof(SkinIndicator))]
    public class SkinIndicator : ValuePresenter
    {
        private Image image = null;
        [DefaultValue(null)]
        public Image Image
        {
            get { return image; }
            set
            {
                if (image != value)
                {
                    image = value;
                    Invalidate();
                }
            }
        }
        private ImageMode imageMode = ImageMode.Center;
        [DefaultValue(ImageMode.Center)]
        public ImageMode ImageMode
        {
            get { return imageMode; }
            set { imageMode = value; Invalidate(); }
        }
        protected override void Draw(Graphics g, Rectangle r)
        {
            Rectangle dr = DisplayRectangle;
            if (Image != null)
            {
                int frameCount = Image.GetFrameCount(FrameDimension.Time);
                // Maps Value Minimum..Maximum onto the first to last frame, truncating. For example,
                // Value 50 in 0..100 with 11 frames selects frame 5.
                float range = Maximum - Minimum;
                // Equal Maximum and Minimum select frame 0 instead of dividing by a zero range.
                int index = range > 0 ? (int)((Value - Minimum) / range * (frameCount - 1)) : 0;
                // The selected frame stays active on the Image object after drawing.
                Image.SelectActiveFrame(FrameDimension.Time, index);
                if (ImageMode == ImageMode.Stretch)
                {
                    g.DrawImage(Image, dr);
                }
                else
                {
                    // Centering uses the control's Width and Height, not dr; a 100 x 60 control
                    // with a 40 x 20 image draws at (30, 20).
                    int xi = Width / 2 - Image.Width / 2;
                    int yi = Height / 2 - Image.Height / 2;
                    g.DrawImageUnscaled(Image, xi, yi);
                }
            }
        }
    }
}
