// Stand-in for Syncfusion.Windows.Forms.PopupControlContainer: a Windows Forms panel that ShowPopup
// moves onto the page that holds its ParentControl (the control just below the form), below
// ParentControl, and shows above everything else there.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Syncfusion.Windows.Forms
{
    public class PopupControlContainer : Panel
    {
        public PopupControlContainer() { }

        public PopupControlContainer(IContainer container) { container?.Add(this); }

        public Control ParentControl { get; set; }

        /// <summary>Point.Empty opens the popup just below ParentControl; any other point is a screen position.
        /// The popup is kept inside the page.</summary>
        public void ShowPopup(Point location)
        {
            var host = ParentControl?.Parent ?? Parent;
            if (host == null) return;
            while (host.Parent != null && !(host is Form) && !(host.Parent is Form)) host = host.Parent;
            if (Parent != host)
            {
                Parent?.Controls.Remove(this);
                host.Controls.Add(this);
            }
            var screen = location == Point.Empty && ParentControl != null
                ? ParentControl.PointToScreen(new Point(0, ParentControl.Height))
                : location;
            var p = host.PointToClient(screen);
            p.X = System.Math.Max(0, System.Math.Min(p.X, host.ClientSize.Width - Width));
            p.Y = System.Math.Max(0, System.Math.Min(p.Y, host.ClientSize.Height - Height));
            Location = p;
            BringToFront();
            Visible = true;
        }

        public void HidePopup() => Visible = false;
    }
}
