/*
 * Tests for controls from two widget libraries, mostly by painting each control into a bitmap and
 * checking pixels or simply checking that painting does not throw. Paint and RedPixels are shared
 * by those tests: Paint renders a control at its current size, and RedPixels counts strongly red
 * pixels so a test can tell whether a red face or pressed colour was drawn. The other tests drive
 * protected input handlers through small subclasses and check clicks, value clamping, slider
 * positions, group box collapsing, switch grouping and master button chains.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;
using JalveVex.Win.Widgets;
using JalveVex.Windows.Forms.Magnetic;
using Xunit;
using Orientation = JalveVex.Win.Widgets.Orientation;
using ShapeKinds = JalveVex.Windows.Forms.Magnetic.ShapeKinds;

namespace WidgetsTests
{
	public class ControlsTests
	{
		/// <summary>
		/// Draws the control through DrawToBitmap into a new bitmap of the control's size; the
		/// caller owns and disposes it, and a zero width or height makes the Bitmap constructor
		/// throw.
		/// </summary>
		static Bitmap Paint(Control c)
		{
			Bitmap bmp = new Bitmap(c.Width, c.Height);
			c.DrawToBitmap(bmp, new Rectangle(Point.Empty, c.Size));
			return bmp;
		}

		static int RedPixels(Bitmap bmp)
		{
			int n = 0;
			for (int x = 0; x < bmp.Width; x++)
				for (int y = 0; y < bmp.Height; y++)
				{
					Color c = bmp.GetPixel(x, y);
					// Pure red counts, while Lime (R 0) and Blue (R 0) never do, so the thresholds
					// separate a red fill from green or blue faces and from antialiased edges.
					if (c.R > 100 && c.G < 60 && c.B < 60) n++;
				}
			return n;
		}

		[Fact]
		public void LightAsPlacedBy003PaintsItsValueInForeColor()
		{
			using (Form f = new Form())
			{
				Light cnn = new Light();
				cnn.Bevel.Style = BevelStyle.None;
				cnn.Style = LightStyle.Round;
				cnn.Value = 100;
				cnn.BackColor = Color.Transparent;
				cnn.Size = new Size(40, 40);
				f.Controls.Add(cnn);
				cnn.ForeColor = Color.Lime;
				// The centre of the 40 by 40 round light, at full value, should be Lime (G 255, R
				// 0); the bounds leave room for shading.
				Color centre = Paint(cnn).GetPixel(20, 20);
				Assert.True(centre.G > 200 && centre.R < 60, centre.ToString());
			}
		}

		[Fact]
		public void ShapeButtonsAsPlacedBy003PaintEveryShapeTheyUse()
		{
			ShapeKinds[] used = { ShapeKinds.Arrow, ShapeKinds.LeftArrow, ShapeKinds.ArrowLeft, ShapeKinds.ArrowRight,
				ShapeKinds.Arrow2Left, ShapeKinds.Arrow2Right, ShapeKinds.Arrow90CW, ShapeKinds.Arrow90CCW, ShapeKinds.Left, ShapeKinds.Right };
			using (Form f = new Form())
			{
				foreach (ShapeButtonBase b in new ShapeButtonBase[] { new ShapeButton(), new Shape3DButton() })
				{
					b.BackColor = Color.Transparent;
					b.FaceColor = Color.Red;
					b.PressedColor = Color.Red;
					b.Font = new Font("Segoe UI", 9.75f, FontStyle.Bold);
					b.Text = "Next";
					b.Text3D = new JalveVex.Windows.Forms.Magnetic.Text3D(true, true, Color.DarkGray, Color.White);
					b.Size = new Size(76, 64);
					f.Controls.Add(b);
					foreach (ShapeKinds k in used)
					{
						b.Shape = k;
						// The threshold is 76 * 64 / 5 = 972 red pixels, a fifth of the 4864-pixel
						// area. Face and pressed colours are both red, so the count holds in
						// either state.
						Assert.True(RedPixels(Paint(b)) > 76 * 64 / 5, b.GetType().Name + " " + k);
					}
				}
			}
		}

		[Fact]
		public void EveryControlOfBothLibrariesPaints()
		{
			// Takes every public, non-abstract Control type with a parameterless constructor from
			// both assemblies; the test passes as long as none of them throws while painting.
			var types = new[] { typeof(Light).Assembly, typeof(ShapeButton).Assembly }
				.SelectMany(a => a.GetExportedTypes())
				.Where(t => typeof(Control).IsAssignableFrom(t) && !t.IsAbstract && t.GetConstructor(Type.EmptyTypes) != null);
			foreach (Type t in types)
			{
				using (Control c = (Control)Activator.CreateInstance(t))
				{
					c.Text = "12";
					// A control with no default size gets one, because Paint cannot build a bitmap
					// of zero width or height.
					if (c.Width == 0 || c.Height == 0)
						c.Size = new Size(100, 60);
					Paint(c).Dispose();
				}
			}
		}

		[Fact]
		public void ShapeButtonRaisesClick()
		{
			ShapeButton b = new ShapeButton();
			int clicks = 0;
			b.Click += (s, e) => clicks++;
			b.PerformClick();
			b.Enabled = false;
			b.PerformClick();
			// The click made after Enabled is false must not be counted, so exactly one is
			// expected.
			Assert.Equal(1, clicks);
		}

		[Fact]
		public void SpaceKeyClicksShapeButton()
		{
			KeyButton b = new KeyButton();
			int clicks = 0;
			b.Click += (s, e) => clicks++;
			b.Press(Keys.Space);
			Assert.Equal(1, clicks);
		}

		/// <summary>
		/// Exposes the protected key handlers so a key press can be simulated without a window.
		/// </summary>
		class KeyButton : ShapeButton
		{
			public void Press(Keys k)
			{
				OnKeyDown(new KeyEventArgs(k));
				OnKeyUp(new KeyEventArgs(k));
			}
		}

		class MouseButton3D : Shape3DButton
		{
			public void Down()
			{
				// Only a mouse down is sent, with no mouse up, so the button stays pressed; the
				// point (30, 20) lies inside the 67 by 42 bounds.
				OnMouseDown(new MouseEventArgs(MouseButtons.Left, 1, 30, 20, 0));
			}
		}

		[Fact]
		public void MouseDownPaintsButtonInPressedColor()
		{
			MouseButton3D b = new MouseButton3D();
			b.Size = new Size(67, 42);
			b.Shape = ShapeKinds.Arrow90CW;
			b.FaceColor = Color.Blue;
			b.PressedColor = Color.Red;
			// With a blue face and no press, no pixel passes the red test.
			Assert.Equal(0, RedPixels(Paint(b)));
			b.Down();
			// After the press, at least 67 * 42 / 10 = 281 of the 2814 pixels must be red.
			Assert.True(RedPixels(Paint(b)) > 67 * 42 / 10);
		}

		[Fact]
		public void ValueStaysWithinMinimumAndMaximum()
		{
			Light l = new Light();
			l.Value = 150;
			// With the range 0 to 100 these asserts show, 150 is clamped down to 100 and then -5
			// up to 0.
			Assert.Equal(100, l.Value);
			l.Value = -5;
			Assert.Equal(0, l.Value);
			l.Minimum = 20;
			// Raising Minimum to 20 pulls the value of 0 up to the new minimum.
			Assert.Equal(20, l.Value);
			l.Maximum = 10;
			// A Maximum of 10 below the Minimum of 20 pulls both Minimum and Value down to 10.
			Assert.Equal(10, l.Minimum);
			Assert.Equal(10, l.Value);
		}

		class MouseSlider : AdvancedSlider
		{
			public void Press(Point p)
			{
				OnMouseDown(new MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0));
				OnMouseUp(new MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0));
			}
		}

		[Fact]
		public void MousePressOnSliderSetsValueFromPoint()
		{
			MouseSlider s = new MouseSlider();
			s.Size = new Size(220, 60);
			s.BarIndent = 10;
			// The span runs from x 10 to 210: x 160 is three quarters along.
			s.Press(new Point(160, 30));
			// (160 - 10) / 200 = 0.75 of the span, which gives 75.
			Assert.Equal(75, s.Value);
			s.Press(new Point(500, 30));
			// A point past the end of the span is clamped to the maximum.
			Assert.Equal(100, s.Value);
			s.Orientation = Orientation.Vertical;
			s.Size = new Size(60, 220);
			// Vertical values grow upwards: y 60 is three quarters up the span from 210 to 10.
			s.Press(new Point(30, 60));
			Assert.Equal(75, s.Value);
		}

		[Fact]
		public void EachNewShapeKindHasAPathInsideItsRectangle()
		{
			Rectangle r = new Rectangle(10, 20, 90, 60);
			// Walks the enum from Arrow to Right by incrementing, so it covers each kind between
			// them only while those values stay contiguous.
			for (ShapeKinds k = ShapeKinds.Arrow; k <= ShapeKinds.Right; k++)
			{
				using (GraphicsPath p = ShapeGenerator.GenerateShape(k, r))
				{
					Assert.True(p.PointCount > 2, k.ToString());
					RectangleF b = p.GetBounds();
					// The bounds must fill more than 80 of the 90 pixels of width and more than 50
					// of the 60 of height, and may pass the rectangle from 10 to 100 and 20 to 80
					// by no more than half a pixel.
					Assert.True(b.Width > 80 && b.Height > 50 && b.Left >= 9.5f && b.Right <= 100.5f && b.Top >= 19.5f && b.Bottom <= 80.5f, k + " " + b);
				}
			}
		}

		[Fact]
		public void NullText3DFallsBackToDefaultAndPaints()
		{
			ShapeButton b = new ShapeButton();
			b.Text = "Next";
			b.Text3D = null;
			Assert.NotNull(b.Text3D);
			Paint(b).Dispose();
		}

		[Fact]
		public void GroupBoxCollapsesToCaptionAndExpandsBack()
		{
			MagneticGroupBox g = new MagneticGroupBox();
			g.Size = new Size(200, 150);
			g.IsCollapsed = true;
			// Without AllowCollapse, setting IsCollapsed leaves the height at 150.
			Assert.Equal(150, g.Height);
			g.AllowCollapse = true;
			g.IsCollapsed = true;
			// Collapsed height is the caption: font height plus 4.
			Assert.Equal(g.Font.Height + 4, g.Height);
			Paint(g).Dispose();
			g.AllowCollapse = false;
			Assert.False(g.IsCollapsed);
			// Switching AllowCollapse off clears IsCollapsed and restores the stored height of
			// 150.
			Assert.Equal(150, g.Height);
		}

		[Fact]
		public void ClickRaisesCheckedChangedForCheckBoxAndRadioButtons()
		{
			using (Form f = new Form())
			{
				Switch check = new Switch();
				Switch radioA = new Switch();
				Switch radioB = new Switch();
				radioA.Behaviour = ButtonBehaviour.RadioButton;
				radioB.Behaviour = ButtonBehaviour.RadioButton;
				f.Controls.AddRange(new Control[] { check, radioA, radioB });
				int changes = 0;
				foreach (Switch s in new[] { check, radioA, radioB })
					s.CheckedChanged += (o, e) => changes++;
				check.PerformClick();
				Assert.True(check.Checked);
				// Only the check box changed, so one event.
				Assert.Equal(1, changes);
				radioA.PerformClick();
				radioB.PerformClick();
				// radioA checked, then radioB checked and check and radioA unchecked.
				Assert.Equal(5, changes);
				Assert.True(radioB.Checked && !radioA.Checked && !check.Checked);
			}
		}

		[Fact]
		public void MasterButtonRefusesAChainBackToItself()
		{
			SkinButton a = new SkinButton();
			SkinButton b = new SkinButton();
			a.MasterButton = b;
			b.MasterButton = a;
			// Setting b's master to a would close the chain b, a, b, so the assignment is expected
			// to leave b without a master.
			Assert.Null(b.MasterButton);
		}

		[Fact]
		public void ControlsPaintWithEdgeSettings()
		{
			ImageList images = new ImageList();
			images.Images.Add(new Bitmap(8, 8));
			// Each control gets one edge setting: a zero tick frequency, a negative value, a 2 by
			// 2 size or an image index of -1.
			Control[] controls =
			{
				new Knob { LargeTickFrequency = 0, Size = new Size(100, 100) },
				new CircularGauge { LargeTickFrequency = 0, Size = new Size(100, 100) },
				new Meter { LargeTickFrequency = 0, Size = new Size(100, 100) },
				new Odometer { Value = -1, Size = new Size(100, 40) },
				new JalveVex.Win.Widgets.Matrix { Text = "12", Size = new Size(2, 2) },
				new SkinButton { ImageList = images, ImageIndex = -1, Text = "12", Size = new Size(100, 40) },
				new JalveVex.Windows.Forms.Magnetic.RadioButton { ImageList = images, ImageIndex = -1, Text = "12", Size = new Size(100, 40) },
			};
			string failures = "";
			foreach (Control c in controls)
				try { Paint(c).Dispose(); } catch (Exception e) { failures += c.GetType().Name + ":" + e.GetType().Name + " "; }
			Assert.True(failures == "", failures);
		}
	}
}
