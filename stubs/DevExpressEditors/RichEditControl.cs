// Stand-in for DevExpress.XtraRichEdit.RichEditControl and RichEditViewType: a Windows Forms
// RichTextBox that shows the document LoadDocument names.
using System;
using System.IO;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraRichEdit
{
    public enum RichEditViewType { Simple }

    public class RichEditControl : RichTextBox
    {
        private BorderStyles borderStyle;

        public RichEditControl()
        {
            Appearance = new RichEditAppearance(this);
            Options = new RichEditOptions();
        }

        public RichEditAppearance Appearance { get; }
        public RichEditOptions Options { get; }
        public RichEditViewType ActiveViewType { get; set; }

        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set
            {
                borderStyle = value;
                base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }

        /// <summary>Loads an .rtf file as rich text, any other file as plain text.</summary>
        public void LoadDocument(string fileName)
        {
            // Only .rtf is read as rich text; any other file, a .docx or .html too, is shown as
            // plain text, while DevExpress picks the format from the extension and reads those
            // formats.
            bool rtf = string.Equals(Path.GetExtension(fileName), ".rtf", StringComparison.OrdinalIgnoreCase);
            LoadFile(fileName, rtf ? RichTextBoxStreamType.RichText : RichTextBoxStreamType.PlainText);
        }

        public class RichEditAppearance
        {
            internal RichEditAppearance(Control owner) { Text = new AppearanceObject(owner); }

            public AppearanceObject Text { get; }
        }

        public class RichEditOptions
        {
            public FieldOptions Fields { get; } = new FieldOptions();
            public MailMergeOptions MailMerge { get; } = new MailMergeOptions();

            public class FieldOptions
            {
                public bool UseCurrentCultureDateTimeFormat { get; set; }
            }

            public class MailMergeOptions
            {
                public bool KeepLastParagraph { get; set; }
            }
        }
    }
}
