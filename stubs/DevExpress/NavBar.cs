// Stand-in for the DevExpress XtraNavBar NavBarControl (groups, items, links, control-container groups),
// built on Windows Forms: a navigation pane with one button per group at the bottom and the active
// group's links (or its hosted controls) above; clicking raises LinkClicked / ActiveGroupChanged.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraNavBar
{
    public enum NavBarDragDrop { Default, None, AllowDrag, AllowDrop, AllowOutsideDrop }
    public enum NavBarViewKind { Default, ExplorerBar, SideBar, NavigationPane }
    public enum NavBarGroupStyle { Default, LargeIconsText, SmallIconsText, LargeIconsList, SmallIconsList, ControlContainer }

    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; private set; }
    }
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public class NavBarGroupEventArgs : EventArgs
    {
        public NavBarGroupEventArgs(NavBarGroup group) { Group = group; }
        public NavBarGroup Group { get; private set; }
    }
    public delegate void NavBarGroupEventHandler(object sender, NavBarGroupEventArgs e);

    /// <summary>A command shown as a link in the groups that link it.</summary>
    public class NavBarItem
    {
        private string caption = "";
        private bool visible = true;
        internal NavBarControl NavBar;
        internal readonly List<NavBarItemLink> Links = new List<NavBarItemLink>();

        public string Caption { get => caption; set { caption = value ?? ""; NavBar?.Rebuild(); } }
        public string Name { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; NavBar?.Rebuild(); } }
        public Image LargeImage { get; set; }
        public Image SmallImage { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        public event NavBarLinkEventHandler LinkClicked;

        internal void OnLinkClicked(NavBarLinkEventArgs e) { LinkClicked?.Invoke(this, e); }

        /// <summary>Clicks the item's link (the one in the active group if any) as the user does.</summary>
        public void PerformClick()
        {
            NavBarItemLink link = null;
            foreach (var l in Links) if (link == null || (NavBar != null && l.Group == NavBar.ActiveGroup)) link = l;
            if (link == null) link = new NavBarItemLink(this);
            if (NavBar != null) NavBar.OnLinkClicked(link);
            else OnLinkClicked(new NavBarLinkEventArgs(link));
        }
    }

    public class NavBarItemLink
    {
        public NavBarItemLink(NavBarItem item) { Item = item; }
        public NavBarItem Item { get; private set; }
        public NavBarGroup Group { get; internal set; }
        public string ItemName => Item.Name;
        public string Caption => Item.Caption;
    }

    public class NavBarItemLinkCollection : ItemList<NavBarItemLink>
    {
        private readonly NavBarGroup group;
        internal NavBarItemLinkCollection(NavBarGroup group) { this.group = group; }
        public NavBarItemLink Add(NavBarItem item) { var l = new NavBarItemLink(item); AddRange(new[] { l }); return l; }
        public void AddRange(NavBarItemLink[] items)
        {
            foreach (var l in items) { l.Group = group; l.Item.Links.Add(l); List.Add(l); }
            group.NavBar?.Rebuild();
        }
    }

    public class NavBarGroup
    {
        private string caption = "";
        internal NavBarControl NavBar;
        public NavBarGroup() { ItemLinks = new NavBarItemLinkCollection(this); }
        public string Caption { get => caption; set { caption = value ?? ""; NavBar?.Rebuild(); } }
        public string Name { get; set; } = "";
        public NavBarGroupControlContainer ControlContainer { get; set; }
        /// <summary>
        /// Expanded, DragDropFlags and every GroupStyle but ControlContainer are only stored in
        /// this stub. DevExpress uses them to lay out the group and to allow dragging links.
        /// </summary>
        public bool Expanded { get; set; }
        public NavBarGroupStyle GroupStyle { get; set; }
        public NavBarDragDrop DragDropFlags { get; set; }
        public NavBarItemLinkCollection ItemLinks { get; private set; }
        public Image SmallImage { get; set; }
    }

    /// <summary>Hosts the controls of a ControlContainer group; shown while that group is active.</summary>
    public class NavBarGroupControlContainer : Panel { }

    public class NavBarCollection<T> : ItemList<T> where T : class
    {
        private readonly NavBarControl owner;
        internal NavBarCollection(NavBarControl owner) { this.owner = owner; }
        public void Add(T item) { List.Add(item); owner.Rebuild(); }
        public void AddRange(T[] items) { List.AddRange(items); owner.Rebuild(); }
    }

    public class OptionsNavPane
    {
        public int ExpandedWidth { get; set; }
    }

    public class NavBarControl : Control, ISupportInitialize
    {
        private readonly Label header = new Label { Dock = DockStyle.Top, Height = 24, TextAlign = ContentAlignment.MiddleLeft };
        private readonly Panel groupButtons = new Panel { Dock = DockStyle.Bottom, Height = 0 };
        private readonly FlowLayoutPanel linksPanel = new FlowLayoutPanel
        { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoScroll = true };
        private NavBarGroup active;
        private bool initializing;

        public NavBarControl()
        {
            Groups = new NavBarCollection<NavBarGroup>(this);
            Items = new NavBarCollection<NavBarItem>(this);
            header.Font = new Font(header.Font, FontStyle.Bold);
            Controls.Add(linksPanel);
            Controls.Add(groupButtons);
            Controls.Add(header);
        }

        public NavBarCollection<NavBarGroup> Groups { get; private set; }
        public NavBarCollection<NavBarItem> Items { get; private set; }
        /// <summary>
        /// Never read in this stub, so links cannot be dragged or dropped as DevExpress allows.
        /// </summary>
        public NavBarDragDrop DragDropFlags { get; set; }
        /// <summary>
        /// LookAndFeel and OptionsNavPane.ExpandedWidth change neither drawing nor size in this
        /// stub, while DevExpress applies the skin and the pane width.
        /// </summary>
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public OptionsNavPane OptionsNavPane { get; } = new OptionsNavPane();
        /// <summary>
        /// PaintStyleKind is ignored here. This stub always draws one pane with group buttons at
        /// the bottom, while DevExpress switches between its Explorer Bar, Side Bar and Navigation
        /// Pane views.
        /// </summary>
        public NavBarViewKind PaintStyleKind { get; set; }

        public event NavBarLinkEventHandler LinkClicked;
        public event NavBarGroupEventHandler ActiveGroupChanged;

        /// <summary>The group shown; setting another group raises ActiveGroupChanged (not between BeginInit and EndInit).</summary>
        public NavBarGroup ActiveGroup
        {
            get => active;
            set
            {
                if (active == value) return;
                active = value;
                Rebuild();
                if (!initializing) ActiveGroupChanged?.Invoke(this, new NavBarGroupEventArgs(value));
            }
        }

        internal void OnLinkClicked(NavBarItemLink link)
        {
            var e = new NavBarLinkEventArgs(link);
            link.Item.OnLinkClicked(e);
            LinkClicked?.Invoke(this, e);
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Rebuild(); }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is NavBarGroupControlContainer)
            {
                e.Control.Dock = DockStyle.Fill;
                Controls.SetChildIndex(e.Control, 0);
                Rebuild();
            }
        }

        // Groups, items and linked items learn their owner here.
        private void Adopt()
        {
            foreach (var i in Items) i.NavBar = this;
            foreach (var g in Groups)
            {
                g.NavBar = this;
                foreach (var l in g.ItemLinks) l.Item.NavBar = this;
            }
            if (active == null && Groups.Count > 0) active = Groups[0];
        }

        internal void Rebuild()
        {
            if (initializing) return;
            Adopt();
            SuspendLayout();
            header.Text = active != null ? active.Caption : "";
            foreach (Control old in groupButtons.Controls.Cast<Control>().Concat(linksPanel.Controls.Cast<Control>()).ToList()) old.Dispose();
            for (int i = Groups.Count - 1; i >= 0; i--)
            {
                var g = Groups[i];
                var b = new Button { Text = g.Caption, Image = g.SmallImage, Dock = DockStyle.Top, Height = 28,
                    TextImageRelation = TextImageRelation.ImageBeforeText, TextAlign = ContentAlignment.MiddleLeft,
                    ImageAlign = ContentAlignment.MiddleLeft, FlatStyle = FlatStyle.Flat };
                if (g == active) b.Font = header.Font;
                b.Click += (s, e) => ActiveGroup = g;
                groupButtons.Controls.Add(b);
            }
            groupButtons.Height = 28 * Groups.Count;
            bool hosted = false;
            foreach (Control c in Controls)
            {
                if (!(c is NavBarGroupControlContainer)) continue;
                bool show = active != null && active.GroupStyle == NavBarGroupStyle.ControlContainer && active.ControlContainer == c;
                c.Visible = show;
                hosted |= show;
            }
            linksPanel.Visible = !hosted;
            if (!hosted && active != null)
            {
                foreach (var link in active.ItemLinks)
                {
                    if (!link.Item.Visible) continue;
                    var l = link;
                    // The small image is taken whenever it is set, with the large one only as a
                    // fallback. DevExpress instead chooses between them by the group's GroupStyle.
                    var b = new Button { Text = l.Caption, Image = l.Item.SmallImage ?? l.Item.LargeImage, AutoSize = true,
                        TextImageRelation = TextImageRelation.ImageBeforeText, FlatStyle = FlatStyle.Flat, TextAlign = ContentAlignment.MiddleLeft };
                    b.FlatAppearance.BorderSize = 0;
                    b.Click += (s, e) => OnLinkClicked(l);
                    linksPanel.Controls.Add(b);
                }
            }
            ResumeLayout(true);
        }
    }
}
