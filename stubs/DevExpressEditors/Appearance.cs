// Stand-in for DevExpress.Utils (HorzAlignment, VertAlignment, WordWrap and the appearance object of
// the DevExpress editors and forms): the values are applied to the owning Windows Forms control.
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum HorzAlignment { Default, Near, Center }

    public enum VertAlignment { Default, Top, Center }

    public enum WordWrap { Default, Wrap, NoWrap }

    /// <summary>Font, colours and text layout of a control. Font, BackColor and ForeColor are the
    /// owner's own properties, so whichever side sets them last is what is drawn.</summary>
    public class AppearanceObject
    {
        private readonly Control owner;
        private Color borderColor;
        private ContentAlignment imageAlign = ContentAlignment.MiddleCenter;

        internal AppearanceObject(Control owner)
        {
            this.owner = owner;
            Options = new OptionFlags();
            TextOptions = new TextLayout(owner);
        }

        public Color BackColor { get => owner.BackColor; set => owner.BackColor = value; }
        public Color ForeColor { get => owner.ForeColor; set => owner.ForeColor = value; }
        public Font Font { get => owner.Font; set => owner.Font = value; }
        public Color BorderColor { get => borderColor; set { borderColor = value; owner.Invalidate(); } }
        public ContentAlignment ImageAlign { get => imageAlign; set { imageAlign = value; owner.Invalidate(); } }
        public OptionFlags Options { get; }
        public TextLayout TextOptions { get; }

        public class OptionFlags
        {
            public bool UseBackColor { get; set; }
            public bool UseBorderColor { get; set; }
            public bool UseFont { get; set; }
            public bool UseForeColor { get; set; }
            public bool UseImageAlign { get; set; }
            public bool UseTextOptions { get; set; }
        }

        public class TextLayout
        {
            private readonly Control owner;
            private HorzAlignment hAlignment;
            private VertAlignment vAlignment;
            private WordWrap wordWrap;

            internal TextLayout(Control owner) { this.owner = owner; }

            public HorzAlignment HAlignment { get => hAlignment; set { hAlignment = value; owner.Invalidate(); } }
            public VertAlignment VAlignment { get => vAlignment; set { vAlignment = value; owner.Invalidate(); } }
            public WordWrap WordWrap { get => wordWrap; set { wordWrap = value; owner.Invalidate(); } }

            /// <summary>Default is near (left), vertically centred and wrapping.</summary>
            internal TextFormatFlags Flags()
            {
                var f = TextFormatFlags.NoPrefix;
                f |= hAlignment == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left;
                f |= vAlignment == VertAlignment.Top ? TextFormatFlags.Top : TextFormatFlags.VerticalCenter;
                f |= wordWrap == WordWrap.NoWrap ? TextFormatFlags.SingleLine : TextFormatFlags.WordBreak;
                return f;
            }
        }
    }
}
