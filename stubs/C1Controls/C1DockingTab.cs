// Stand-in for C1.Win.C1Command.C1DockingTab, C1DockingTabPage and their style enums: a Windows Forms
// panel that shows one of its pages at a time, with an optional strip of page tabs along the top.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public enum TabStyleEnum { Default, VisualStudio, OffVS2005, Flat }

    public enum VisualStyle { Custom, Office2010Black, VS2010 }

    public class C1DockingTabPage : Panel
    {
        private Color tabBackColor;

        public Color TabBackColor { get => tabBackColor; set { tabBackColor = value; Parent?.Invalidate(); } }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Parent?.Invalidate();
        }
    }

    public class C1DockingTab : Panel, ISupportInitialize
    {
        private int selectedIndex = -1;
        private bool showTabs = true;

        public C1DockingTab() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }

        public event EventHandler SelectedIndexChanged;

        public bool ShowTabs { get => showTabs; set { showTabs = value; PerformLayout(); Invalidate(); } }
        public int TabsSpacing { get; set; }
        public TabStyleEnum TabStyle { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }

        private List<C1DockingTabPage> Pages => Controls.OfType<C1DockingTabPage>().ToList();

        private int TabHeight => showTabs ? Font.Height + 8 : 0;

        public int SelectedIndex
        {
            get => selectedIndex;
            set
            {
                if (value < -1 || value >= Pages.Count) throw new ArgumentOutOfRangeException(nameof(value));
                if (value == selectedIndex) return;
                selectedIndex = value;
                ShowSelected();
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public C1DockingTabPage SelectedTab
        {
            get => selectedIndex < 0 ? null : Pages[selectedIndex];
            set => SelectedIndex = Pages.IndexOf(value);
        }

        public void BeginInit() => SuspendLayout();
        public void EndInit() => ResumeLayout(false);

        private void ShowSelected()
        {
            var pages = Pages;
            for (int i = 0; i < pages.Count; i++) pages[i].Visible = i == selectedIndex;
            Invalidate();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (selectedIndex < 0 && e.Control is C1DockingTabPage) selectedIndex = 0;
            ShowSelected();
            PerformLayout();
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            selectedIndex = Math.Min(selectedIndex, Pages.Count - 1);
            ShowSelected();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var r = DisplayRectangle;
            r = new Rectangle(r.X, r.Y + TabHeight, r.Width, Math.Max(0, r.Height - TabHeight));
            foreach (var p in Pages) p.Bounds = r;
        }

        private List<Rectangle> TabRects()
        {
            var rects = new List<Rectangle>();
            int x = 0;
            foreach (var p in Pages)
            {
                int w = TextRenderer.MeasureText(p.Text ?? "", Font).Width + 16;
                rects.Add(new Rectangle(x, 0, w, TabHeight));
                x += w + TabsSpacing;
            }
            return rects;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!showTabs) return;
            var pages = Pages;
            var rects = TabRects();
            for (int i = 0; i < pages.Count; i++)
            {
                var back = i == selectedIndex ? (pages[i].TabBackColor.IsEmpty ? pages[i].BackColor : pages[i].TabBackColor) : SystemColors.ControlDark;
                using (var b = new SolidBrush(back)) e.Graphics.FillRectangle(b, rects[i]);
                e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, rects[i].X, rects[i].Y, rects[i].Width - 1, rects[i].Height - 1);
                TextRenderer.DrawText(e.Graphics, pages[i].Text, Font, rects[i], i == selectedIndex ? pages[i].ForeColor : ForeColor,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPrefix);
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!showTabs) return;
            int i = TabRects().FindIndex(r => r.Contains(e.Location));
            if (i >= 0) SelectedIndex = i;
        }
    }
}
