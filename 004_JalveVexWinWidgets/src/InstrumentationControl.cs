using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Base of the instrument controls. OnPaint hands the drawing to Draw, whose base paints the
	/// bevel; derived controls draw inside WorkRectangle, the area the bevel leaves.
	/// </summary>
	[LicenseProvider(typeof(JalveVexLicenseProvider))]
	public abstract class InstrumentationControl : Control
	{
	#region Construction

		protected InstrumentationControl()
		{
			license = LicenseManager.Validate(typeof(InstrumentationControl), this);
			SetStyle(ControlStyles.AllPaintingInWmPaint, true);
			SetStyle(ControlStyles.DoubleBuffer, true);
			SetStyle(ControlStyles.UserPaint, true);
			SetStyle(ControlStyles.ResizeRedraw, true);
			SetStyle(ControlStyles.SupportsTransparentBackColor, true);
		}

	#endregion

	#region Overrides

		protected override void OnPaint(PaintEventArgs e)
		{
			Draw(e.Graphics, e.ClipRectangle);
			base.OnPaint(e);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && license != null)
			{
				license.Dispose();
				license = null;
			}
			base.Dispose(disposing);
		}

	#endregion

	#region Protected Members

		/// <summary>
		/// Paints the bevel around DisplayRectangle. Derived controls call this first, then draw
		/// inside WorkRectangle.
		/// </summary>
		protected virtual void Draw(Graphics g, Rectangle r)
		{
			Rectangle dr = DisplayRectangle;
			// Bevel.Draw puts its far lines at Location + Size, so one pixel comes off.
			dr.Size -= new Size(1, 1);
			bevel.Draw(g, dr);
		}

		/// <summary>
		/// DisplayRectangle less the bevel's margin on every side.
		/// </summary>
		protected Rectangle WorkRectangle
		{
			get
			{
				Rectangle r = DisplayRectangle;
				int m = bevel.GetMargin();
				r.Inflate(-m, -m);
				return r;
			}
		}

	#endregion

	#region Public Properties

		[Browsable(true)]
		[Category("Appearance")]
		[Description("Control's Bevel")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public Bevel Bevel
		{
			get { return bevel; }
		}

	#endregion

	#region Members

		private Bevel bevel = new Bevel(BevelStyle.None, false, false);
		private License license;

	#endregion
	}
}

namespace JalveVex.Win.Widgets.Design
{
}
