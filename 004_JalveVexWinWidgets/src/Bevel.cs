/*
 * Draws a rectangular bevel as nested one-pixel layers inside a given rectangle, and reports how
 * many pixels those layers take on each side. Draw paints from the outside in: an optional black
 * outer rectangle, then one ring of lines or, for double and frame styles, two rings, then an
 * optional black inner rectangle. GetMargin counts the same layers, so a caller can start its
 * content just inside the bevel.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;

namespace JalveVex.Win.Widgets
{
	[TypeConverter(typeof(BevelConverter))]
	#region Documentation
	/// <summary>
	/// Represents a bevel that can be drawn on a surface.
	/// </summary>
    #endregion
	public class Bevel
	{
        #region Constructors
		/// <summary>
		/// Only the style and the two border flags are stored. Nothing is drawn until Draw is
		/// called.
		/// </summary>
		public Bevel(BevelStyle style, bool outterBorder, bool innerBorder)
		{
			this.style=style;
			this.innerBorder=innerBorder;
			this.outterBorder=outterBorder;
		}
        #endregion
		
        #region Public methods
		/// <summary>
		/// Draws nothing at all for BevelStyle.None. Each further layer shrinks the corner points
		/// by one pixel, matching the count that GetMargin returns.
		/// </summary>
		public void Draw(Graphics g, Rectangle r)
		{
			if (style!=BevelStyle.None)
			{
				Point c1=r.Location;
				// c2 is the right and bottom edge coordinate, the same one DrawRectangle reaches.
				// For r=(5,5,20,10), c2 is (25,15), and after the outer border the ring runs from
				// (6,6) to (24,14).
				Point c2=r.Location+r.Size;
				if (outterBorder)
				{
					g.DrawRectangle(Pens.Black, r);
					c1.X+=1;
					c1.Y+=1;
					c2.X-=1;
					c2.Y-=1;
				}
				#region initialize pen colors
				Pen light=SystemPens.ControlLightLight;
				Pen dark=SystemPens.ControlDark;
				Pen outerLeftTop=Pens.Black;
				Pen outerRightBottom=Pens.Black;
				// Raised styles light the top-left and shade the bottom-right, and lowered styles
				// do the reverse. Flat uses the dark pen on all sides. Any value not listed keeps
				// black.
				switch (style)
				{
					case BevelStyle.Flat:
						outerLeftTop=dark;
						outerRightBottom=dark;
						break;
					case BevelStyle.Single:
						outerLeftTop=Pens.Black;
						outerRightBottom=Pens.Black;
						break;
					case BevelStyle.Double:
						outerLeftTop=Pens.Black;
						outerRightBottom=Pens.Black;
						break;
					case BevelStyle.Raised:
						outerLeftTop=light;
						outerRightBottom=dark;
						break;
					case BevelStyle.Lowered:
						outerLeftTop=dark;
						outerRightBottom=light;
						break;
					case BevelStyle.DoubleRaised:
						outerLeftTop=light;
						outerRightBottom=dark;
						break;
					case BevelStyle.DoubleLowered:
						outerLeftTop=dark;
						outerRightBottom=light;
						break;
					case BevelStyle.FrameRaised:
						outerLeftTop=light;
						outerRightBottom=dark;
						break;
					case BevelStyle.FrameLowered:
						outerLeftTop=dark;
						outerRightBottom=light;
						break;
				}
				#endregion initialize pen colors
				// The first two lines are the left and top edges, and the last two are the bottom
				// and right edges.
				g.DrawLine(outerLeftTop, c1.X, c1.Y, c1.X, c2.Y);
				g.DrawLine(outerLeftTop, c1.X, c1.Y, c2.X, c1.Y);
				g.DrawLine(outerRightBottom, c1.X, c2.Y, c2.X, c2.Y);
				g.DrawLine(outerRightBottom, c2.X, c1.Y, c2.X, c2.Y);
				if (style==BevelStyle.Double
					|| style==BevelStyle.DoubleRaised
					|| style==BevelStyle.DoubleLowered
					|| style==BevelStyle.FrameLowered
					|| style==BevelStyle.FrameRaised
					)
				{
					#region reverse pen colors in case of "frame"
					// For frame styles the second ring uses the swapped pens, giving two rings of
					// opposite shading. Double styles keep the same pens, so they draw one shading
					// two pixels thick.
					if (style==BevelStyle.FrameLowered
						|| style==BevelStyle.FrameRaised
						)
					{
						Pen tmp=outerLeftTop;
						outerLeftTop=outerRightBottom;
						outerRightBottom=tmp;
					}
					#endregion reverse pen colors in case of "frame"
					c1.X+=1;
					c1.Y+=1;
					c2.X-=1;
					c2.Y-=1;
					g.DrawLine(outerLeftTop, c1.X, c1.Y, c1.X, c2.Y);
					g.DrawLine(outerLeftTop, c1.X, c1.Y, c2.X, c1.Y);
					g.DrawLine(outerRightBottom, c1.X, c2.Y, c2.X, c2.Y);
					g.DrawLine(outerRightBottom, c2.X, c1.Y, c2.X, c2.Y);
				}
				if (innerBorder)
				{
					// Sits one pixel inside the last ring drawn. Its size is the ring span minus
					// two, so with c1=(1,1) and c2=(9,9) it covers (2,2) to (8,8).
					Rectangle ri=new Rectangle(c1.X+1, c1.Y+1, c2.X-c1.X-2, c2.Y-c1.Y-2);
					g.DrawRectangle(Pens.Black, ri);
				}
			}
		}
		/// <summary>
		/// Gives 0 for None, 1 for single-ring styles and 2 for the double and frame styles, plus
		/// one for each enabled border. For example, FrameRaised with both borders gives 4.
		/// </summary>
		public int GetMargin()
		{
			int res=0;
			if (style==BevelStyle.None)
			{
				res=0;
			}
			else if (style==BevelStyle.Flat
					|| style==BevelStyle.Single
					|| style==BevelStyle.Raised
					|| style==BevelStyle.Lowered
					)
			{
				res=1;
			}
			else
			{
				res=2;
			}
			if (outterBorder)
				res++;
			if (innerBorder)
				res++;
			return res;
		}
        #endregion Public methods

        #region Public properties
		[DefaultValue(false)]
		[NotifyParentPropertyAttribute(true)]
		[Category("Appearance")]
		[Description("Indicate whether the inner border should be drawn")]
		public bool InnerBorder { get{return innerBorder;} set{innerBorder=value;} }
		[DefaultValue(false)]
		[Category("Appearance")]
		[NotifyParentPropertyAttribute(true)]
		[Description("Indicate whether the outter border should be drawn")]
		public bool OutterBorder { get{return outterBorder;} set{outterBorder=value;} }
		[Category("Appearance")]
		[NotifyParentPropertyAttribute(true)]
		[Description("Style of control's bevel")]
		public BevelStyle Style { get{return style;} set{style=value;} }

        #endregion Public properties

        #region Private data
		private BevelStyle style;
		private bool innerBorder=false;
		private bool outterBorder=false;
		#endregion Private data
	}
}
