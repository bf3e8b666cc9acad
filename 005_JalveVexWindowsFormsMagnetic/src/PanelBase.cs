using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Windows.Forms.Magnetic
{
	/// <summary>
	/// Base of the captioned panels: a bevel style, and a caption strip whose click collapses the
	/// panel to the strip when AllowCollapse is set. The subclass draws the bevel and caption.
	/// </summary>
	public abstract class PanelBase : Panel
	{
		BevelStyles bevelStyle = BevelStyles.FrameLowered;
		bool allowCollapse = false;
		bool isCollapsed = false;
		int expandedHeight;

		protected PanelBase()
		{
			SetStyle(ControlStyles.ResizeRedraw, true);
			SetStyle(ControlStyles.SupportsTransparentBackColor, true);
			SetStyle(ControlStyles.AllPaintingInWmPaint, true);
			SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
			SetStyle(ControlStyles.UserPaint, true);
		}

		[Category("Appearance")]
		[Description("Style of the bevel")]
		[DefaultValue(BevelStyles.FrameLowered)]
		public BevelStyles BevelStyle
		{
			get { return bevelStyle; }
			set
			{
				if (bevelStyle != value)
				{
					bevelStyle = value;
					Invalidate();
				}
			}
		}

		[Category("Behavior")]
		[Description("Whether a click on the caption collapses the panel")]
		[DefaultValue(false)]
		public bool AllowCollapse
		{
			get { return allowCollapse; }
			set
			{
				if (allowCollapse != value)
				{
					if (!value)
						IsCollapsed = false;
					allowCollapse = value;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// A collapsed panel is only its caption strip high; expanding restores the height it had.
		/// </summary>
		[Category("Behavior")]
		[Description("Whether the panel is collapsed to its caption")]
		[DefaultValue(false)]
		public bool IsCollapsed
		{
			get { return isCollapsed; }
			set
			{
				if (isCollapsed != value && (allowCollapse || !value))
				{
					if (value)
					{
						expandedHeight = Height;
						isCollapsed = true;
						Height = GetCaptionHeight();
					}
					else
					{
						isCollapsed = false;
						Height = expandedHeight;
					}
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Height of the caption strip: the font's line height and 2 pixels above and below.
		/// </summary>
		protected int GetCaptionHeight()
		{
			return Font.Height + 4;
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			if (allowCollapse && e.Button == MouseButtons.Left && e.Y < GetCaptionHeight())
				IsCollapsed = !isCollapsed;
			base.OnMouseDown(e);
		}
	}
}
