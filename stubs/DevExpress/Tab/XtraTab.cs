// Stand-in for DevExpress WinForms: DevExpress.XtraTab, a control with a strip of tab headers over its pages.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    public class PageAppearance
    {
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    /// <summary>A page: a panel shown by its XtraTabControl when selected.</summary>
    public class XtraTabPage : Panel
    {
        public XtraTabPage()
        {
            Appearance.PageClient.Changed += (s, e) => Appearance.PageClient.ApplyTo(this);
            Visible = false;
        }

        public PageAppearance Appearance { get; } = new PageAppearance();

        [Browsable(true)]
        public override string Text { get => base.Text; set { base.Text = value; (Parent as XtraTabControl)?.Invalidate(); } }
    }

    public class XtraTabPageCollection : CollectionBase
    {
        private readonly XtraTabControl owner;
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }

        public XtraTabPage this[int index] => (XtraTabPage)List[index];
        public int Add(XtraTabPage page) => List.Add(page);
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) List.Add(p); }
        public int IndexOf(XtraTabPage page) => List.IndexOf(page);

        protected override void OnInsertComplete(int index, object value) => owner.PageAdded((XtraTabPage)value);
        protected override void OnRemoveComplete(int index, object value) => owner.PageRemoved((XtraTabPage)value);
    }

    /// <summary>Tab headers (hidden when ShowTabHeader is False) above the selected page, which fills the rest.</summary>
    public class XtraTabControl : Control, ISupportInitialize
    {
        private XtraTabPage selected;
        private DefaultBoolean showTabHeader = DefaultBoolean.Default;

        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
        }

        public XtraTabPageCollection TabPages { get; }
        public AppearanceObject Appearance { get; }
        /// <summary>
        /// LookAndFeel is created but never read here, and headers and borders are always painted
        /// with system colours. DevExpress's XtraTabControl paints itself with the skin or style
        /// chosen through LookAndFeel.
        /// </summary>
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        public DefaultBoolean ShowTabHeader { get => showTabHeader; set { showTabHeader = value; PerformLayout(); Invalidate(); } }

        private int HeaderHeight => showTabHeader == DefaultBoolean.False ? 0 : Font.Height + 8;

        public XtraTabPage SelectedTabPage
        {
            get => selected;
            set
            {
                if (selected == value) return;
                selected = value;
                foreach (XtraTabPage p in TabPages) p.Visible = p == selected;
                Invalidate();
            }
        }

        public int SelectedTabPageIndex
        {
            get => selected == null ? -1 : TabPages.IndexOf(selected);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; }
        }

        internal void PageAdded(XtraTabPage page)
        {
            if (!Controls.Contains(page)) Controls.Add(page);
            page.Visible = page == selected;
            if (selected == null) SelectedTabPage = page;
            PerformLayout();
            Invalidate();
        }

        internal void PageRemoved(XtraTabPage page)
        {
            Controls.Remove(page);
            if (selected == page) { selected = null; SelectedTabPageIndex = 0; }
            Invalidate();
        }

        public override Rectangle DisplayRectangle
        {
            get
            {
                int h = HeaderHeight;
                return new Rectangle(1, h + 1, Math.Max(0, ClientSize.Width - 2), Math.Max(0, ClientSize.Height - h - 2));
            }
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var r = DisplayRectangle;
            foreach (XtraTabPage p in TabPages) p.Bounds = r;
        }

        private Rectangle[] HeaderRects()
        {
            var rects = new Rectangle[TabPages.Count];
            int x = 2, h = HeaderHeight;
            for (int i = 0; i < rects.Length; i++)
            {
                int w = TextRenderer.MeasureText(TabPages[i].Text ?? "", Font).Width + 16;
                rects[i] = new Rectangle(x, 2, w, h - 2);
                x += w;
            }
            return rects;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var body = DisplayRectangle;
            g.DrawRectangle(SystemPens.ControlDark, body.X - 1, body.Y - 1, body.Width + 1, body.Height + 1);
            if (HeaderHeight == 0) return;
            var rects = HeaderRects();
            for (int i = 0; i < rects.Length; i++)
            {
                var r = rects[i];
                bool sel = TabPages[i] == selected;
                if (sel) r = new Rectangle(r.X, r.Y - 2, r.Width, r.Height + 3);
                g.FillRectangle(sel ? SystemBrushes.Window : SystemBrushes.Control, r);
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width, r.Height - (sel ? 1 : 0));
                TextRenderer.DrawText(g, TabPages[i].Text, Font, r, TabPages[i].Enabled ? ForeColor : SystemColors.GrayText,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (HeaderHeight == 0) return;
            var rects = HeaderRects();
            for (int i = 0; i < rects.Length; i++)
                if (rects[i].Contains(e.Location) && TabPages[i].Enabled) { SelectedTabPage = TabPages[i]; return; }
        }

        public void BeginInit() { }
        public void EndInit() { if (selected == null && TabPages.Count > 0) SelectedTabPage = TabPages[0]; }
    }
}
