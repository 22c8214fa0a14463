// Stand-in for DevExpress written for this project (plain WinForms underneath): the ribbon of
// DevExpress.XtraBars.Ribbon. A RibbonControl is a strip of page tabs over a ToolStrip showing the
// selected page's groups; a RibbonStatusBar is a ToolStrip along the bottom. Clicks raise ItemClick on
// the item and on the RibbonControl. Cosmetic members only store their values.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Ribbon
{
    /// <summary>A form with a ribbon; can be an MDI container. On load the ribbon, the document tabs
    /// and the status bar are docked outermost so the MDI area takes what is left.</summary>
    public class RibbonForm : XtraForm
    {
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }

        protected override void OnLoad(EventArgs e)
        {
            SendAllToBack<Docking2010.DocumentTabStrip>();
            SendAllToBack<RibbonControl>();
            SendAllToBack<RibbonStatusBar>();
            base.OnLoad(e);
        }

        void SendAllToBack<T>() where T : Control
        {
            var all = new Control[Controls.Count];
            Controls.CopyTo(all, 0);
            foreach (var c in all) if (c is T) c.SendToBack();
        }
    }

    [DefaultEvent("ItemClick")]
    public class RibbonControl : Control, ISupportInitialize, IBarItemOwner
    {
        readonly ToolStrip tabs = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Top };
        readonly ToolStrip body = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Top, ImageScalingSize = new Size(24, 24) };
        RibbonPage selectedPage;
        RibbonStatusBar statusBar;
        int initCount;

        public RibbonControl()
        {
            Dock = DockStyle.Top;
            Pages = new RibbonPageCollection(this);
            Items = new BarItems(this);
            Controls.Add(body);
            Controls.Add(tabs);
            tabs.SizeChanged += (s, e) => FitHeight();
            body.SizeChanged += (s, e) => FitHeight();
            FitHeight();
        }

        public RibbonPageCollection Pages { get; }
        public BarItems Items { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public int MaxItemId { get; set; }
        public object ApplicationButtonDropDownControl { get; set; }

        public RibbonStatusBar StatusBar
        {
            get => statusBar;
            set { statusBar = value; if (value != null && value.Ribbon == null) value.Ribbon = this; }
        }

        /// <summary>The page whose groups are shown; a hidden or missing page gives way to the first visible one.</summary>
        public RibbonPage SelectedPage
        {
            get => selectedPage;
            set { selectedPage = value; Render(); }
        }

        public event ItemClickEventHandler ItemClick;
        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; Render(); }

        /// <summary>Shows the page tabs and the selected page's groups again.</summary>
        internal void Render()
        {
            if (initCount > 0) return;
            if (selectedPage == null || !selectedPage.Visible || !Pages.Contains(selectedPage))
            {
                selectedPage = null;
                foreach (var p in Pages) if (p.Visible) { selectedPage = p; break; }
            }
            tabs.SuspendLayout();
            tabs.Items.Clear();
            foreach (var page in Pages)
            {
                var p = page;
                var b = new ToolStripButton(p.Text ?? "") { Checked = p == selectedPage, Available = p.Visible, Font = new Font(tabs.Font, FontStyle.Bold) };
                b.Click += (s, e) => SelectedPage = p;
                tabs.Items.Add(b);
            }
            tabs.ResumeLayout();
            body.SuspendLayout();
            body.Items.Clear();
            if (selectedPage != null)
                foreach (var g in selectedPage.Groups)
                {
                    if (!g.Visible) continue;
                    if (body.Items.Count > 0) body.Items.Add(new ToolStripSeparator());
                    body.Items.Add(new ToolStripLabel(g.Text ?? "") { ForeColor = Color.SteelBlue });
                    int first = body.Items.Count;
                    g.ItemLinks.Render(body.Items);
                    for (int i = first; i < body.Items.Count; i++)
                        if (body.Items[i] is ToolStripButton tb) tb.TextImageRelation = TextImageRelation.ImageAboveText;
                }
            body.ResumeLayout();
            FitHeight();
        }

        void FitHeight() => Height = tabs.GetPreferredSize(Size.Empty).Height + body.GetPreferredSize(Size.Empty).Height;

        internal void PageChanged(RibbonPage page) => Render();
    }

    public class RibbonPageCollection : Collection<RibbonPage>
    {
        readonly RibbonControl ribbon;
        internal RibbonPageCollection(RibbonControl ribbon) { this.ribbon = ribbon; }
        public void AddRange(RibbonPage[] pages) { foreach (var p in pages) Add(p); }
        protected override void InsertItem(int index, RibbonPage item) { base.InsertItem(index, item); item.ribbon = ribbon; ribbon.Render(); }
        protected override void RemoveItem(int index) { this[index].ribbon = null; base.RemoveItem(index); ribbon.Render(); }
    }

    /// <summary>A tab of the ribbon. Visible hides the tab.</summary>
    public class RibbonPage : Component
    {
        internal RibbonControl ribbon;
        string text = "";
        bool visible = true;

        public RibbonPage() { Groups = new RibbonPageGroupCollection(this); }

        public string Text { get => text; set { text = value; ribbon?.PageChanged(this); } }
        public string Name { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; ribbon?.PageChanged(this); } }
        public RibbonPageGroupCollection Groups { get; }

        /// <summary>Shows the groups again when this page is the one on screen.</summary>
        internal void GroupsChanged() { if (ribbon != null && ribbon.SelectedPage == this) ribbon.Render(); }
    }

    public class RibbonPageGroupCollection : Collection<RibbonPageGroup>
    {
        readonly RibbonPage page;
        internal RibbonPageGroupCollection(RibbonPage page) { this.page = page; }
        public void AddRange(RibbonPageGroup[] groups) { foreach (var g in groups) Add(g); }
        protected override void InsertItem(int index, RibbonPageGroup item) { base.InsertItem(index, item); item.page = page; page.GroupsChanged(); }
        protected override void RemoveItem(int index) { this[index].page = null; base.RemoveItem(index); page.GroupsChanged(); }
    }

    /// <summary>A group of item links on a ribbon page.</summary>
    public class RibbonPageGroup : Component, IBarLinksHolder
    {
        internal RibbonPage page;
        string text = "";
        bool visible = true;

        public RibbonPageGroup() { ItemLinks = new BarItemLinkCollection(this); }

        public string Text { get => text; set { text = value; page?.GroupsChanged(); } }
        public string Name { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; page?.GroupsChanged(); } }
        public bool ShowCaptionButton { get; set; } = true;
        public BarItemLinkCollection ItemLinks { get; }

        IBarItemOwner IBarLinksHolder.Owner => page?.ribbon;
        bool IBarLinksHolder.LinksEnabled => visible && page != null && page.Visible && (page.ribbon?.Enabled ?? true);
        void IBarLinksHolder.LinksChanged() => page?.GroupsChanged();
    }

    /// <summary>The status bar under a ribbon form: its item links in a ToolStrip along the bottom.</summary>
    public class RibbonStatusBar : Control, IBarLinksHolder
    {
        readonly ToolStrip strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Fill, CanOverflow = true };

        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            ItemLinks = new BarItemLinkCollection(this);
            Controls.Add(strip);
            Height = strip.GetPreferredSize(Size.Empty).Height;
        }

        public BarItemLinkCollection ItemLinks { get; }
        public RibbonControl Ribbon { get; set; }

        IBarItemOwner IBarLinksHolder.Owner => Ribbon;
        bool IBarLinksHolder.LinksEnabled => Enabled;

        void IBarLinksHolder.LinksChanged()
        {
            strip.SuspendLayout();
            strip.Items.Clear();
            ItemLinks.Render(strip.Items);
            strip.ResumeLayout();
            Height = strip.GetPreferredSize(Size.Empty).Height;
        }
    }

    /// <summary>The menu behind the ribbon's application button (kept; not shown).</summary>
    public class ApplicationMenu : PopupMenu
    {
        public ApplicationMenu() { }
        public ApplicationMenu(IContainer container) : base(container) { }
    }
}

namespace DevExpress.XtraBars.Commands
{
    /// <summary>A gallery drop-down of the ribbon (kept; not shown).</summary>
    public class CommandBarGalleryDropDown : PopupMenu
    {
        public CommandBarGalleryDropDown() { }
        public CommandBarGalleryDropDown(IContainer container) : base(container) { }
    }
}
