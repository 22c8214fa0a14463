// Stand-in for DevExpress written for this project (plain WinForms underneath): the document manager
// of DevExpress.XtraBars.Docking2010. Its MdiParent becomes an MDI container; the MDI children stay
// ordinary MDI children, and a TabbedView adds a strip with one tab per open child.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking2010
{
    public class DocumentManager : Component, ISupportInitialize
    {
        Form mdiParent;
        DocumentTabStrip tabs;

        public DocumentManager() { }
        public DocumentManager(IContainer container) { container?.Add(this); }

        public Form MdiParent
        {
            get => mdiParent;
            set
            {
                mdiParent = value;
                if (value == null) return;
                value.IsMdiContainer = true;
                if (tabs == null) { tabs = new DocumentTabStrip(); value.MdiChildActivate += (s, e) => tabs.ShowChildren(mdiParent); }
                value.Controls.Add(tabs);
                tabs.SendToBack();
                tabs.ShowChildren(value);
            }
        }

        public Views.BaseView View { get; set; }
        public List<Views.BaseView> ViewCollection { get; } = new List<Views.BaseView>();

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The tabs of the open MDI children; a click activates that child.</summary>
    [ToolboxItem(false)]
    public class DocumentTabStrip : ToolStrip
    {
        readonly HashSet<Form> watched = new HashSet<Form>();

        public DocumentTabStrip() { Dock = DockStyle.Top; GripStyle = ToolStripGripStyle.Hidden; Visible = false; }

        internal void ShowChildren(Form parent)
        {
            Items.Clear();
            foreach (var child in parent.MdiChildren)
            {
                if (child.IsDisposed || !child.Visible) continue;
                var f = child;
                if (watched.Add(f)) f.FormClosed += (s, e) => { watched.Remove(f); BeginInvokeShow(parent); };
                var b = new ToolStripButton(f.Text) { Checked = f == parent.ActiveMdiChild };
                b.Click += (s, e) => f.Activate();
                Items.Add(b);
            }
            Visible = Items.Count > 0;
        }

        void BeginInvokeShow(Form parent)
        {
            if (IsHandleCreated) BeginInvoke((Action)(() => ShowChildren(parent)));
        }
    }
}

namespace DevExpress.XtraBars.Docking2010.Views
{
    public abstract class BaseView : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraBars.Docking2010.Views.Tabbed
{
    public class TabbedView : BaseView
    {
        public TabbedView() { }
        public TabbedView(IContainer container) { container?.Add(this); }
    }
}
