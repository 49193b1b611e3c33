// Stand-in for the DevExpress XtraBars bar items (BarButtonItem, BarStaticItem, BarListItem) and the
// Ribbon (RibbonForm, RibbonControl, RibbonStatusBar, RibbonMiniToolbar), built on Windows Forms:
// linked items are shown as ToolStrip items, and a click raises the item's ItemClick.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    /// <summary>
    /// Each BarItem keeps the ToolStrip items made for its links, so setting its caption, glyph,
    /// tooltip or alignment updates all of them at once. Each BarLinkStrip rebuilds its items
    /// whenever a link is added to its collection, first dropping its old items from their
    /// BarItem's list. RibbonControl also rebuilds its strip in EndInit, putting the caption label
    /// ahead of the linked items.
    /// </summary>
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; private set; }
        public BarItemLink Link { get; private set; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    /// <summary>A command or text shown wherever it is linked (ribbon toolbar, status bar).</summary>
    public abstract class BarItem : Component
    {
        private string caption = "";
        private Image glyph;
        private SuperToolTip superTip;
        private BarItemLinkAlignment alignment;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();

        public int Id { get; set; }
        public string Name { get; set; } = "";
        public string Description { get; set; } = "";
        public BarItemPaintStyle PaintStyle { get; set; }
        public string Caption { get => caption; set { caption = value ?? ""; Refresh(); } }
        public Image Glyph { get => glyph; set { glyph = value; Refresh(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Refresh(); } }
        public BarItemLinkAlignment Alignment { get => alignment; set { alignment = value; Refresh(); } }

        public event ItemClickEventHandler ItemClick;

        /// <summary>Raises ItemClick as a user's click on the item does.</summary>
        public void PerformClick() { OnItemClick(null); }

        internal void OnItemClick(BarItemLink link) { ItemClick?.Invoke(this, new ItemClickEventArgs(this, link)); }

        /// <summary>Shows the current caption, glyph and tooltip on every place the item is linked.</summary>
        public void Refresh()
        {
            foreach (var v in Views) { Apply(v); v.Invalidate(); }
        }

        internal virtual void Apply(ToolStripItem v)
        {
            v.Text = caption;
            v.Image = glyph;
            v.ToolTipText = superTip != null ? superTip.ToString() : (Description ?? "");
            v.Alignment = alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
        }

        internal abstract ToolStripItem CreateViewCore(BarItemLink link);

        internal ToolStripItem CreateView(BarItemLink link)
        {
            var v = CreateViewCore(link);
            v.Tag = link;
            Apply(v);
            Views.Add(v);
            return v;
        }
    }

    public class BarButtonItem : BarItem
    {
        internal override ToolStripItem CreateViewCore(BarItemLink link)
        {
            var b = new ToolStripButton { DisplayStyle = ToolStripItemDisplayStyle.ImageAndText };
            b.Click += (s, e) => OnItemClick(link);
            return b;
        }
    }

    public class BarStaticItem : BarItem
    {
        public StringAlignment TextAlignment { get; set; } = StringAlignment.Center;
        internal override ToolStripItem CreateViewCore(BarItemLink link) => new ToolStripLabel();
        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            v.TextAlign = TextAlignment == StringAlignment.Near ? ContentAlignment.MiddleLeft
                : TextAlignment == StringAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
        }
    }

    public class BarListItemStrings : List<string>
    {
        public void AddRange(object[] items) { foreach (var o in items) Add(Convert.ToString(o)); }
    }

    /// <summary>A drop-down listing its Strings.</summary>
    public class BarListItem : BarItem
    {
        public BarListItemStrings Strings { get; } = new BarListItemStrings();
        internal override ToolStripItem CreateViewCore(BarItemLink link)
        {
            var d = new ToolStripDropDownButton();
            d.DropDownOpening += (s, e) =>
            {
                d.DropDownItems.Clear();
                foreach (var str in Strings) d.DropDownItems.Add(str);
            };
            return d;
        }
    }

    public class BarItemLink
    {
        internal BarItemLink(BarItem item) { Item = item; }
        public BarItem Item { get; private set; }
    }

    public class BarItemLinkCollection : ItemList<BarItemLink>
    {
        internal event EventHandler Changed;
        public BarItemLink Add(BarItem item)
        {
            var l = new BarItemLink(item);
            List.Add(l);
            Changed?.Invoke(this, EventArgs.Empty);
            return l;
        }
    }

    /// <summary>A ToolStrip that shows the items of a link collection.</summary>
    internal class BarLinkStrip : ToolStrip
    {
        private readonly BarItemLinkCollection links;
        internal ToolStripItem Lead;

        internal BarLinkStrip(BarItemLinkCollection links)
        {
            this.links = links;
            GripStyle = ToolStripGripStyle.Hidden;
            Dock = DockStyle.Fill;
            links.Changed += (s, e) => Rebuild();
        }

        internal void Rebuild()
        {
            foreach (ToolStripItem old in Items)
            {
                var link = old.Tag as BarItemLink;
                if (link != null) link.Item.Views.Remove(old);
            }
            Items.Clear();
            if (Lead != null) Items.Add(Lead);
            foreach (var link in links) Items.Add(link.Item.CreateView(link));
        }
    }
}

