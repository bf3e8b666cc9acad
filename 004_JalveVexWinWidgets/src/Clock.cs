/*
 * A base for clock controls. A one-second WinForms timer polls the system time; when the part
 * being shown has changed, it stores the new time in ClockTime and calls UpdateTime so a subclass
 * can repaint.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace JalveVex.Win.Widgets
{
	public abstract class Clock : InstrumentationControl
	{
		DateTime clockTime = DateTime.Now;

		Timer timer = new Timer();

		public Clock()
		{
			timer.Tick += new EventHandler(timer_Tick);
			timer.Interval = 1000; timer.Enabled = true;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && timer != null)
			{
				timer.Dispose();
				// Clearing the field makes a second Dispose call skip the timer.
				timer = null;
			}

			base.Dispose(disposing);
		}
		void timer_Tick(object sender, EventArgs e)
		{
			DateTime time = DateTime.Now;

			// Seconds are compared only while showSecond is on, so with it off subclasses are
			// notified at most once a minute.
			if (time.Hour != clockTime.Hour || time.Minute != clockTime.Minute ||
				showSecond && time.Second != clockTime.Second)
			{
				DateTime oldTime = clockTime;
				clockTime = time;
				UpdateTime(oldTime, clockTime);
			}

		}

		protected virtual void UpdateTime(DateTime oldTime, DateTime newTime)
		{ }

		private bool showSecond = true;
		
		/// <summary>
		/// Indicates whether to show seconds in clock
		/// </summary>		
		[Category("Appearance")]
		[DefaultValue(true)]
		[Description("Show second section in clock")]
		public bool ShowSecond
		{
			get
			{
				return showSecond;
			}
			set
			{
				if (showSecond != value)
				{
					showSecond = value;
					Invalidate();
				}
			}
		}

		protected string ClockText
		{
			get
			{
				// hh is a 12-hour format, so 15:07:09 shows as 03:07:09.
				if (showSecond)
					return ClockTime.ToString("hh:mm:ss");
				return ClockTime.ToString("hh:mm");
			}
		}

		protected DateTime ClockTime
		{
			get
			{
				return clockTime;
			}
		}
	}
}
