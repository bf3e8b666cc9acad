using System.Drawing;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets
{
	/// <summary>
	/// Information dialog of the library. labelText is set before the form is created and shown
	/// as its message.
	/// </summary>
	internal class AboutForm : Form
	{
		public static string labelText = "";

		public AboutForm()
		{
			Label label = new Label();
			label.Text = labelText;
			label.Dock = DockStyle.Fill;
			label.TextAlign = ContentAlignment.MiddleCenter;
			Button ok = new Button();
			ok.Text = "OK";
			ok.DialogResult = DialogResult.OK;
			ok.Dock = DockStyle.Bottom;
			Controls.Add(label);
			Controls.Add(ok);
			AcceptButton = ok;
			Text = "About";
			FormBorderStyle = FormBorderStyle.FixedDialog;
			StartPosition = FormStartPosition.CenterScreen;
			MinimizeBox = false;
			MaximizeBox = false;
			ShowInTaskbar = false;
			ClientSize = new Size(300, 120);
		}
	}
}
