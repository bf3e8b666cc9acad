/*
 * A container panel that paints a configurable bevel around its display area on every paint, with
 * the Text property hidden from the designer.
 */
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(DisplayPanel))]
	public class DisplayPanel : ContainerControl
	{
	#region Construction	

		public DisplayPanel()
		{
			// A resize repaints the whole control, so the bevel follows the new edges.
			SetStyle(ControlStyles.ResizeRedraw, true);
		}

	#endregion
		
	#region Overrides

		protected override void OnPaint(PaintEventArgs pe)
		{
			base.OnPaint(pe);

			DrawBevel(pe.Graphics, pe.ClipRectangle);
		}

	#endregion
		
	#region Protected & Provate Methdodsss

		/// <summary>
		/// The clip rectangle is not used; the bevel always uses DisplayRectangle, shrunk by one
		/// pixel so its right and bottom edges fall inside that area.
		/// </summary>
		private void DrawBevel(Graphics g, Rectangle r)
		{
			Rectangle	dr = DisplayRectangle;
			dr.Size -= new Size(1, 1);

			bevel.Draw(g, dr);
		}

	#endregion
		
	#region Public Properties

		[Browsable(true)]
		[Category("Appearance")]
		[Description("Control's Bevel")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public Bevel Bevel
		{
			get	{ return bevel;}
			// Replaces the bevel without comparing it to the current one and always repaints.
			set	{ bevel = value; Invalidate();}
		}

	#endregion
	
	#region Properties overriden

		[Browsable(false)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public override string Text
		{
			get { return base.Text;}
			set { base.Text = value;}
		}

	#endregion

	#region Members
	
		/// <summary>
		/// The panel starts with BevelStyle.None.
		/// </summary>
		private Bevel	bevel = new Bevel(BevelStyle.None, false, false);
	#endregion
	}
}
