/*
 * Provides the shared state and input handling for the button-like instrumentation controls. It
 * tracks a momentary press, a mouse hover and a persistent checked state, and invalidates the
 * control whenever one of them changes, so subclasses can repaint from the Pressed and Highlighted
 * properties. The left mouse button and the Space key drive the momentary press. A Space release,
 * PerformClick and the base control's click all go through OnClick, which applies the Behaviour:
 * CheckBox flips Checked, and RadioButton checks this button and unchecks every sibling ButtonBase
 * in the same parent. Behaviour, Checked and DialogResult raise their change events only when the
 * new value differs.
 */
using System;



using System.Windows.Forms;

using System.Drawing;

using System.ComponentModel;



namespace JalveVex.Win.Widgets

{
    /// <summary>

    /// Base class for button-like controls

    /// </summary>

    public abstract class ButtonBase : InstrumentationControl, IButtonControl

    {

        #region Fields



        /// <summary>
        /// Persistent state: flipped by CheckBox clicks, forced true by RadioButton clicks, and
        /// cleared when a sibling radio button is clicked. It is also read through Pressed, so a
        /// checked button is drawn held down.
        /// </summary>
        private bool _checked = false;



        /// <summary>
        /// Selects what OnClick does to Checked; Normal leaves Checked untouched.
        /// </summary>
        private ButtonBehaviour behaviour = ButtonBehaviour.Normal;



        private DialogResult dialogResult = DialogResult.None;



        /// <summary>
        /// Raw mouse-over flag; the Highlighted getter also masks it with Enabled.
        /// </summary>
        private bool highlighted = false;



        /// <summary>
        /// Momentary press from the left mouse button or the Space key, cleared on release.
        /// </summary>
        private bool pressed = false;



        #endregion



        #region Ctor



        /// <summary>
        /// Turns on user painting with double buffering for flicker-free redraws, a full repaint on
        /// resize, the ability to take focus, and support for a BackColor with alpha.
        /// </summary>
        public ButtonBase()

        {

            base.SetStyle(ControlStyles.AllPaintingInWmPaint, true);

            base.SetStyle(ControlStyles.DoubleBuffer, true);

            base.SetStyle(ControlStyles.UserPaint, true);

            base.SetStyle(ControlStyles.ResizeRedraw, true);

            base.SetStyle(ControlStyles.Selectable, true);

            base.SetStyle(ControlStyles.SupportsTransparentBackColor, true);

        }



        #endregion



        #region Events



        /// <summary>
        /// Backing delegate for the explicit add/remove accessors; OnBehaviourChanged invokes it
        /// when it has subscribers.
        /// </summary>
        private EventHandler BehaviourChangedEvent;



        /// <summary>

        /// Occurs when the Behaviour property changed

        /// </summary>

        [Category("Property Changed")]

        [Description("Occurs when the Behaviour property changed")]

        public event EventHandler BehaviourChanged

        {

            add { BehaviourChangedEvent += value; }

            remove { BehaviourChangedEvent -= value; }

        }



        private EventHandler CheckedChangedEvent;



        /// <summary>

        /// Occurs when the Checked property changed

        /// </summary>

        [Category("Property Changed")]

        [Description("Occurs when the Checked property changed")]

        public event EventHandler CheckedChanged

        {

            add { CheckedChangedEvent += value; }

            remove { CheckedChangedEvent -= value; }

        }



        private EventHandler DialogResultChangedEvent;



        /// <summary>

        /// Occurs when the DialogResult property changed

        /// </summary>

        [Category("Property Changed")]

        [Description("Occurs when the DialogResult property changed")]

        public event EventHandler DialogResultChanged

        {

            add { DialogResultChangedEvent += value; }

            remove { DialogResultChangedEvent -= value; }

        }



        #endregion



        #region Virtual methods



        /// <summary>
        /// Draws a dotted black focus rectangle only while focused. Width and height are cut by one
        /// because DrawRectangle covers one pixel past them, which would push the right and bottom
        /// edges outside the area.
        /// </summary>
        protected void DrawSelect(Graphics g)

        {

            if (Focused)

            {

                Rectangle r = this.DisplayRectangle;

                r.Width -= 1;

                r.Height -= 1;

                Pen p = new Pen(Color.Black);

                p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;

                g.DrawRectangle(p, r);

            }

        }





        /// <summary>
        /// Reports Space as an input key only while enabled, and returns false for every other key
        /// instead of deferring to the base implementation.
        /// </summary>
        protected override bool IsInputKey(Keys keyData)

        {

            return (Enabled && (keyData == Keys.Space));

        }



        protected virtual void OnBehaviourChanged(EventArgs e)

        {

            if (this.BehaviourChangedEvent != null)

                this.BehaviourChangedEvent(this, e);

        }



        protected virtual void OnCheckedChanged(EventArgs e)

        {

            if (this.CheckedChangedEvent != null)

                this.CheckedChangedEvent(this, e);

        }



        /// <summary>
        /// A disabled control swallows the click entirely, so neither Checked changes nor Click
        /// handlers run.
        /// </summary>
        protected override void OnClick(EventArgs e)

