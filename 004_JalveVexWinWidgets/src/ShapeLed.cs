using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;


namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// ShapeLed control paints its Shape property.
	/// The style of its border depends on if it is pressed.
	/// </summary>
	[ToolboxBitmap(typeof(ShapeLed))]
	public class ShapeLed : ButtonBase
	{
		/// <summary>
		/// Occurs when the Shape property changed
		/// </summary>
		[ System.ComponentModel.Description( "Occurs when the Shape property changed" ) ]
		[ System.ComponentModel.Category( "Property Changed" ) ]
		public event EventHandler ShapeChanged;

		/// <summary>
		/// Draws Shape of the control.
		/// </summary>
		/// <param name="g">Graphics.</param>
		/// <param name="r">Work Rectangle.</param>
		protected override void Draw( Graphics g, Rectangle r )
		{                                                
			// The base class paints first, so the shape is drawn over whatever it has put in the
			// work rectangle.
			base.Draw( g, r );

			DrawShape( g );                     
		}

		private void DrawShape( Graphics g )
		{                                       
			// Width and height are shrunk by one pixel so the right and bottom edges of the black
			// outline drawn with DrawPath stay inside the rectangle instead of being clipped.
			Rectangle r = WorkRectangle;
			r.Width		-= 1;
			r.Height	-= 1;
			GraphicsPath path = ShapeGenerator.GenerateShape( shape, r );

			Brush brush;
			// The lamp shows the lit color only while Pressed is true, so its look follows the
			// button state.
			if ( Pressed )
			{
				brush = new SolidBrush( activeLedColor );
			}
			else
			{
				brush = new SolidBrush( inactiveLedColor );
			}

			g.FillPath( brush , path );
			g.DrawPath( Pens.Black, path );
		}

		/// <summary>
		/// Raises the ShapeChanged event.
		/// </summary>
		/// <param name="e">The event data.</param>
		protected virtual void OnShapeChanged( EventArgs e )
		{
			if (ShapeChanged != null)
			{
				ShapeChanged( this, e );
			}
		}

		#region Properties

		/// <summary>
		/// Active led color
		/// </summary>
		[ System.ComponentModel.Description( "Active led color" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "LightGreen" ) ]
		public Color ActiveLedColor
		{
			get
			{
				return this.activeLedColor;
			}
		
			set
			{
				if (this.activeLedColor != value)
				{
					activeLedColor = value;
					Invalidate();
				}
			}
		}

		
		/// <summary>
		/// Inactive led color
		/// </summary>
		[ System.ComponentModel.Description( "Inactive led color" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( typeof( Color ), "Green" ) ]
		public Color InactiveLedColor
		{
			get
			{
				return this.inactiveLedColor;
			}
		
			set
			{
				if (this.inactiveLedColor != value)
				{
					inactiveLedColor = value;
					Invalidate();
				}
			}
		}

		
		/// <summary>
		/// Button shape
		/// </summary>
		[ System.ComponentModel.Description( "Button shape" ) ]
		[ System.ComponentModel.Category( "Appearance" ) ]
		[ System.ComponentModel.DefaultValue( ShapeKinds.Ellipse ) ]
		public ShapeKinds Shape
		{
			get
			{
				return this.shape;
			}
		
			set
			{
				if (this.shape != value)
				{
					this.shape = value;
					// Repaint comes before the event so handlers see the new shape already
					// scheduled for drawing.
					Invalidate();
					OnShapeChanged( new EventArgs() );
				}
			}
		}

		#endregion

		#region Fields

		private Color activeLedColor = Color.LightGreen;
		private Color inactiveLedColor = Color.Green;
		private ShapeKinds shape = ShapeKinds.Ellipse;

		#endregion
	}
}
