// Stand-in for DevExpress WinForms: base editor classes of DevExpress.XtraEditors, made of plain WinForms controls.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public class BaseControl : Control
    {
        /// <summary>True when this control or a child of it has the focus (the editors keep the focus in a child).</summary>
        public new bool Focused => ContainsFocus;

        /// <summary>Passes the key, mouse and focus events of a child control on as this control's events.</summary>
        protected void ForwardEvents(Control inner)
        {
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => { if (!ContainsFocus) OnLostFocus(e); };
            inner.KeyDown += (s, e) => OnKeyDown(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.Click += (s, e) => OnClick(e);
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.MouseDown += (s, e) => OnMouseDown(Translate(inner, e));
            inner.MouseUp += (s, e) => OnMouseUp(Translate(inner, e));
        }

        private MouseEventArgs Translate(Control inner, MouseEventArgs e)
        {
            var p = PointToClient(inner.PointToScreen(e.Location));
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }
    }

    public class BaseStyleControl : BaseControl
    {
        public BaseStyleControl()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => OnAppearanceChanged();
        }

        public AppearanceObject Appearance { get; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        protected virtual void OnAppearanceChanged() { Appearance.ApplyTo(this); Invalidate(); }
    }

    /// <summary>An editor: a control that holds EditValue and whose settings are its Properties (a RepositoryItem).</summary>
    public class BaseEdit : BaseControl, ISupportInitialize
    {
        private RepositoryItem properties;
        private object editValue;
        private BorderStyles borderStyle;
        private int initCount;

        public BaseEdit()
        {
            SetStyle(ControlStyles.Selectable, true);
            TabStop = true;
            properties = CreateRepositoryItem();
            properties.OwnerEdit = this;
            properties.PropertiesChanged += Properties_PropertiesChanged;
        }

        protected virtual RepositoryItem CreateRepositoryItem() => new RepositoryItem();

        public RepositoryItem Properties => properties;

        /// <summary>Makes <paramref name="item"/> this editor's Properties (used by RepositoryItem.CreateEditor).</summary>
        protected internal virtual void AttachProperties(RepositoryItem item)
        {
            properties.PropertiesChanged -= Properties_PropertiesChanged;
            properties = item;
            item.OwnerEdit = this;
            item.PropertiesChanged += Properties_PropertiesChanged;
            OnPropertiesChanged();
        }

        private void Properties_PropertiesChanged(object sender, EventArgs e)
        {
            if (initCount == 0 && !IsDisposed) OnPropertiesChanged();
        }

        /// <summary>Applies the Properties to the child controls and refreshes the shown text.</summary>
        protected virtual void OnPropertiesChanged()
        {
            properties.Appearance.ApplyTo(this);
            UpdateDisplayText();
        }

        /// <summary>
        /// No EditValueChanging event is raised before the value changes in this stub. In
        /// DevExpress, a handler of that event sees the old and new values and can cancel the
        /// change.
        /// </summary>
        public event EventHandler EditValueChanged;

        public virtual object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value) && (value == null || editValue?.GetType() == value.GetType())) { UpdateDisplayText(); return; }
                editValue = value;
                UpdateDisplayText();
                RaiseEditValueChanged();
            }
        }

        /// <summary>Sets the value without refreshing the text (the user typed it).</summary>
        protected void SetEditValueFromUser(object value)
        {
            if (Equals(editValue, value)) return;
            editValue = value;
            RaiseEditValueChanged();
        }

        protected virtual void RaiseEditValueChanged()
        {
            OnEditValueChanged();
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }

        protected virtual void OnEditValueChanged() { }

        /// <summary>Refreshes what the editor shows from EditValue.</summary>
        protected virtual void UpdateDisplayText() { Invalidate(); }

        public BorderStyles BorderStyle { get => borderStyle; set { borderStyle = value; if (initCount == 0) OnPropertiesChanged(); } }

        public bool IsLoading => initCount > 0;
        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0 && --initCount == 0) OnPropertiesChanged(); }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            properties.RaiseDoubleClick(this, e);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            var target = FocusTarget;
            if (target != null && target.CanFocus && !target.Focused) { target.Focus(); return; }
            base.OnGotFocus(e);
        }

        /// <summary>The child that takes the focus for this editor (e.g. its TextBox).</summary>
        protected virtual Control FocusTarget => null;
    }

    /// <summary>A text box editor. Shows EditValue with DisplayFormat; while focused shows it with EditFormat; typing sets EditValue.</summary>
    public class TextEdit : BaseEdit
    {
        protected readonly TextBox textBox;
        private bool updating, editing;

        public TextEdit()
        {
            textBox = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            Controls.Add(textBox);
            ForwardEvents(textBox);
            textBox.TextChanged += TextBox_TextChanged;
            textBox.Enter += (s, e) => { editing = true; UpdateDisplayText(); };
            textBox.Leave += (s, e) => { editing = false; OnTextLeave(); UpdateDisplayText(); };
            Size = new Size(100, 20);
        }

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTextEdit();
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;
        protected override Control FocusTarget => textBox.Visible ? textBox : null;

        /// <summary>The TextBox inside the editor.</summary>
        public TextBox MaskBox => textBox;

        public override string Text
        {
            get => textBox == null ? base.Text : textBox.Text;
            set { if (textBox == null) base.Text = value; else EditValue = value; }
        }

        protected override void OnPropertiesChanged()
        {
            var p = Properties;
            textBox.ReadOnly = p.ReadOnly;
            // Any BorderStyles value other than NoBorder gives the same single-line WinForms
            // border here. DevExpress draws its styles, such as Simple, Flat, HotFlat, UltraFlat
            // and Style3D, differently from one another.
            textBox.BorderStyle = BorderStyle == BorderStyles.NoBorder || p.BorderStyle == BorderStyles.NoBorder
                ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;
            if (p.Appearance.HasBackColor) textBox.BackColor = p.Appearance.BackColor;
            if (p.Appearance.HasForeColor) textBox.ForeColor = p.Appearance.ForeColor;
            if (p.Appearance.HasFont) textBox.Font = p.Appearance.Font;
            textBox.TextAlign = AppearanceObject.ToHorizontalAlignment(p.Appearance.HAlignment);
            LayoutEditor();
            UpdateDisplayText();
        }

        /// <summary>True while the text box has the focus (the edit text is shown).</summary>
        protected bool IsEditing => editing;

        /// <summary>The text shown for EditValue: the edit text while focused, else the display text.</summary>
        protected virtual string GetTextForValue(object value, bool editing)
        {
            if (value == null || value is DBNull) return editing ? "" : Properties.NullText;
            if (editing)
            {
                var f = Properties.EditFormat;
                return f.IsEmpty ? Convert.ToString(value, CultureInfo.CurrentCulture) : f.GetDisplayText(value);
            }
            return Properties.GetDisplayText(value);
        }

        /// <summary>The EditValue for what the user typed.</summary>
        protected virtual object ParseText(string text) => text;

        protected override void UpdateDisplayText()
        {
            if (textBox == null) return;
            string t = GetTextForValue(EditValue, IsEditing);
            if (textBox.Text == t) return;
            updating = true;
            try { textBox.Text = t; } finally { updating = false; }
        }

        private void TextBox_TextChanged(object sender, EventArgs e)
        {
            if (!updating) OnUserTextChanged(textBox.Text);
            OnTextChanged(EventArgs.Empty);
        }

        /// <summary>The user changed the text: EditValue follows it.</summary>
        protected virtual void OnUserTextChanged(string text) => SetEditValueFromUser(ParseText(text));

        /// <summary>The focus leaves the text box (derived editors settle the typed text here).</summary>
        protected virtual void OnTextLeave() { }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            LayoutEditor();
        }

        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); LayoutEditor(); }

        /// <summary>Places the text box in the client area left free by <see cref="GetTextBounds"/>.</summary>
        protected virtual void LayoutEditor()
        {
            if (textBox == null) return;
            var r = GetTextBounds();
            textBox.Bounds = new Rectangle(r.X, r.Y + Math.Max(0, (r.Height - textBox.Height) / 2), r.Width, textBox.Height);
        }

        protected virtual Rectangle GetTextBounds() => ClientRectangle;
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit()
        {
            textBox.Multiline = true;
            textBox.ScrollBars = ScrollBars.Vertical;
            textBox.AcceptsReturn = true;
        }

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;

        protected override void LayoutEditor() { if (textBox != null) textBox.Bounds = ClientRectangle; }
    }

    /// <summary>A text box with the buttons of Properties.Buttons on its right; a click raises ButtonClick.</summary>
    public class ButtonEdit : TextEdit
    {
        private readonly Panel buttonPanel;

        public ButtonEdit()
        {
            buttonPanel = new Panel();
            Controls.Add(buttonPanel);
        }

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;

        public event ButtonPressedEventHandler ButtonClick;

        protected override void OnPropertiesChanged()
        {
            var style = Properties.TextEditStyle;
            textBox.Visible = style != TextEditStyles.HideTextEditor;
            base.OnPropertiesChanged();
            if (style == TextEditStyles.DisableTextEditor) textBox.ReadOnly = true;
            RebuildButtons();
        }

        /// <summary>The buttons shown: Properties.Buttons (derived editors may show others).</summary>
        protected virtual EditorButton[] GetShownButtons()
        {
            var list = new System.Collections.Generic.List<EditorButton>();
            foreach (EditorButton b in Properties.Buttons) if (b.Visible) list.Add(b);
            return list.ToArray();
        }

        private void RebuildButtons()
        {
            if (buttonPanel == null) return;
            buttonPanel.Controls.Clear();
            foreach (var eb in GetShownButtons())
            {
                // Each editor button is shown as a plain WinForms Button with its Image or else
                // its GlyphText. DevExpress instead paints a glyph chosen by the button's Kind,
                // such as an ellipsis or a drop-down arrow.
                var b = new Button
                {
                    Text = eb.Image == null ? eb.GlyphText : "",
                    Image = eb.Image,
                    Enabled = eb.Enabled,
                    TabStop = false,
                    FlatStyle = FlatStyle.Standard,
                    Font = new Font(SystemFonts.DefaultFont.FontFamily, 7f),
                    Padding = Padding.Empty,
                    Margin = Padding.Empty,
                    Width = eb.Width > 0 ? eb.Width : 18,
                    Tag = eb,
                    Dock = DockStyle.Right
                };
                b.Click += (s, e) => PerformButtonClick((EditorButton)((Control)s).Tag);
                buttonPanel.Controls.Add(b);
                b.BringToFront();
            }
            LayoutEditor();
        }

        /// <summary>What a click on an editor button does: raises ButtonClick (popup editors also open their popup).</summary>
        public virtual void PerformButtonClick(EditorButton button)
        {
            if (!ContainsFocus && textBox.CanFocus) textBox.Focus();
            OnButtonClick(new ButtonPressedEventArgs(button));
        }

        protected virtual void OnButtonClick(ButtonPressedEventArgs e)
        {
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
        }

        protected int ButtonsWidth
        {
            get
            {
                int w = 0;
                if (buttonPanel != null) foreach (Control c in buttonPanel.Controls) w += c.Width;
                return w;
            }
        }

        protected override void LayoutEditor()
        {
            if (buttonPanel == null) { base.LayoutEditor(); return; }
            int w = ButtonsWidth;
            buttonPanel.Bounds = new Rectangle(ClientSize.Width - w, 0, w, ClientSize.Height);
            base.LayoutEditor();
        }

        protected override Rectangle GetTextBounds()
        {
            var r = ClientRectangle;
            r.Width = Math.Max(0, r.Width - ButtonsWidth);
            return r;
        }
    }

    /// <summary>A button editor with a drop-down window. The Combo/Down button, F4 and Alt+Down open it;
    /// in it Enter takes the choice (ClosePopup) and Esc or a click elsewhere closes it (CancelPopup).</summary>
    public class PopupBaseEdit : ButtonEdit
    {
        private PopupForm popup;
        private Control popupControl;
        private DateTime closedAt;

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBase();
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;

        /// <summary>Raised after the drop-down closes (taken or cancelled).</summary>
        public event EventHandler Closed;

        public bool IsPopupOpen => popup != null && popup.Visible;

        /// <summary>The control shown in the drop-down; made once by <see cref="CreatePopupControl"/>.</summary>
        protected Control PopupControl => popupControl;

        /// <summary>Makes the drop-down's content (derived editors override); null means no drop-down.</summary>
        protected virtual Control CreatePopupControl() => null;

        /// <summary>Fills the drop-down from the current settings and value just before it opens.</summary>
        protected virtual void PreparePopup(Control content) { }

        /// <summary>Size of the drop-down.</summary>
        protected virtual Size GetPopupSize(Control content) => new Size(Math.Max(Width, content.Width), content.Height);

        /// <summary>Takes the drop-down's choice as EditValue (called by ClosePopup).</summary>
        protected virtual void AcceptPopupValue(Control content) { }

        /// <summary>A character typed while the drop-down has the focus; by default it goes on to the
        /// editor's text (unless the drop-down's focused control is a text box of its own).</summary>
        protected virtual void OnPopupKeyPress(KeyPressEventArgs e)
        {
            if (popup.ActiveControl is TextBoxBase || !textBox.Visible || textBox.ReadOnly) return;
            if (e.KeyChar == '\b')
            {
                if (textBox.SelectionLength == 0 && textBox.SelectionStart > 0) textBox.Select(textBox.SelectionStart - 1, 1);
                textBox.SelectedText = "";
            }
            else if (!char.IsControl(e.KeyChar)) textBox.SelectedText = e.KeyChar.ToString();
            else return;
            e.Handled = true;
        }

        public virtual void ShowPopup()
        {
            if (Properties.ReadOnly || !Enabled || IsPopupOpen || !IsHandleCreated) return;
            if (popupControl == null) popupControl = CreatePopupControl();
            if (popupControl == null) return;
            if (popup == null)
            {
                popup = new PopupForm(this);
                popupControl.Dock = DockStyle.Fill;
                popup.Controls.Add(popupControl);
            }
            PreparePopup(popupControl);
            var size = GetPopupSize(popupControl);
            var screen = Screen.FromControl(this).WorkingArea;
            var p = PointToScreen(new Point(0, Height));
            if (p.Y + size.Height > screen.Bottom) p.Y = PointToScreen(Point.Empty).Y - size.Height;
            if (p.X + size.Width > screen.Right) p.X = Math.Max(screen.Left, screen.Right - size.Width);
            popup.Bounds = new Rectangle(p, size);
            popup.Owner = FindForm();
            popup.Show();
            popup.Location = p;
            popupControl.Focus();
        }

        /// <summary>Closes the drop-down and takes its choice.</summary>
        public virtual void ClosePopup()
        {
            if (!IsPopupOpen) return;
            HidePopup();
            AcceptPopupValue(popupControl);
            Closed?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Closes the drop-down without taking its choice.</summary>
        public virtual void CancelPopup()
        {
            if (!IsPopupOpen) return;
            HidePopup();
            Closed?.Invoke(this, EventArgs.Empty);
        }

        private void HidePopup()
        {
            closedAt = DateTime.Now;
            popup.Hide();
            var form = FindForm();
            if (form != null && form.Visible) form.Activate();
            if (textBox.Visible && textBox.CanFocus) textBox.Focus();
        }

        protected override void OnGotFocus(EventArgs e)
        {
            if (IsPopupOpen || (DateTime.Now - closedAt).TotalMilliseconds < 500) return;
            base.OnGotFocus(e);
        }

        protected override void OnLostFocus(EventArgs e)
        {
            if (IsPopupOpen) return;
            base.OnLostFocus(e);
        }

        protected override void OnButtonClick(ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Combo || e.Button.Kind == ButtonPredefines.Down || e.Button.Kind == ButtonPredefines.DropDown)
            {
                if (IsPopupOpen) CancelPopup();
                else if ((DateTime.Now - closedAt).TotalMilliseconds > 300) ShowPopup();
            }
            base.OnButtonClick(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled || IsPopupOpen) return;
            if (e.KeyCode == Keys.F4 || (e.Alt && e.KeyCode == Keys.Down))
            { ShowPopup(); e.Handled = true; }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) popup?.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>The drop-down window: a borderless form owned by the editor's form.</summary>
        private sealed class PopupForm : Form
        {
            private readonly PopupBaseEdit owner;

            public PopupForm(PopupBaseEdit owner)
            {
                this.owner = owner;
                FormBorderStyle = FormBorderStyle.None;
                ShowInTaskbar = false;
                StartPosition = FormStartPosition.Manual;
                KeyPreview = true;
                Padding = new Padding(1);
                BackColor = SystemColors.ControlDark;
            }

            protected override bool ShowWithoutActivation => true;

            protected override void OnDeactivate(EventArgs e)
            {
                base.OnDeactivate(e);
                if (Visible) owner.BeginInvoke(new Action(owner.CancelPopup));
            }

            protected override void OnKeyDown(KeyEventArgs e)
            {
                base.OnKeyDown(e);
                if (e.KeyCode == Keys.Escape) { owner.CancelPopup(); e.Handled = e.SuppressKeyPress = true; }
                else if (e.KeyCode == Keys.Enter) { owner.ClosePopup(); e.Handled = e.SuppressKeyPress = true; }
                else if (e.KeyCode == Keys.Tab)
                {
                    owner.ClosePopup();
                    owner.FindForm()?.SelectNextControl(e.Shift ? (Control)owner : owner.textBox, !e.Shift, true, true, true);
                    e.Handled = e.SuppressKeyPress = true;
                }
            }

            protected override void OnKeyPress(KeyPressEventArgs e)
            {
                base.OnKeyPress(e);
                if (!e.Handled) owner.OnPopupKeyPress(e);
            }
        }
    }

    public class PopupBaseAutoSearchEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBaseAutoSearchEdit();
        public new RepositoryItemPopupBaseAutoSearchEdit Properties => (RepositoryItemPopupBaseAutoSearchEdit)base.Properties;
    }

    public class LookUpEditBase : PopupBaseAutoSearchEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEditBase();
        public new RepositoryItemLookUpEditBase Properties => (RepositoryItemLookUpEditBase)base.Properties;

        public override string Text
        {
            get => base.Text;
            set
            {
                var rows = Properties.GetRows();
                for (int i = 0; i < rows.Count; i++)
                    if (string.Equals(Convert.ToString(Properties.GetDisplayValue(rows[i])), value, StringComparison.CurrentCultureIgnoreCase))
                    { EditValue = Properties.GetKeyValue(rows[i]); return; }
                if (string.IsNullOrEmpty(value)) EditValue = null;
            }
        }

        /// <summary>Typing is a search: the value changes when a row is chosen, not per key.</summary>
        protected override void OnUserTextChanged(string text) { }
    }
}
