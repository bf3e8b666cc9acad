using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Base of the controls that show an integer Value between Minimum and Maximum. An Editable
	/// control takes its Value from the mouse: a press or a drag sets Value = PointToValue(point).
	/// </summary>
	[DefaultEvent("ValueChanged")]
	[DefaultProperty("Value")]
	public abstract class ValuePresenter : InstrumentationControl
	{
	#region Events

		[Category("Property Changed")]
		[Description("Occurs when the Value property changed")]
		public event EventHandler ValueChanged;

		protected virtual void OnValueChanged(EventArgs e)
		{
			if (ValueChanged != null)
				ValueChanged(this, e);
		}

	#endregion

	#region Public Properties

		/// <summary>
		/// Current value, kept within Minimum..Maximum.
		/// </summary>
		[Category("Behavior")]
		[Description("Current value")]
		[DefaultValue(0)]
		[Editor(typeof(ValueEditor), typeof(UITypeEditor))]
		public int Value
		{
			get { return currentValue; }
			set
			{
				if (value < Minimum) value = Minimum;
				if (value > Maximum) value = Maximum;
				if (currentValue != value)
				{
					currentValue = value;
					Invalidate();
					OnValueChanged(EventArgs.Empty);
				}
			}
		}

		/// <summary>
		/// Lower end of the range. Raising it above Maximum moves Maximum with it.
		/// </summary>
		[Category("Behavior")]
		[Description("Minimal value")]
		[DefaultValue(0)]
		public int Minimum
		{
			get { return minimum; }
			set
			{
				if (minimum != value)
				{
					minimum = value;
					if (maximum < minimum) maximum = minimum;
					if (currentValue < minimum) Value = minimum;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Upper end of the range. Lowering it below Minimum moves Minimum with it.
		/// </summary>
		[Category("Behavior")]
		[Description("Maximal value")]
		[DefaultValue(100)]
		public virtual int Maximum
		{
			get { return maximum; }
			set
			{
				if (maximum != value)
				{
					maximum = value;
					if (minimum > maximum) minimum = maximum;
					if (currentValue > maximum) Value = maximum;
					Invalidate();
				}
			}
		}

		/// <summary>
		/// Step of a keyboard change of Value.
		/// </summary>
		[Category("Behavior")]
		[Description("Value change step")]
		[DefaultValue(10)]
		public virtual int Increment
		{
			get { return increment; }
			set { increment = value; }
		}

	#endregion

	#region Protected Members

		/// <summary>
		/// Text of a value as the scales and labels print it.
		/// </summary>
		protected string FormatValue(int v)
		{
			return v.ToString();
		}

		/// <summary>
		/// The value a mouse point stands for. The base has no geometry and keeps Value.
		/// </summary>
		protected virtual int PointToValue(Point p)
		{
			return Value;
		}

		/// <summary>
		/// Whether the mouse may change Value.
		/// </summary>
		protected virtual bool Editable
		{
			get { return false; }
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (Editable && e.Button == MouseButtons.Left)
			{
				if (CanFocus) Focus();
				Capture = true;
				Value = PointToValue(e.Location);
				// The LEDs of Knob, Slider and LevelSlider follow Capture.
				Invalidate();
			}
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (Editable && Capture && e.Button == MouseButtons.Left)
				Value = PointToValue(e.Location);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (Capture)
			{
				Capture = false;
				Invalidate();
			}
		}

		protected override bool IsInputKey(Keys keyData)
		{
			if (Editable && (keyData == Keys.Up || keyData == Keys.Down || keyData == Keys.Left || keyData == Keys.Right))
				return true;
			return base.IsInputKey(keyData);
		}

		protected override void OnKeyDown(KeyEventArgs e)
		{
			if (Editable)
			{
				if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Right)
					Value += Increment;
				else if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Left)
					Value -= Increment;
			}
			base.OnKeyDown(e);
		}

	#endregion

	#region Members

		private int currentValue = 0;
		private int minimum = 0;
		private int maximum = 100;
		private int increment = 10;

	#endregion
	}
}