        {

            if (Enabled)

            {

                // toggle

                if (this.Behaviour == ButtonBehaviour.CheckBox)

                    Checked = !Checked;

                // radio

                if (this.Behaviour == ButtonBehaviour.RadioButton)

                {

                    Checked = true;



                    // Radio grouping is by parent container: every other ButtonBase in
                    // Parent.Controls is unchecked, whatever its own Behaviour. The Checked setter
                    // ignores unchanged values, so siblings that are already unchecked raise no
                    // event. With no parent, only this button changes.
                    if (Parent != null)

                        foreach (Control control in Parent.Controls)

                        {

                            if (control == this) continue;

                            if (control is ButtonBase)

                                (control as ButtonBase).Checked = false;

                        }



                }



                // Raised after Checked is updated, so Click handlers see the new state.
                base.OnClick(e);

            }

        }



        protected virtual void OnDialogResultChanged(EventArgs e)

        {

            if (this.DialogResultChangedEvent != null)

                this.DialogResultChangedEvent(this, e);

        }



        /// <summary>
        /// Repaints on gaining focus, as OnLeave does on losing it, so a focus rectangle drawn by
        /// DrawSelect appears and disappears.
        /// </summary>
        protected override void OnEnter(EventArgs e)

        {

            this.Invalidate();

            base.OnEnter(e);

        }



        protected override void OnKeyDown(KeyEventArgs e)

        {

            // Space down only sets the momentary press; OnKeyUp completes the click.
            if (Enabled && (e.KeyData == Keys.Space))

                this.Pressed = true;

            base.OnKeyDown(e);

        }



        protected override void OnKeyUp(KeyEventArgs e)

        {

            if (Enabled && (e.KeyData == Keys.Space))

            {

                // Releasing Space clears the press and then clicks, so keyboard activation takes
                // the same OnClick path as PerformClick.
                this.Pressed = false;

                this.OnClick(new EventArgs());

            }

            base.OnKeyUp(e);

        }



        protected override void OnLeave(EventArgs e)

        {

            this.Invalidate();

            base.OnLeave(e);

        }



        protected override void OnMouseDown(MouseEventArgs mevent)

        {

            // Any mouse button takes focus when the control is an enabled tab stop, but only the
            // left button sets the press.
            if (TabStop && Enabled)

            {

                Focus();

            }

            if (mevent.Button == MouseButtons.Left)

                this.Pressed = true;

            base.OnMouseDown(mevent);

        }





        protected override void OnMouseEnter(EventArgs e)

        {

            this.Highlighted = true;

            base.OnMouseEnter(e);

        }



        protected override void OnMouseLeave(EventArgs e)

        {

            this.Highlighted = false;

            base.OnMouseLeave(e);

        }



        protected override void OnMouseUp(MouseEventArgs mevent)

        {

            if (mevent.Button == MouseButtons.Left)

                this.Pressed = false;

            base.OnMouseUp(mevent);

        }



        protected override void OnTextChanged(EventArgs e)

        {

            this.Invalidate();

            base.OnTextChanged(e);

        }



        #endregion



        #region Properties



        /// <summary>

        /// Button's behaviour type

        /// </summary>

        [Description("Button's behaviour type")]

        [Category("Behavior")]

        [DefaultValue(ButtonBehaviour.Normal)]

        public virtual ButtonBehaviour Behaviour

        {

            get { return behaviour; }

            set

            {

                // Assigning the current value is a no-op and raises no event.
                if (behaviour != value)

                {

                    behaviour = value;

                    OnBehaviourChanged(new EventArgs());

                }

            }

        }



        /// <summary>

        /// Indicate if the button is checked(pressed)

        /// </summary>

        [Description("Indicate if the button is checked(pressed)")]

        [Category("Behavior")]

        [DefaultValue(false)]

        public bool Checked

        {

            get { return _checked; }

            set

            {

                if (_checked != value)

                {

                    _checked = value;

                    // Repaints because Pressed, and therefore the drawn face, depends on Checked.
                    this.Invalidate();

                    OnCheckedChanged(new EventArgs());

                }

            }

        }



        /// <summary>

        /// Modal Dialog Result

        /// </summary>

        [Description("Modal Dialog Result")]

        [Category("Behavior")]

        [DefaultValue(DialogResult.None)]

        public DialogResult DialogResult

        {

            get { return dialogResult; }

            set

            {

                if (dialogResult != value)

                {

                    dialogResult = value;

                    OnDialogResultChanged(new EventArgs());

                }

            }

        }



        protected bool Highlighted

        {

            // A disabled control never reports hover, even if the mouse entered before it was
            // disabled.
            get { return this.Enabled && highlighted; }

            set

            {

                if (highlighted != value)

                {

                    highlighted = value;

                    this.Invalidate();

                }

            }

        }



        protected bool Pressed

        {

            // A checked button reads as pressed. For example, with Checked true, a mouse-up sets
            // pressed to false but Pressed stays true. The setter changes only the momentary flag.
            get { return pressed || _checked; }



            set

            {

                if (pressed != value)

                {

                    pressed = value;

                    this.Invalidate();

                }

            }

        }



        #endregion



        #region Methods



        /// <summary>
        /// Goes through OnClick, so the Enabled check and the Behaviour rules apply exactly as for
        /// a real click.
        /// </summary>
        public void PerformClick()

        {

            OnClick(new EventArgs());

        }





        void IButtonControl.NotifyDefault(bool value)

        {

        }



        #endregion



    }

}
