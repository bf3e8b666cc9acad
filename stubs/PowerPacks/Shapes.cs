// Stand-in for Microsoft.VisualBasic.PowerPacks.ShapeContainer and LineShape: the program only
// declares fields of these types and never creates them, so they carry no members of their own.
using System.ComponentModel;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public class ShapeContainer : UserControl { }

    public class LineShape : Component { }
}
