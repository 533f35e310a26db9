// Stand-in for DevExpress WinForms: buttons, labels, panels, group boxes and the list box of DevExpress.XtraEditors.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>A WinForms Button (so AcceptButton/CancelButton work) with an Appearance.</summary>
    public class BaseButton : Button
    {
        public BaseButton()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
        }

        public AppearanceObject Appearance { get; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class SimpleButton : BaseButton
    {
        public SimpleButton()
        {
            TextImageRelation = TextImageRelation.ImageBeforeText;
        }

        public ToolTipIconType ToolTipIconType { get; set; }
    }

    /// <summary>
    /// This stub has no Checked state, and a click does not toggle anything, unlike the DevExpress
    /// CheckButton, which keeps a Checked value and flips it on each click.
    /// </summary>
    public class CheckButton : SimpleButton { }

    /// <summary>A label. Sizes itself to its text unless AutoSizeMode is None (Vertical: wraps in its width).</summary>
    public class LabelControl : BaseStyleControl
    {
        private LabelAutoSizeMode autoSizeMode;

        public LabelControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.Selectable, false);
            TabStop = false;
            BackColor = Color.Transparent;
        }

        public LabelAutoSizeMode AutoSizeMode { get => autoSizeMode; set { autoSizeMode = value; FitSize(); } }

        private TextFormatFlags Flags =>
            (autoSizeMode == LabelAutoSizeMode.Vertical || autoSizeMode == LabelAutoSizeMode.None ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine)
            | (Appearance.HAlignment == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter
               : Appearance.HAlignment == HorzAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left);

        private void FitSize()
        {
            if (autoSizeMode == LabelAutoSizeMode.None || IsDisposed) return;
            if (autoSizeMode == LabelAutoSizeMode.Vertical)
                Height = TextRenderer.MeasureText(Text ?? "", Font, new Size(Math.Max(1, Width), int.MaxValue), Flags).Height + 2;
            else
                Size = TextRenderer.MeasureText(Text ?? "", Font, Size.Empty, Flags) + new Size(0, 1);
        }

        /// <summary>A label sized to its text can come out wider than on Windows (other fonts); behind its
        /// siblings it never hides the editor next to it.</summary>
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); if (Parent != null) SendToBack(); }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); FitSize(); Invalidate(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); FitSize(); Invalidate(); }
        protected override void OnAppearanceChanged() { base.OnAppearanceChanged(); FitSize(); }

        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            base.SetBoundsCore(x, y, width, height, specified);
            if ((specified & BoundsSpecified.Size) != 0 && autoSizeMode != LabelAutoSizeMode.None)
            {
                var want = autoSizeMode == LabelAutoSizeMode.Vertical
                    ? new Size(width, TextRenderer.MeasureText(Text ?? "", Font, new Size(Math.Max(1, width), int.MaxValue), Flags).Height + 2)
                    : TextRenderer.MeasureText(Text ?? "", Font, Size.Empty, Flags) + new Size(0, 1);
                if (want != new Size(width, height)) base.SetBoundsCore(x, y, want.Width, want.Height, specified);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var color = Enabled ? ForeColor : SystemColors.GrayText;
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, color, Flags);
        }
    }

    /// <summary>A panel with a DevExpress BorderStyle (NoBorder or a single line) and an Appearance.</summary>
    public class PanelControl : Panel, ISupportInitialize
    {
        private BorderStyles borderStyle;

        public PanelControl()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
            base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
        }

        public AppearanceObject Appearance { get; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set
            {
                borderStyle = value;
                base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }

        public void BeginInit() { }
        public void EndInit() { }

        [Browsable(true)]
        public override string Text { get => base.Text; set { base.Text = value; Invalidate(); } }
    }

    /// <summary>A panel with a caption bar (Text, AppearanceCaption) at its top.</summary>
    public class GroupControl : PanelControl
    {
        private bool showCaption = true;

        public GroupControl()
        {
            AppearanceCaption = new AppearanceObject();
            AppearanceCaption.Changed += (s, e) => UpdateCaption();
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            UpdateCaption();
        }

        public AppearanceObject AppearanceCaption { get; }
        public bool ShowCaption { get => showCaption; set { showCaption = value; UpdateCaption(); } }

        private Font CaptionFont => AppearanceCaption.HasFont ? AppearanceCaption.Font : Font;
        private int CaptionHeight => showCaption ? CaptionFont.Height + 6 : 0;

        private void UpdateCaption()
        {
            Padding = new Padding(1, CaptionHeight + 1, 1, 1);
            Invalidate();
        }

        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); UpdateCaption(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!showCaption) return;
            var r = new Rectangle(0, 0, ClientSize.Width, CaptionHeight);
            var back = AppearanceCaption.HasBackColor ? AppearanceCaption.BackColor : SystemColors.ControlLight;
            using (var b = new SolidBrush(back)) e.Graphics.FillRectangle(b, r);
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, r.Bottom - 1, r.Right, r.Bottom - 1);
            var fore = AppearanceCaption.HasForeColor ? AppearanceCaption.ForeColor : SystemColors.ControlText;
            r.Inflate(-4, 0);
            TextRenderer.DrawText(e.Graphics, Text, CaptionFont, r, fore,
                TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis |
                (AppearanceCaption.HAlignment == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter
                 : AppearanceCaption.HAlignment == HorzAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left));
        }
    }

    public class BaseListBoxControl : BaseStyleControl, ISupportInitialize
    {
        protected readonly ListBox listBox;

        public BaseListBoxControl()
        {
            listBox = new ListBox { Dock = DockStyle.Fill, IntegralHeight = false };
            Controls.Add(listBox);
            ForwardEvents(listBox);
            listBox.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
        }

        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex { get => listBox.SelectedIndex; set => listBox.SelectedIndex = value; }

        protected override void OnAppearanceChanged()
        {
            Appearance.ApplyTo(listBox);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            if (listBox.CanFocus && !listBox.Focused) { listBox.Focus(); return; }
            base.OnGotFocus(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A list box showing Items.</summary>
    public class ListBoxControl : BaseListBoxControl
    {
        public ListBoxControl()
        {
            Items.Changed += (s, e) => Reload();
        }

        public ListBoxItemCollection Items { get; } = new ListBoxItemCollection();

        private void Reload()
        {
            int sel = listBox.SelectedIndex;
            listBox.BeginUpdate();
            listBox.Items.Clear();
            foreach (var i in Items) listBox.Items.Add(i);
            listBox.EndUpdate();
            if (sel >= 0 && sel < listBox.Items.Count) listBox.SelectedIndex = sel;
        }
    }
}

namespace DevExpress.XtraEditors.DXErrorProvider { internal static class NamespacePlaceholder { } }
namespace DevExpress.XtraEditors.Popup { internal static class NamespacePlaceholder { } }
