// Stand-in for DevExpress written for this project (plain WinForms underneath): DevExpress.XtraNavBar.
// A NavBarControl shows its groups as bold headers (a click folds the group) and their item links as
// buttons in a vertical ToolStrip; a click raises the item's LinkClicked.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraNavBar
{
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; }
    }

    public class OptionsNavPane
    {
        public int ExpandedWidth { get; set; }
    }

    public class NavBarControl : Control, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip
        {
            Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow,
        };
        int initCount;

        public NavBarControl()
        {
            Groups = new NavGroupCollection(this);
            Controls.Add(strip);
        }

        public NavGroupCollection Groups { get; }
        public NavItemCollection Items { get; } = new NavItemCollection();
        public NavBarGroup ActiveGroup { get; set; }
        public OptionsNavPane OptionsNavPane { get; } = new OptionsNavPane();

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; Render(); }

        internal void Render()
        {
            if (initCount > 0) return;
            strip.SuspendLayout();
            strip.Items.Clear();
            foreach (var group in Groups)
            {
                var g = group;
                var header = new ToolStripButton(g.Caption ?? "") { Font = new Font(strip.Font, FontStyle.Bold), TextAlign = ContentAlignment.MiddleLeft };
                header.Click += (s, e) => g.Expanded = !g.Expanded;
                strip.Items.Add(header);
                if (!g.Expanded) continue;
                foreach (var link in g.ItemLinks) strip.Items.Add(link.CreateView());
            }
            strip.ResumeLayout();
        }
    }

    public class NavGroupCollection : Collection<NavBarGroup>
    {
        readonly NavBarControl owner;
        internal NavGroupCollection(NavBarControl owner) { this.owner = owner; }
        public void AddRange(NavBarGroup[] groups) { foreach (var g in groups) Add(g); }
        protected override void InsertItem(int index, NavBarGroup item) { base.InsertItem(index, item); item.navBar = owner; owner.Render(); }
        protected override void RemoveItem(int index) { this[index].navBar = null; base.RemoveItem(index); owner.Render(); }
    }

    public class NavItemCollection : Collection<NavBarItem>
    {
        public void AddRange(NavBarItem[] items) { foreach (var i in items) Add(i); }
    }

    public class NavBarGroup : Component
    {
        internal NavBarControl navBar;
        string caption = "";
        bool expanded;

        public NavBarGroup() { ItemLinks = new NavLinkCollection(this); }

        public string Caption { get => caption; set { caption = value; navBar?.Render(); } }
        /// <summary>True shows the group's item links.</summary>
        public bool Expanded { get => expanded; set { expanded = value; navBar?.Render(); } }
        public string Name { get; set; } = "";
        public NavLinkCollection ItemLinks { get; }
        internal void Changed() => navBar?.Render();
    }

    public class NavLinkCollection : Collection<NavBarItemLink>
    {
        readonly NavBarGroup group;
        internal NavLinkCollection(NavBarGroup group) { this.group = group; }
        public NavBarItemLink Add(NavBarItem item) { var l = new NavBarItemLink(item); Add(l); return l; }
        public void AddRange(NavBarItemLink[] links) { foreach (var l in links) Add(l); }
        protected override void InsertItem(int index, NavBarItemLink item) { base.InsertItem(index, item); item.group = group; group.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); group.Changed(); }
    }

    [DefaultEvent("LinkClicked")]
    public class NavBarItem : Component
    {
        string caption = "";
        internal readonly System.Collections.Generic.List<NavBarItemLink> links = new System.Collections.Generic.List<NavBarItemLink>();

        /// <summary>Shown on every link; a change shows at once.</summary>
        public string Caption { get => caption; set { caption = value; foreach (var l in links) if (l.view != null) l.view.Text = value ?? ""; } }
        public string Name { get; set; } = "";

        public event NavBarLinkEventHandler LinkClicked;

        internal void OnLinkClicked(NavBarItemLink link) => LinkClicked?.Invoke(this, new NavBarLinkEventArgs(link));
    }

    public class NavBarItemLink
    {
        internal NavBarGroup group;
        internal ToolStripButton view;

        public NavBarItemLink(NavBarItem item) { Item = item; item.links.Add(this); }

        public NavBarItem Item { get; }

        /// <summary>Raises the item's LinkClicked as a click on this link does.</summary>
        public void PerformClick() => Item.OnLinkClicked(this);

        internal ToolStripItem CreateView()
        {
            view = new ToolStripButton(Item.Caption ?? "") { TextAlign = ContentAlignment.MiddleLeft, Padding = new Padding(12, 0, 0, 0) };
            view.Click += (s, e) => PerformClick();
            return view;
        }
    }
}
