/*
 * Button skinned with one image per state (normal, hover, pushed, pushed-hover, disabled and
 * pushed-disabled), with the MultimediaButtonBase caption drawn on top. A button can name another
 * SkinButton as MasterButton. While it has one, the image getters return the master's images and
 * the ShouldSerialize methods report nothing to save, though the setters still store local values.
 * Draw shrinks the display rectangle by one pixel in each direction and picks the image for the
 * current Enabled, Highlighted and Pressed state. It then draws that image stretched or centred
 * unscaled.
 */
using System.Drawing;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Summary description for SkinButton.
	/// </summary>
	[ToolboxBitmap(typeof(SkinButton))]
	public class SkinButton : MultimediaButtonBase
	{
		#region Fields
		private Image disabledImage = null;
		private Image hoverImage = null;
		/// <summary>
		/// Stretch scales the image to the button rectangle; any other value centres it at its own
		/// size.
		/// </summary>
		private ImageMode imageMode = ImageMode.Stretch;
		private SkinButton masterButton = null;
		private Image normalImage = null;
		private Image pushedDisabledImage = null;
		private Image pushedHoverImage = null;
		private Image pushedImage = null;
		#endregion

		public SkinButton()
		{
		}

		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			Rectangle rect = DisplayRectangle;
			rect.Width -= 1;
			rect.Height -= 1;

			PaintSkinnedButton(g, rect);
		}

		#region Properties

		[Category("Skin"), Description("Image for disabled state")]
		public Image DisabledImage
		{
			get
			{
				// With a master, the local field is ignored here but kept, and it returns once the
				// master is cleared.
				return masterButton == null ? disabledImage : masterButton.disabledImage;
			}
			set
			{
				if (disabledImage != value)
				{
					disabledImage = value;
					this.Invalidate();
				}
			}
		}

		[Category("Skin"), Description("Image for hover state")]
		public Image HoverImage
		{
			get
			{
				return masterButton == null ? hoverImage : masterButton.hoverImage;
			}
			set
			{
				if (hoverImage != value)
				{
					hoverImage = value;
					this.Invalidate();
				}
			}
		}

		/// <summary>
		/// Gets mode of skinned image paint.
		/// Default is Stretch mode.
		/// </summary>
		[DefaultValue(JalveVex.Win.Widgets.ImageMode.Stretch)]
		public ImageMode ImageMode
		{
			get
			{
				return imageMode;
			}
			set
			{
				imageMode = value;
				this.Invalidate();
			}
		}

		[DefaultValue(null), Category("Appearance")]
		public SkinButton MasterButton
		{
			get
			{
				return masterButton;
			}
			set
			{
				// Accepts a new master only when it differs from the current one and is not this
				// button. It must also not close a loop back to this button, and the current
				// master, if any, must have no master of its own. For example, if A's master is B,
				// setting B's master to A is refused because walking A's chain reaches B.
				if (masterButton != value && value != this && !IsInMasterChain(value) && (masterButton == null || masterButton.MasterButton == null))
				{
					masterButton = value;
					this.Invalidate();
				}
			}
		}

		[Category("Skin"), Description("Image for normal state.")]
		public Image NormalImage
		{
			get
			{
				// Reads the master's NormalImage property rather than its field, so a master that
				// has its own master passes that one's image along.
				return masterButton == null ? normalImage : masterButton.NormalImage;
			}
			set
			{
				if (normalImage != value)
				{
					normalImage = value;
					this.Invalidate();
				}
			}

		}
		
		/// <summary>
		/// Get or sets image for PushedDisabled state
		/// </summary>
		[Category("Skin"), Description("Image for PushedDisabled state")]
		public Image PushedDisabledImage
		{
			get
			{
                return masterButton == null ? pushedDisabledImage : masterButton.PushedDisabledImage;
			}
			set
			{
				if (pushedDisabledImage != value)
				{
					pushedDisabledImage = value;
					this.Invalidate();
				}
			}
		}

		/// <summary>
		/// Get or sets image for PushedHover state
		/// </summary>
		[Description("Image for pushed state"), Category("Skin")]
		public Image PushedHoverImage
		{
			get
			{
				return masterButton == null ? pushedHoverImage : masterButton.pushedHoverImage;
			}
			set
			{
				if (pushedHoverImage != value)
				{
					pushedHoverImage = value;
					this.Invalidate();
				}
			}
		}

		/// <summary>
		/// Get sets image for Pushed state
		/// </summary>
		[Category("Skin"), Description("Image for pushed state")]
		public Image PushedImage
		{
			get
			{
				return masterButton == null ? pushedImage : masterButton.pushedImage;
			}
			set
			{
				if (pushedImage != value)
				{
					pushedImage = value;
					this.Invalidate();
				}
			}
		}
		#endregion

		private bool IsInMasterChain(SkinButton button)
		{
			// Follows master links from the candidate; reaching this button means the assignment
			// would make a cycle.
			for (SkinButton b = button; b != null; b = b.masterButton)
			{
				if (b == this)
					return true;
			}
			return false;
		}

		#region Paint utils
		private void PaintSkinnedButton(Graphics g, Rectangle rect)
		{
			// Later checks override earlier ones, so the most specific state with an image wins
			// and missing images fall back. When pressed and hovered without a PushedHoverImage,
			// it shows PushedImage, else HoverImage, else NormalImage.
			Image paintedImage = NormalImage;

			if (Enabled)
			{
				if (Highlighted && HoverImage != null)
					paintedImage = HoverImage;

				if (Pressed && PushedImage != null)
					paintedImage = PushedImage;

				if (Pressed && Highlighted && PushedHoverImage != null)
					paintedImage = PushedHoverImage;

			}
			else // Disabled button painting....
			{
				// Disabled ignores hover; pressed-disabled falls back to DisabledImage, then
				// NormalImage.
				if (DisabledImage != null)
					paintedImage = DisabledImage;

				if (Pressed && PushedDisabledImage != null)
					paintedImage = PushedDisabledImage;

			}

			if (paintedImage != null)
			{
				if (this.ImageMode == JalveVex.Win.Widgets.ImageMode.Stretch)
				{
					g.DrawImage(paintedImage, rect);
				}
				else						// Normal mode...
				{
					// Centred on the whole control size rather than on rect. An image larger than
					// the button gets negative coordinates and spills past the edges.
					int x = Width / 2 - paintedImage.Width / 2;
					int y = Height / 2 - paintedImage.Height / 2;
					g.DrawImageUnscaled(paintedImage, x, y);
				}
			}

			// The caption is always drawn, even when no image is set.
			DrawCaption(g, rect);
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeDisabledImage()
		{
			// Images are written by the designer only when set locally and no master is assigned.
			return disabledImage != null && masterButton == null;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeHoverImage()
		{
			return hoverImage != null && masterButton == null;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializeNormalImage()
		{
			return normalImage != null && masterButton == null;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializePushedDisabledImage()
		{
			return pushedDisabledImage != null && masterButton == null;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializePushedHoverImage()
		{
			return pushedHoverImage != null && masterButton == null;
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerializePushedImage()
		{
			return pushedImage != null && masterButton == null;
		}
		#endregion
	}
}
