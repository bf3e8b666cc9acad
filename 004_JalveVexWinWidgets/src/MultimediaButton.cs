/*
 * Draws a selectable button whose face is a shape, an ellipse by default, filled with a 3D
 * gradient over the base control's drawing. When pressed, the face is drawn over a dim gray
 * recess, shifted by PushDepth and clipped to the shape's outline. Each appearance property
 * repaints and raises its own change event only when its value actually changes. The events are
 * kept in private delegate fields and exposed through explicit add and remove accessors.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	[ToolboxBitmap(typeof(MultimediaButton))]
	public class MultimediaButton: MultimediaButtonBase
	{
		public MultimediaButton()
		{
			// Lets the button take focus, which DrawSelect presumably marks on screen.
			SetStyle(System.Windows.Forms.ControlStyles.Selectable, true);
		}
		protected override void Draw(Graphics g, System.Drawing.Rectangle r)
		{
			base.Draw(g, r);
			Point c=Center;
			DrawFace(g, c);
		}
		/// <summary>
		/// Draws the face on the base work rectangle, then the caption and selection mark on top.
		/// </summary>
		private void DrawFace(Graphics g, Point p)
		{
			const int inflation=4;
			Color color;

			Rectangle innerRectangle=WorkRectangle;
			
			// Shrinks the rectangle by one pixel so the right and bottom edges of the antialiased
			// shape stay inside the work area.
			innerRectangle.Width-=1;
			innerRectangle.Height-=1;

			// The container confines the antialiasing and the pressed-state clip to the face.
			// EndContainer restores both before the caption is drawn.
			GraphicsContainer contID=g.BeginContainer();
			
			g.SmoothingMode=SmoothingMode.AntiAlias;

			Rectangle r=innerRectangle;
			// Gives an inner fill four pixels in from each side, so a 30x20 rectangle becomes
			// 22x12. The 3D fill shows as a rim around it.
			r.Inflate(-inflation, -inflation);
			GraphicsPath borderPath = null;
			if (Highlighted)
				color=highlightColor;
			else
				color=faceColor;
			// With any flat style other than Normal, the face is drawn only while the button is
			// pressed or highlighted.
			if (flatStyle==FlatStyle3D.Normal || Pressed || Highlighted)
			{
				if (!Pressed)
				{
					GraphicsUtils.FillShape3D(g, innerRectangle, shape, color, false);
					GraphicsUtils.FillShape(g, r, shape, color);
				}
				else
				{
					GraphicsUtils.FillShape(g, innerRectangle, shape, Color.DimGray);

					borderPath = ShapeGenerator.GenerateShape(shape, innerRectangle);
					g.SetClip(borderPath);

					// The shift stays in innerRectangle after the container ends, so the caption
					// also moves by pushDepth while pressed.
					innerRectangle.X += pushDepth;
					innerRectangle.Y += pushDepth;
					
					r.X += pushDepth;
					r.Y += pushDepth;

					GraphicsUtils.FillShape3D(g, innerRectangle, shape, color, false);
					GraphicsUtils.FillShape(g, r, shape, color);
				}
			}
			
			g.EndContainer(contID);

			DrawCaption(g, innerRectangle);
			DrawSelect(g);
		}		
		protected override void OnBackColorChanged(EventArgs e)
		{
			// Repaints so the new color shows, then lets the base class raise its event.
			Invalidate();

			base.OnBackColorChanged(e);
		}
		protected override void OnBackgroundImageChanged(EventArgs e)
		{
			Invalidate();

			base.OnBackgroundImageChanged(e);
		}
		protected override void OnForeColorChanged(EventArgs e)
		{
			Invalidate();

			base.OnForeColorChanged(e);
		}
		private Point Center
		{
			get
			{
				Rectangle r=DisplayRectangle;
				// Uses integer division, so a 0..35 span gives a center of 17.
				return new Point((r.Left+r.Right)/2, (r.Top+r.Bottom)/2);
			}
		}
		protected override Size DefaultSize
		{
			get
			{
				// The size a new instance gets before it is resized.
				return new Size(36, 24);
			}
		}

		private Color faceColor=Color.White;
		private FlatStyle3D flatStyle=FlatStyle3D.Normal;
		private Color highlightColor=Color.Lavender;
		private int pushDepth=2;
		private ShapeKinds shape=ShapeKinds.Ellipse;

		/// <summary>
		/// Private delegate storage behind the public events below.
		/// </summary>
		event EventHandler FaceColorChangedEvent;
		event EventHandler FlatStyleChangedEvent;
		event EventHandler HighlightColorChangedEvent;
		event EventHandler PushDepthChangedEvent;
		event EventHandler ShapeChangedEvent;

		[DefaultValue(typeof(System.Drawing.Color), "White")]
		[Category("Appearance")]
		[Description("Face button color")]
		public Color FaceColor
		{
			get{return faceColor;}
			set
			{
				// Setting an equal value does nothing: no repaint and no event.
				if (faceColor!=value)
				{
					faceColor=value;
					Invalidate();
					OnFaceColorChanged(new EventArgs());
				}
			}
		}
		[Category("Appearance")]
		[DefaultValue(FlatStyle3D.Normal)]
		[Description("Width of button's border in pressed state")]
		public FlatStyle3D FlatStyle
		{
			get{return flatStyle;}
			set
			{
				if (flatStyle!=value)
				{
					flatStyle=value;
					Invalidate();
					OnFlatStyleChanged(new EventArgs());
				}
			}
		}
		[Category("Appearance")]
		[DefaultValue(typeof(System.Drawing.Color), "Lavender")]
		[Description("Highlight button color")]
		public Color HighlightColor
		{
			get{return highlightColor;}
			set
			{
				if (highlightColor!=value)
				{
					highlightColor=value;
					Invalidate();
					OnHighlightColorChanged(new EventArgs());
				}
			}
		}
		/// <summary>
		/// No range check is made. The value is added directly to the face position when pressed,
		/// so a negative value shifts the face up and to the left.
		/// </summary>
		[DefaultValue(2)]
		[Category("Appearance")]
		[Description("Width of button's border in pressed state")]
		public int PushDepth
		{
			get{return pushDepth;}
			set
			{
				if (pushDepth!=value)
				{
					pushDepth=value;
					Invalidate();
					OnPushDepthChanged(new EventArgs());
				}
			}
		}
		[DefaultValue(ShapeKinds.Ellipse)]
		[Category("Appearance")]
		[Description("Button shape")]
		public ShapeKinds Shape
		{
			get{return shape;}
			set
			{
				if (shape!=value)
				{
					shape=value;
					Invalidate();
					OnShapeChanged(new EventArgs());
				}
			}
		}

		[Category("Property Changed")]
		[Description("Occurs when the FaceColor property changed")]
		public event EventHandler FaceColorChanged
		{
			add{FaceColorChangedEvent+=value;}
			remove{FaceColorChangedEvent-=value;}
		}
		[Category("Property Changed")]
		[Description("Occurs when the FlatStyle property changed")]
		public event EventHandler FlatStyleChanged
		{
			add{FlatStyleChangedEvent+=value;}
			remove{FlatStyleChangedEvent-=value;}
		}
		[Category("Property Changed")]
		[Description("Occurs when the HighlightColor property changed")]
		public event EventHandler HighlightColorChanged
		{
			add{HighlightColorChangedEvent+=value;}
			remove{HighlightColorChangedEvent-=value;}
		}
		[Category("Property Changed")]
		[Description("Occurs when the PushDepth property changed")]
		public event EventHandler PushDepthChanged
		{
			add{PushDepthChangedEvent+=value;}
			remove{PushDepthChangedEvent-=value;}
		}
		[Category("Property Changed")]
		[Description("Occurs when the Shape property changed")]
		public event EventHandler ShapeChanged
		{
			add{ShapeChangedEvent+=value;}
			remove{ShapeChangedEvent-=value;}
		}

		/// <summary>
		/// Derived classes can override these to react to a change, and must call the base method
		/// for subscribers to be notified.
		/// </summary>
		protected virtual void OnFaceColorChanged(EventArgs e)
		{
			if (FaceColorChangedEvent!=null)
				FaceColorChangedEvent(this, e);
		}
		protected virtual void OnFlatStyleChanged(EventArgs e)
		{
			if (FlatStyleChangedEvent!=null)
				FlatStyleChangedEvent(this, e);
		}
		protected virtual void OnHighlightColorChanged(EventArgs e)
		{
			if (HighlightColorChangedEvent!=null)
				HighlightColorChangedEvent(this, e);
		}
		protected virtual void OnPushDepthChanged(EventArgs e)
		{
			if (PushDepthChangedEvent!=null)
				PushDepthChangedEvent(this, e);
		}
		protected virtual void OnShapeChanged(EventArgs e)
		{
			if (ShapeChangedEvent!=null)
				ShapeChangedEvent(this, e);
		}
	}
}