namespace DevExpress.XtraBars.Ribbon
{
    public enum RibbonControlStyle { Default, Office2007, Office2010, MacOffice, Office2013 }
    public enum RibbonControlColorScheme { Yellow, Blue, Orange, Green, Red, Purple, DarkBlue, Teal }
    public enum ShowPageHeadersMode { Default, Show, Hide, ShowOnMultiplePages }
    public enum RibbonQuickAccessToolbarLocation { Default, Above, Below, Hidden }

    public class RibbonQuickAccessToolbar
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public bool ShowCustomizeItem { get; set; } = true;
    }

    public class RibbonMiniToolbar : Component
    {
        public RibbonMiniToolbar() { }
        public RibbonMiniToolbar(IContainer container) { container?.Add(this); }
    }

    /// <summary>The top bar of a RibbonForm: the application caption and the toolbar's linked items.</summary>
    public class RibbonControl : Control, ISupportInitialize
    {
        private readonly BarLinkStrip strip;
        private readonly ToolStripLabel captionLabel = new ToolStripLabel();
        private RibbonStatusBar statusBar;

        public RibbonControl()
        {
            Dock = DockStyle.Top;
            Height = 49;
            captionLabel.Visible = false;
            strip = new BarLinkStrip(Toolbar.ItemLinks) { Lead = captionLabel };
            Controls.Add(strip);
            strip.Rebuild();
        }

        public List<BarItem> Items { get; } = new List<BarItem>();
        public BarButtonItem ExpandCollapseItem { get; } = new BarButtonItem();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public List<RibbonMiniToolbar> MiniToolbars { get; } = new List<RibbonMiniToolbar>();

        public string ApplicationCaption
        {
            get { return captionLabel.Text; }
            set { captionLabel.Text = value ?? ""; captionLabel.Visible = captionLabel.Text.Length > 0; }
        }
        public Image ApplicationIcon { get => captionLabel.Image; set { captionLabel.Image = value; } }

        public RibbonStatusBar StatusBar
        {
            get { return statusBar; }
            set { statusBar = value; if (value != null && value.Ribbon != this) value.Ribbon = this; }
        }

        /// <summary>
        /// In this stub these ribbon settings are only stored and never read, so they change
        /// nothing on screen, unlike DevExpress, where settings such as RibbonStyle and ColorScheme
        /// change how the ribbon is drawn.
        /// </summary>
        public bool AutoSizeItems { get; set; }
        public RibbonControlColorScheme ColorScheme { get; set; }
        public int MaxItemId { get; set; }
        public RibbonControlStyle RibbonStyle { get; set; }
        public DefaultBoolean ShowApplicationButton { get; set; }
        public bool ShowCategoryInCaption { get; set; } = true;
        public DefaultBoolean ShowExpandCollapseButton { get; set; }
        public ShowPageHeadersMode ShowPageHeadersMode { get; set; }
        public bool ShowToolbarCustomizeItem { get; set; } = true;
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            captionLabel.Font = Font;
        }

        public void BeginInit() { }
        public void EndInit() { strip.Rebuild(); }
    }

    /// <summary>The bottom bar of a RibbonForm, showing its linked items.</summary>
    public class RibbonStatusBar : Control
    {
        private RibbonControl ribbon;
        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            Height = 31;
            var strip = new BarLinkStrip(ItemLinks);
            Controls.Add(strip);
        }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonControl Ribbon
        {
            get { return ribbon; }
            set { ribbon = value; if (value != null && value.StatusBar != this) value.StatusBar = this; }
        }
    }

    /// <summary>A form carrying a ribbon at the top and a status bar at the bottom.</summary>
    public class RibbonForm : Form
    {
        public RibbonForm() { Appearance.Bind(this); }
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
        public DefaultBoolean AllowFormGlass { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }
}
