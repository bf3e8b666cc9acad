/*
 * Builds a gallery window. It creates one instance of every exported, non-abstract Control type in
 * the two control assemblies that has a public parameterless constructor and is not a Form. Each
 * instance is named and placed under a label in its own cell of a scrolling flow layout, sorted by
 * type name.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ControlsGallery
{
	/// <summary>
	/// One of each public control of JalveVex.Win.Widgets (004) and JalveVex.Windows.Forms.Magnetic (005),
	/// each under its name, with the control's own defaults and mouse handling.
	/// </summary>
	static class Program
	{
		[STAThread]
		static void Main()
		{
			Application.EnableVisualStyles();
			Form form = new Form { Text = "Controls Gallery", Size = new Size(1280, 860) };
			FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true };
			// Activator.CreateInstance below needs the parameterless constructor, and a Form can't
			// be added as a child control.
			var types = new[] { typeof(JalveVex.Win.Widgets.Light).Assembly, typeof(JalveVex.Windows.Forms.Magnetic.ShapeButton).Assembly }
				.SelectMany(a => a.GetExportedTypes())
				.Where(t => typeof(Control).IsAssignableFrom(t) && !t.IsAbstract && t.GetConstructor(Type.EmptyTypes) != null && !typeof(Form).IsAssignableFrom(t))
				.OrderBy(t => t.Name);
			foreach (Type t in types)
			{
				Control c = (Control)Activator.CreateInstance(t);
				c.Text = t.Name;
				c.Size = new Size(140, 110);
				// Moves the control 20 pixels down, below the name label.
				c.Location = new Point(0, 20);
				Panel cell = new Panel { Size = new Size(145, 135) };
				cell.Controls.Add(new Label { Text = t.Name, AutoSize = true });
				cell.Controls.Add(c);
				panel.Controls.Add(cell);
			}
			form.Controls.Add(panel);
			Application.Run(form);
		}
	}
}
