/*
 * A group box control derived from PanelBase that paints its own frame and caption. OnPaint draws
 * the bevel lines, then the caption text and the optional collapse box, then runs the base
 * painting. The top edge of the frame sits near half the caption height. It is split into two
 * segments so the caption text fits in the gap between a fixed left margin and a right margin
 * built from the measured text width. DoubleLine adds a second top line and lowers the frame by 2
 * pixels; changing it repaints and raises DoubleLineChanged.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Resources;
using System.Drawing;

namespace JalveVex.Windows.Forms.Magnetic
{
	[ToolboxBitmap(typeof(MagneticGroupBox))]
	public class MagneticGroupBox : PanelBase
	{
		bool doubleLine = true;

		[Category("Appearance")]
		[Description("Draw double line in caption")]
		[DefaultValue(true)]
		public bool DoubleLine
		{
			get { return doubleLine; }
			set
			{
				if (doubleLine != value)
				{
					doubleLine = value;
					// Repaint before notifying, so handlers see the control already marked for
					// redraw with the new setting.
					Invalidate();
					OnDoubleLineChanged(new EventArgs());
				}
			}
		}

		[Description("Occurs when the DoubleLine property changed")]
		[Category("Property Changed")]
		public event EventHandler DoubleLineChanged;

		private void DrawBevel(Graphics g)
		{
			GetCaptionHeight();

			Rectangle rect = ClientRectangle;
			// Shrink by one pixel so max.X and max.Y land on the last visible column and row
			// instead of just outside the client area.
			rect.Size -= new Size(1, 1);

			if (BevelStyle != BevelStyles.None)
			{
				Point pos = rect.Location;
				Point max = rect.Location + rect.Size;
				int captionLeftMargin = GetCaptionLeftMargin();
				int captionRightMargin = GetCaptionRightMargin(g);
				int captionHeight = GetCaptionHeight();
				int dlineHeight = 4;
				int top;

				// Example: a caption height of 20 puts the top line at y 12 with double lines (the
				// upper one at 8) and at y 10 without.
				if (doubleLine)
					top = captionHeight / 2 + 2;
				else
					top = captionHeight / 2;

				pos.Y += top;

				Pen pen = SystemPens.ControlLightLight;
				Pen penLL = SystemPens.ControlDark;
				Pen pen1 = Pens.Black;
				Pen pen2 = Pens.Black;
				// pen1 draws the top and left edges and pen2 the bottom and right. Raised styles
				// put the light pen on top and left and the dark pen on bottom and right; lowered
				// styles reverse this.
				switch (BevelStyle)
				{
					case BevelStyles.Flat:
						pen1 = penLL;
						pen2 = penLL;
						break;

					case BevelStyles.Single:
						pen1 = Pens.Black;
						pen2 = Pens.Black;
						break;

					case BevelStyles.Double:
						pen1 = Pens.Black;
						pen2 = Pens.Black;
						break;

					case BevelStyles.Raised:
						pen1 = pen;
						pen2 = penLL;
						break;

					case BevelStyles.Lowered:
						pen1 = penLL;
						pen2 = pen;
						break;

					case BevelStyles.DoubleRaised:
						pen1 = pen;
						pen2 = penLL;
						break;

					case BevelStyles.DoubleLowered:
						pen1 = penLL;
						pen2 = pen;
						break;

					case BevelStyles.FrameRaised:
						pen1 = pen;
						pen2 = penLL;
						break;

					case BevelStyles.FrameLowered:
						pen1 = penLL;
						pen2 = pen;
						break;
					default:
						break;
				}

				// The top line stops at x 20 and resumes at 24 plus the text width, leaving a gap
				// where DrawCaption writes the text from x 24.
				g.DrawLine(pen1, pos.X, pos.Y, pos.X + captionLeftMargin, pos.Y);
				g.DrawLine(pen1, pos.X + captionRightMargin, pos.Y, max.X, pos.Y);
				if (doubleLine)
				{
					g.DrawLine(pen1, pos.X, pos.Y - dlineHeight, pos.X + captionLeftMargin, pos.Y - dlineHeight);
					g.DrawLine(pen1, pos.X + captionRightMargin, pos.Y - dlineHeight, max.X, pos.Y - dlineHeight);
				}


				// A collapsed box shows only its top line or lines.
				if (!IsCollapsed)
				{
					g.DrawLine(pen1, pos.X, pos.Y, pos.X, max.Y);
					g.DrawLine(pen2, pos.X, max.Y, max.X, max.Y);
					g.DrawLine(pen2, max.X, pos.Y, max.X, max.Y);
				}

				// These styles draw a second frame inset by one pixel. Frame styles swap the pens
				// so the inner frame is shaded opposite to the outer one.
				if (BevelStyle == BevelStyles.Double || BevelStyle == BevelStyles.DoubleRaised ||
					 BevelStyle == BevelStyles.DoubleLowered || BevelStyle == BevelStyles.FrameLowered ||
					 BevelStyle == BevelStyles.FrameRaised)
				{
					if (BevelStyle == BevelStyles.FrameLowered || BevelStyle == BevelStyles.FrameRaised)
					{
						Pen temp = pen1; pen1 = pen2; pen2 = temp;
					}	

					pos.X += 1;
					pos.Y += 1;
					max.X -= 1;
					max.Y -= 1;
					g.DrawLine(pen1, pos.X, pos.Y, pos.X + captionLeftMargin, pos.Y);
					g.DrawLine(pen1, pos.X + captionRightMargin, pos.Y, max.X, pos.Y);
					if (!IsCollapsed)
					{
						g.DrawLine(pen1, pos.X, pos.Y, pos.X, max.Y);
						g.DrawLine(pen2, pos.X, max.Y, max.X, max.Y);
						g.DrawLine(pen2, max.X, pos.Y, max.X, max.Y);
					}

					if (doubleLine)
					{
						g.DrawLine(pen1, pos.X, pos.Y - dlineHeight, pos.X + captionLeftMargin, pos.Y - dlineHeight);
						g.DrawLine(pen1, pos.X + captionRightMargin, pos.Y - dlineHeight, max.X, pos.Y - dlineHeight);
					}
				}
			}
		}

		private void DrawCaption(Graphics g)
		{
			if (Text != String.Empty)
			{
				int x = GetCaptionLeftMargin() + 4;

				g.DrawString(Text, Font, new SolidBrush(ForeColor), x, 2);
			}

			if (AllowCollapse)
			{
            Point pos = new Point();
				// The collapse box is a 10 by 10 square centred at (h/2 + 3, h/2). For a caption
				// height of 20 that is (13, 10), so the square runs from (8, 5) to (18, 15).
				pos = new Point(GetCaptionHeight() / 2, GetCaptionHeight() / 2);
				pos.X += 3;
				Rectangle rc = new Rectangle(pos.X - 5, pos.Y - 5, 10, 10);
				g.FillRectangle(Brushes.White, rc);
				g.DrawRectangle(Pens.DarkGray, rc);
            // The horizontal bar is always drawn, making a minus sign. The vertical bar added when
            // collapsed turns it into a plus.
            g.DrawLine(Pens.Black, pos.X - 3, pos.Y, pos.X + 3, pos.Y);
				if (IsCollapsed)
				{
					g.DrawLine(Pens.Black, pos.X, pos.Y - 3, pos.X, pos.Y + 3);
				}
			}
		}

		private int GetCaptionLeftMargin()
		{
			return 20;
		}

		private int GetCaptionRightMargin(Graphics g)
		{
			return GetCaptionLeftMargin() + 4 + (int)g.MeasureString(Text, Font).Width;
		}

		protected virtual void OnDoubleLineChanged(EventArgs e)
		{
			if (DoubleLineChanged != null)
				DoubleLineChanged(this, e);
		}

		protected override void OnPaint(PaintEventArgs pe)
		{
			// Bevel first, caption second, so the white collapse square covers any frame line
			// beneath it.
			DrawBevel(pe.Graphics);
			DrawCaption(pe.Graphics);

			base.OnPaint(pe);
		}
	}
}
