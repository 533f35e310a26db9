// Stand-in for DevExpress WinForms: DevExpress.XtraBars, as used for a grid's context menu (a ContextMenuStrip).
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars
{
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarLinkUserDefines { None, Caption, Glyph, PaintStyle, Width }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class BarItem : Component
    {
        public string Caption { get; set; } = "";
        public int Id { get; set; }
        public string Name { get; set; } = "";
        public event ItemClickEventHandler ItemClick;
        public void PerformClick() => ItemClick?.Invoke(this, new ItemClickEventArgs(this));
    }

    public class BarButtonItem : BarItem { }

    public class BarItemCollection : CollectionBase
    {
        public BarItem this[int index] => (BarItem)List[index];
        public void AddRange(BarItem[] items) { foreach (var i in items) List.Add(i); }
    }

    /// <summary>An edge of the form where bars dock; here always empty (no toolbars are used).</summary>
    public class BarDockControl : Control
    {
        public BarDockControl() { TabStop = false; }
    }

    public class BarDockControlCollection : CollectionBase
    {
        public BarDockControl this[int index] => (BarDockControl)List[index];
        public void Add(BarDockControl c) => List.Add(c);
    }

    public class BarManager : Component, ISupportInitialize
    {
        public BarManager() { }
        public BarManager(IContainer container) { container?.Add(this); }

        public BarDockControlCollection DockControls { get; } = new BarDockControlCollection();
        public Control Form { get; set; }
        public BarItemCollection Items { get; } = new BarItemCollection();
        public int MaxItemId { get; set; }

        /// <summary>
        /// Empty, as is EndInit: unlike DevExpress, this manager builds no bars or dock controls,
        /// and Form is only stored.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarLinkUserDefines userDefines, BarItem item, BarItemPaintStyle paintStyle)
        {
            UserDefines = userDefines; Item = item; PaintStyle = paintStyle;
        }
        public BarLinkUserDefines UserDefines { get; }
        public BarItem Item { get; }
        public BarItemPaintStyle PaintStyle { get; }
    }

    public class LinksInfo : CollectionBase
    {
        public LinkPersistInfo this[int index] => (LinkPersistInfo)List[index];
        public void AddRange(LinkPersistInfo[] links) { foreach (var l in links) List.Add(l); }
    }

    /// <summary>A context menu of its links' items; a click raises the item's ItemClick.</summary>
    public class PopupMenu : Component, ISupportInitialize
    {
        private ContextMenuStrip strip;

        public PopupMenu() { }
        public PopupMenu(IContainer container) { container?.Add(this); }

        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarManager Manager { get; set; }
        public string Name { get; set; } = "";

        /// <summary>
        /// The manager argument and each link's paint style and user defines are ignored: every
        /// item becomes a plain text entry with its caption, without the glyphs DevExpress can
        /// show.
        /// </summary>
        public void ShowPopup(BarManager manager, Point p)
        {
            strip?.Dispose();
            strip = new ContextMenuStrip();
            foreach (LinkPersistInfo link in LinksPersistInfo)
            {
                var item = link.Item;
                if (item == null) continue;
                var mi = new ToolStripMenuItem(item.Caption);
                mi.Click += (s, e) => item.PerformClick();
                strip.Items.Add(mi);
            }
            strip.Show(p);
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing) strip?.Dispose();
            base.Dispose(disposing);
        }
    }
}
