// Stand-in for DevExpress.XtraEditors.ListBoxControl and HighlightStyle: a Windows Forms ListBox with
// an Appearance that sets its colours and font.
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    public enum HighlightStyle { Default, Skin }

    public class ListBoxControl : ListBox, ISupportInitialize
    {
        public ListBoxControl() { Appearance = new AppearanceObject(this); }

        public AppearanceObject Appearance { get; }
        public HighlightStyle HighlightedItemStyle { get; set; }

        public void BeginInit() => BeginUpdate();
        public void EndInit() => EndUpdate();
    }
}
