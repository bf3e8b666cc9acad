using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Indicator whose centre brightness follows Value, fading outward to BackColor.
	/// </summary>
	[ToolboxBitmap(typeof(Light))]
	public class Light : ValuePresenter
	{
		LightStyle style = LightStyle.Square;
		/// <summary>
		/// Gets or sets the style of light appearance
		/// </summary>
		[DefaultValue(LightStyle.Square)]
		[Category("Appearance")]
		[Description("Style of light appearance")]
		public LightStyle Style
		{
			get
			{
				return style;
			}
			set
			{
				if(style!=value)
				{
					style=value;
					Invalidate();
				}
			}
		}
		/// <summary>
		/// Create new instance of the light control.
		/// </summary>
		public Light()
		{
			// These match the DefaultValue attributes on the BackColor and ForeColor overrides
			// below.
			this.BackColor = Color.Black; this.ForeColor = Color.Lime;
		}

		/// <summary>
		/// Center of the work area
		/// </summary>
		private Point Center
		{
			get
			{
				Rectangle r = WorkRectangle;
				return new Point((r.Left + r.Right) / 2, (r.Bottom + r.Top) / 2);
			}
		}
		/// <summary>
		/// Half of the shorter side of the work area
		/// </summary>
		private int Radius
		{
			get
			{
				Rectangle r = WorkRectangle;
				if(r.Width<r.Height)
					return r.Width/2;
				return r.Height/2;
			}
		}

		#region hidden properties
		/// <summary>
		/// This property is hidden for Light control.
		/// </summary>
		[Browsable(false)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public override Font Font
		{
			get
			{
				return base.Font;
			}
			set
			{
				base.Font = value;
			}
		}
		/// <summary>
		/// This property is hidden for Light control.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		[Browsable(false)]
		public override string Text
		{
			get
			{
				return base.Text;
			}
			set
			{
				base.Text = value;
			}
		}
		/// <summary>
		/// This property is hidden for Light control.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		[Browsable(false)]
		public override Image BackgroundImage
		{
			get
			{
				return base.BackgroundImage;
			}
			set
			{
				base.BackgroundImage = value;
			}
		}
		[DefaultValue(typeof(Color), "Black")]
		public override Color BackColor
		{
			get
			{
				return base.BackColor;
			}
			set
			{
				base.BackColor = value;
			}
		}
		[DefaultValue(typeof(Color), "Lime")]
		public override Color ForeColor
		{
			get
			{
				return base.ForeColor;
			}
			set
			{
				base.ForeColor = value;
			}
		}
		#endregion hidden properties

		/// <summary>
		/// Raises regular length of side.
		/// </summary>
		protected override Size DefaultSize
		{
			get
			{
				return new Size(24, 24);
			}
		}

		/// <summary>
		/// Paint the control
		/// </summary>
		protected override void Draw(Graphics g, Rectangle r)
		{
			base.Draw(g, r);
			Rectangle light = this.WorkRectangle;
			GraphicsPath sp = new GraphicsPath();
			// Style only sets the gradient path; the fill itself is always an ellipse over the
			// work area.
			if (style == LightStyle.Round)
				sp.AddEllipse(light);
            else
				sp.AddRectangle(light);
			PathGradientBrush gr = new PathGradientBrush(sp);

			// Brightness factor runs from 0.5 at Minimum to 1.0 at Maximum, so the light never
			// goes fully dark; e.g. the midpoint gives 0.75 and Lime (0,255,0) becomes (0,191,0).
			float perc = 0.5f+ 0.5f*((Value - Minimum) / (float)(Maximum - Minimum));

			gr.CenterColor = Color.FromArgb(255, (int)(this.ForeColor.R*perc), (int)(this.ForeColor.G * perc),
				(int)(this.ForeColor.B * perc));
			// A single surround colour makes every point on the path edge fade to BackColor.
			gr.SurroundColors = new Color[] { this.BackColor };
			g.FillEllipse(gr, light);
		}
	}
}
