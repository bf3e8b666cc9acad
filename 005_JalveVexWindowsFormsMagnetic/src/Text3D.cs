/*
 * Settings for Painter.PaintText3D: whether to draw the shadow and highlight copies of a string,
 * and their colors. The parameterless constructor turns both on with DarkGray and White, the same
 * values the DefaultValue attributes give, so the designer writes out only changed properties.
 */
using System.Drawing.Design;
using System.ComponentModel;
using System.Drawing;

namespace JalveVex.Windows.Forms.Magnetic
{
	[TypeConverter(typeof(Text3DConverter))] 
	public class Text3D
	{
		public Text3D()
		{
			shadow = true;
			highlight = true;
			shadowColor = Color.DarkGray;
			highlightColor = Color.White;
		}
		public Text3D(bool shadow, bool highlight, Color shadowColor, Color highlightColor)
		{
			this.shadow = shadow;
			this.highlight = highlight;
			this.shadowColor = shadowColor;
			this.highlightColor = highlightColor;
		}
		bool shadow;
		bool highlight;
		Color shadowColor;
		Color highlightColor;
		[DefaultValue(true)]
		public bool Highlight
		{
			get{return highlight;}
			set{highlight = value;}
		}
		[DefaultValue(typeof(Color), "White")]
		public Color HighlightColor
		{
			get{return highlightColor;}
			set{highlightColor = value;}
		}
		[DefaultValue(true)]
		public bool Shadow
		{
			get{return shadow;}
			set{shadow = value;}
		}
		[DefaultValue(typeof(Color), "DarkGray")]
		public Color ShadowColor
		{
			get{return shadowColor;}
			set{shadowColor = value;}
		}
	}
}
