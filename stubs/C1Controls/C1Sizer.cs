// Stand-in for C1.Win.C1Sizer.C1Sizer and C1SizerLight: C1Sizer is a Windows Forms panel that keeps
// its grid definition; C1SizerLight scales a form's controls and fonts with the form's size.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Sizer
{
    public class C1Sizer : Panel, ISupportInitialize
    {
        /// <summary>Row and column sizes as the designer wrote them; children keep their own bounds.</summary>
        public string GridDefinition { get; set; } = "";

        public void BeginInit() => SuspendLayout();
        public void EndInit() => ResumeLayout(false);
    }

    public class C1SizerLight : Component, ISupportInitialize
    {
        private readonly Dictionary<Control, (Rectangle bounds, float fontSize)> original = new Dictionary<Control, (Rectangle, float)>();
        private Size originalSize;

        public C1SizerLight() { }

        public C1SizerLight(IContainer container) { container?.Add(this); }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>With True, every control of the form is scaled from the layout it had when the form loaded.</summary>
        public void SetAutoResize(Form form, bool value)
        {
            form.Load -= Capture;
            form.Resize -= Scale;
            if (!value) return;
            form.Load += Capture;
            form.Resize += Scale;
        }

        private void Capture(object sender, EventArgs e)
        {
            var form = (Form)sender;
            originalSize = form.ClientSize;
            original.Clear();
            var stack = new Stack<Control>(form.Controls.Cast<Control>());
            while (stack.Count > 0)
            {
                var c = stack.Pop();
                original[c] = (c.Bounds, c.Font.Size);
                foreach (Control child in c.Controls) stack.Push(child);
            }
        }

        private void Scale(object sender, EventArgs e)
        {
            var form = (Form)sender;
            if (originalSize.Width == 0 || originalSize.Height == 0 || form.ClientSize.Width == 0 || form.ClientSize.Height == 0) return;
            float fx = (float)form.ClientSize.Width / originalSize.Width, fy = (float)form.ClientSize.Height / originalSize.Height;
            form.SuspendLayout();
            foreach (var kv in original)
            {
                var r = kv.Value.bounds;
                kv.Key.Bounds = new Rectangle((int)(r.X * fx), (int)(r.Y * fy), (int)(r.Width * fx), (int)(r.Height * fy));
                kv.Key.Font = new Font(kv.Key.Font.FontFamily, kv.Value.fontSize * Math.Min(fx, fy), kv.Key.Font.Style, kv.Key.Font.Unit);
            }
            form.ResumeLayout(true);
        }
    }
}
