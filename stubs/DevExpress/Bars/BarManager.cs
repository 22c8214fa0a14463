// Stand-in for DevExpress written for this project (plain WinForms underneath): BarManager and its
// bars. Each Bar shows as a ToolStrip inside the manager's BarDockControl of the bar's side (or docked
// on the Form when there is none); clicks raise ItemClick. Cosmetic members only store their values.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public class BarManager : Component, ISupportInitialize, IDXMenuManager, IBarItemOwner
    {
        Control form;
        int initCount;

        public BarManager() { Bars = new Bars(this); Items = new BarItems(this); DockControls = new BarDockControls(this); }
        public BarManager(IContainer container) : this() { container?.Add(this); }

        /// <summary>The form the bars are shown on.</summary>
        public Control Form
        {
            get => form;
            set
            {
                if (form is Form old) old.Load -= FormLoad;
                form = value;
                if (form is Form f) f.Load += FormLoad;
                Build();
            }
        }

        public Bars Bars { get; }
        public BarItems Items { get; }
        public BarDockControls DockControls { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        /// <summary>
        /// StatusBar and MainMenu are only stored here. A bar's placement comes from its DockStyle
        /// alone.
        /// </summary>
        public Bar StatusBar { get; set; }
        public Bar MainMenu { get; set; }
        public int MaxItemId { get; set; }

        public event ItemClickEventHandler ItemClick;
        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0) initCount--; Build(); }

        void FormLoad(object sender, EventArgs e) => Build();

        /// <summary>Puts every bar's strip into the dock control of its side and sizes those controls.</summary>
        internal void Build()
        {
            if (initCount > 0 || form == null) return;
            foreach (var bar in Bars)
            {
                var strip = bar.Strip;
                DockStyle side = bar.Side;
                Control host = FindDockControl(side) ?? form;
                strip.Dock = side;
                strip.LayoutStyle = side == DockStyle.Left || side == DockStyle.Right
                    ? ToolStripLayoutStyle.VerticalStackWithOverflow : ToolStripLayoutStyle.HorizontalStackWithOverflow;
                strip.Visible = bar.Visible;
                if (strip.Parent != host)
                {
                    host.Controls.Add(strip);
                    // WinForms docks the last child first: on the form the strip goes outermost,
                    // in a dock control each later bar goes inside the ones before it.
                    if (host == form) strip.SendToBack(); else strip.BringToFront();
                }
            }
            foreach (var dc in DockControls) dc.FitToBars();
        }

        BarDockControl FindDockControl(DockStyle side)
        {
            foreach (var dc in DockControls) if (dc.Dock == side) return dc;
            if (form != null)
                foreach (Control c in form.Controls)
                    if (c is BarDockControl dc && dc.Dock == side && dc.Manager == this) return dc;
            return null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && form is Form f) f.Load -= FormLoad;
            base.Dispose(disposing);
        }
    }

    public class Bars : List<Bar>
    {
        readonly BarManager manager;
        internal Bars(BarManager manager) { this.manager = manager; }
        public new void Add(Bar bar) { base.Add(bar); bar.manager = manager; manager.Build(); }
        public new void AddRange(IEnumerable<Bar> bars) { foreach (var b in bars) { base.Add(b); b.manager = manager; } manager.Build(); }
    }

    /// <summary>The items of a BarManager or a RibbonControl; that owner raises their ItemClick too.</summary>
    public class BarItems : List<BarItem>
    {
        readonly IBarItemOwner owner;
        internal BarItems(IBarItemOwner owner) { this.owner = owner; }
        public new void Add(BarItem item) { base.Add(item); item.owner = owner; }
        public new void AddRange(IEnumerable<BarItem> items) { foreach (var i in items) Add(i); }
    }

    public class BarDockControls : List<BarDockControl>
    {
        readonly BarManager manager;
        internal BarDockControls(BarManager manager) { this.manager = manager; }
        public new void Add(BarDockControl dc) { base.Add(dc); if (dc.Manager == null) dc.Manager = manager; }
    }

    /// <summary>The strip along one side of the form where a manager's bars sit.</summary>
    [ToolboxItem(false)]
    public class BarDockControl : Control
    {
        public BarManager Manager { get; set; }

        /// <summary>Takes the height (width on the sides) of the bars it holds; none = 0.</summary>
        internal void FitToBars()
        {
            bool vertical = Dock == DockStyle.Left || Dock == DockStyle.Right;
            int size = 0;
            foreach (Control c in Controls)
                if (c is ToolStrip ts && ts.Tag is Bar bar && bar.Visible)
                    size += vertical ? ts.GetPreferredSize(Size.Empty).Width : ts.GetPreferredSize(Size.Empty).Height;
            if (vertical) Width = size; else Height = size;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            e.Control.SizeChanged += (s, a) => FitToBars();
        }
    }

    public class BarOptions
    {
        /// <summary>
        /// These options are stored but have no effect on the ToolStrip.
        /// </summary>
        public bool UseWholeRow { get; set; }
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DrawDragBorder { get; set; } = true;
        public bool MultiLine { get; set; }
    }

    /// <summary>A toolbar of a BarManager; its links come from LinksPersistInfo (or ItemLinks/AddItem).</summary>
    public class Bar : IBarLinksHolder
    {
        internal BarManager manager;
        ToolStrip strip;
        BarDockStyle dockStyle = BarDockStyle.Top;
        bool visible = true;

        public Bar() { ItemLinks = new BarItemLinkCollection(this); LinksPersistInfo = new LinksInfo(this); }

        public string BarName { get; set; } = "";
        public string Text { get; set; } = "";
        public BarDockStyle DockStyle { get => dockStyle; set { dockStyle = value; manager?.Build(); } }
        /// <summary>
        /// CanDockStyle is only stored. The ToolStrips cannot be dragged to another side here,
        /// unlike DevExpress bars.
        /// </summary>
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        /// <summary>
        /// DockCol and DockRow are ignored here. Bars sharing a side are stacked in the order they
        /// were added to Bars, whereas DevExpress places them by row and column.
        /// </summary>
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public bool Visible { get => visible; set { visible = value; manager?.Build(); } }
        public BarOptions OptionsBar { get; } = new BarOptions();
        public LinksInfo LinksPersistInfo { get; }
        public BarItemLinkCollection ItemLinks { get; }
        public BarManager Manager => manager;

        IBarItemOwner IBarLinksHolder.Owner => manager;
        bool IBarLinksHolder.LinksEnabled => visible;
        void IBarLinksHolder.LinksChanged() { if (strip != null) { strip.Items.Clear(); ItemLinks.Render(strip.Items); } }

        internal DockStyle Side =>
            dockStyle == BarDockStyle.Bottom ? System.Windows.Forms.DockStyle.Bottom :
            dockStyle == BarDockStyle.Left ? System.Windows.Forms.DockStyle.Left :
            dockStyle == BarDockStyle.Right ? System.Windows.Forms.DockStyle.Right : System.Windows.Forms.DockStyle.Top;

        internal ToolStrip Strip
        {
            get
            {
                if (strip == null)
                {
                    strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Name = BarName, Text = Text, Tag = this };
                    ItemLinks.Render(strip.Items);
                }
                return strip;
            }
        }
    }

    /// <summary>How the designer lists a bar's links: item, group start, width of an editor.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string keyTip, bool beginGroup, bool visible, bool mostRecentlyUsed, int width)
        {
            UserDefine = userDefine; Item = item; KeyTip = keyTip; BeginGroup = beginGroup; Visible = visible; MostRecentlyUsed = mostRecentlyUsed; Width = width;
        }

        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
        public BarLinkUserDefines UserDefine { get; set; }
        public string KeyTip { get; set; }
        public bool Visible { get; set; } = true;
        public bool MostRecentlyUsed { get; set; } = true;
        public int Width { get; set; }
    }

    /// <summary>A bar's LinksPersistInfo: each entry added becomes a link of the bar.</summary>
    public class LinksInfo : List<LinkPersistInfo>
    {
        readonly Bar bar;
        internal LinksInfo(Bar bar) { this.bar = bar; }

        public new void Add(LinkPersistInfo info)
        {
            base.Add(info);
            if (info.Item == null) return;
            var link = bar.ItemLinks.Add(info.Item, info.BeginGroup);
            link.Width = info.Width;
            if (!info.Visible) link.Visible = false;
        }

        public new void AddRange(IEnumerable<LinkPersistInfo> infos) { foreach (var i in infos) Add(i); }
    }

    /// <summary>A context menu of item links; ShowPopup opens it as a ContextMenuStrip.</summary>
    public class PopupMenu : Component, IBarLinksHolder, ISupportInitialize
    {
        public PopupMenu() { ItemLinks = new BarItemLinkCollection(this); }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }

        public BarItemLinkCollection ItemLinks { get; }
        public BarManager Manager { get; set; }
        public Ribbon.RibbonControl Ribbon { get; set; }
        public string Name { get; set; } = "";

        /// <summary>
        /// A ribbon, when set, takes precedence over the manager as the owner that raises
        /// ItemClick.
        /// </summary>
        IBarItemOwner IBarLinksHolder.Owner => (IBarItemOwner)Ribbon ?? Manager;
        bool IBarLinksHolder.LinksEnabled => true;
        void IBarLinksHolder.LinksChanged() { }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// Each call builds a new ContextMenuStrip from the current links.
        /// </summary>
        public void ShowPopup(Point screenPoint)
        {
            var menu = new ContextMenuStrip();
            ItemLinks.Render(menu.Items);
            menu.Show(screenPoint);
        }
    }
}
