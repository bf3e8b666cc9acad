/*
 * Draws a button as a small mark, made of a circuit shape and a pin, followed left to right by an
 * optional image and the label text, reusing the shape and color state of ShapeButtonBase. The
 * style and pin setters repaint and raise their change events only when the value really changes.
 * OnPaint lets the base class paint first; Draw then lays out the row, and DrawMark uses Pressed,
 * Highlighted, FlatStyle and ButtonStyle to pick which parts of the mark appear.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;


namespace JalveVex.Windows.Forms.Magnetic {
	/// <summary>Represents a Magnetic Radio Button Control</summary>
	[ToolboxBitmapAttribute(typeof(RadioButton))]
	public class RadioButton: ShapeButtonBase {

		#region Fields
		private RadioButtonStyle buttonStyle = RadioButtonStyle.UpDown;
		private Color pinColor = Color.Red;
		private ShapeKinds pinShape = ShapeKinds.Ellipse;
		#endregion

		#region Properties

		/// <summary>Button style</summary>
		[Category("Appearance"), 
			DefaultValue(RadioButtonStyle.UpDown), 
			Description("Button style"), 		
		]
		public RadioButtonStyle ButtonStyle {
			get {
				return this.buttonStyle;
			}
			set {
				// Assigning the current value does nothing: there is no repaint and no
				// ButtonStyleChanged event.
				if( this.buttonStyle != value ) {
					this.buttonStyle = value;
					Invalidate();
					OnButtonStyleChanged(new EventArgs());
				}
			}
		}

		/// <summary>Default Size</summary>
		protected override Size DefaultSize {
			get {
				// Replaces the base class's 96x40 default with a wide, short strip sized for the
				// mark plus one line of text.
				return new Size(128, 24);
			}
		}

		/// <summary>Pin button color</summary>
		[  Category("Appearance"),
			Description("Pin button color"),
			DefaultValue(typeof(Color), "Red")
		]
		public Color PinColor {
			get {
				return this.pinColor;
			}
			set {
				if( this.pinColor != value ) {
					this.pinColor = value;
					Invalidate();
					OnPinColorChanged(new EventArgs());
				}
			}
		}

		/// <summary>Button pinShape</summary>
		[  Category("Appearance"),
			Description("Button pinShape"),
			DefaultValue(ShapeKinds.Ellipse)]
		public  ShapeKinds PinShape {
			get {
				return this.pinShape;
			}
			set {
				if( this.pinShape != value ) {
					this.pinShape = value;
					Invalidate();
					OnPinShapeChanged(new EventArgs());
				}
			}
		}
		#endregion

		#region public Events

		/// <summary>Occurs when the ButtonStyle property changed</summary>
		[Category("Property Changed"),
			Description("Occurs when the ButtonStyle property changed")]
		public event EventHandler ButtonStyleChanged;

		/// <summary>Occurs when the PinColor property changed</summary>
		[Category("Property Changed"),
			Description("Occurs when the PinColor property changed")]
		public event EventHandler PinColorChanged;

		/// <summary>Occurs when the PinShape property changed</summary>
		[Category("Property Changed"),
			Description("Occurs when the PinShape property changed")]
		public event EventHandler PinShapeChanged;
		#endregion

		#region Methods

		private void Draw( Graphics g, Rectangle r) {
			// With the default height 24, top is 7, so the 14x14 mark box spans y 7 to 21 and ends
			// at x 16, leaving x 18 as the first free column for the image and text.
			int top =  Height/2 - 5 - 0;
			DrawMark(g, new Rectangle(2, top,  14,  14));
			int x = 18;
			StringFormat f = new StringFormat();
			f.Alignment = StringAlignment.Near;
			f.LineAlignment = StringAlignment.Center;
			f.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show;

			// An Image takes precedence over ImageList; the index check skips drawing when
			// ImageIndex is below zero or past the end of the list.
			if( this.Image  != null) {
				g.DrawImage(this.Image, x,  Height/2 -this.Image.Size.Height/2);
				x += this.Image.Size.Width + 2;
			}
			else if(this.ImageList != null && this.ImageIndex >= 0 && this.ImageIndex < ImageList.Images.Count) {
				this.ImageList.Draw(g, x, Height/2 -this.ImageList.ImageSize.Height/2, ImageIndex);
				x += this.ImageList.ImageSize.Width + 2;
			}

			Rectangle r1 = new Rectangle(x, 0, this.Width - x, this.Height);
			Painter.PaintText3D( g, this.Text, this.Text3D, this.Font, new SolidBrush(this.ForeColor), r1, f );
			

			DrawSelect( g);
		}

		private void DrawMark(Graphics g, Rectangle rect) {

			int side = 10;
			int h = 8;

			// For the mark box (2,7,14,14), the circuit is (6,7,10,10) with its center at (11,12),
			// and the unpressed pin is (2,15,8,8) with its center at (6,19), below and left of it.
			Rectangle circuit = new Rectangle(rect.Right - side, rect.Top, side, side);
			Rectangle pin = new Rectangle(rect.Left , rect.Top + h,  h,  h);
			if(this.Pressed) {
				// When pressed, the pin moves to (7,8,8,8), whose center (11,12) matches the
				// circuit's center, so the pin snaps onto the circuit.
				pin.X += 5;
				pin.Y -= 7;
			}


			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

			// With any FlatStyle other than Normal, the circuit shape appears only while the
			// button is pressed or highlighted.
			if(this.FlatStyle == FlatStyle3D.Normal || this.Pressed || this.Highlighted) {

				Painter.FillShape(g, circuit, this.Shape, GetColor());
				Painter.DrawShape(g, circuit, this.Shape,  GetBorderColor());
			}

			// The pin always shows when pressed; when not pressed it shows only in UpDown style,
			// joined to the circuit by a line.
			if(this.Pressed || this.buttonStyle == RadioButtonStyle.UpDown) { 
				if(!Pressed) {
					// Three one-pixel lines, the second and third shifted by one pixel at the pin
					// end, make the connecting line look thicker.
					g.DrawLine(new Pen(Color.DarkGray, 1F), circuit.Left + circuit.Width/2, circuit.Top + circuit.Height/2, pin.Left + pin.Width/2, pin.Top + pin.Height/2);
					g.DrawLine(new Pen(Color.DarkGray, 1F), circuit.Left + circuit.Width/2, circuit.Top + circuit.Height/2, pin.Left + pin.Width/2 - 1, pin.Top + pin.Height/2 -1);
					g.DrawLine(new Pen(Color.DarkGray, 1F), circuit.Left + circuit.Width/2, circuit.Top + circuit.Height/2, pin.Left + pin.Width/2 + 1, pin.Top + pin.Height/2+1);
				}

				Painter.FillShape3D(g,  pin, this.PinShape, this.PinColor , false);
			}
			// Restores the default mode so antialiasing does not carry over to later drawing on
			// the same Graphics.
			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default;
		}

		/// <summary>OnButtonStyleChanged</summary>
		protected virtual void OnButtonStyleChanged(EventArgs e) {
			if(ButtonStyleChanged != null) {
				this.ButtonStyleChanged(this, e);
			}
		}

		/// <summary>OnPaint</summary>
		protected override void OnPaint(PaintEventArgs pe) {
			base.OnPaint (pe);
			Draw(pe.Graphics, pe.ClipRectangle);
		}

		/// <summary>OnPinColorChanged</summary>
		protected virtual void OnPinColorChanged(EventArgs e) {
			if(PinColorChanged != null) {
				this.PinColorChanged(this, e);
			}
		}

		/// <summary>OnPinShapeChanged</summary>
		protected virtual void OnPinShapeChanged(EventArgs e) {
			if(PinShapeChanged != null) {
				this.PinShapeChanged(this, e);
			}
		}

		/// <summary>OnTextChanged</summary>
		protected override void OnTextChanged(EventArgs e) {
			// The label is drawn in OnPaint, so a text change has to request a repaint.
			Invalidate();
			base.OnTextChanged (e);
		}

		#endregion
	}//RadioButton
}
