// Stand-in for DevExpress.XtraEditors.RadioGroup and DevExpress.XtraEditors.Controls.RadioGroupItem:
// a panel of Windows Forms radio buttons, one per item, whose checked item's value is EditValue.
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Controls
{
    public class RadioGroupItem
    {
        public RadioGroupItem(object value, string description)
        {
            Value = value;
            Description = description;
        }

        public object Value { get; set; }
        public string Description { get; set; }
    }
}

namespace DevExpress.XtraEditors
{
    public class RadioGroup : Control
    {
        private object editValue;

        public RadioGroup() { Properties = new RadioGroupProperties(this); }

        public RadioGroupProperties Properties { get; }

        public object EditValue
        {
            get => editValue;
            set
            {
                editValue = value;
                foreach (RadioButton rb in Controls) rb.Checked = Equals(((RadioGroupItem)rb.Tag).Value, value);
            }
        }

        private void Rebuild()
        {
            while (Controls.Count > 0) Controls[0].Dispose();
            foreach (var item in Properties.Items)
            {
                var rb = new RadioButton { Text = item.Description, Tag = item, Checked = Equals(item.Value, editValue) };
                rb.CheckedChanged += (s, e) => { if (((RadioButton)s).Checked) editValue = ((RadioGroupItem)((RadioButton)s).Tag).Value; };
                Controls.Add(rb);
            }
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            int n = Controls.Count;
            for (int i = 0; i < n; i++)
                Controls[i].SetBounds(2, i * ClientSize.Height / n, ClientSize.Width - 4, ClientSize.Height / n);
            base.OnLayout(levent);
        }

        public class RadioGroupProperties : ISupportInitialize
        {
            private readonly RadioGroup owner;
            private bool initializing;

            internal RadioGroupProperties(RadioGroup owner)
            {
                this.owner = owner;
                Appearance = new AppearanceObject(owner);
                Items = new ItemList(this);
            }

            public AppearanceObject Appearance { get; }
            public ItemList Items { get; }

            public void BeginInit() => initializing = true;

            public void EndInit()
            {
                initializing = false;
                owner.Rebuild();
            }

            private void Changed()
            {
                if (!initializing) owner.Rebuild();
            }

            public class ItemList : Collection<RadioGroupItem>
            {
                private readonly RadioGroupProperties props;

                internal ItemList(RadioGroupProperties props) { this.props = props; }

                public void AddRange(RadioGroupItem[] items)
                {
                    foreach (var i in items) Items.Add(i);
                    props.Changed();
                }

                protected override void InsertItem(int index, RadioGroupItem item) { base.InsertItem(index, item); props.Changed(); }
                protected override void RemoveItem(int index) { base.RemoveItem(index); props.Changed(); }
                protected override void ClearItems() { base.ClearItems(); props.Changed(); }
            }
        }
    }
}
