// Stand-in for DevExpress written for this project: DevExpress.XtraTab on the WinForms TabControl.
// TabPages.AddRange/Remove and SelectedTabPage work on the real pages; header settings only store their values.
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraTab
{
    public enum TabHeaderLocation { Top, Left }
    public enum TabOrientation { Default, Horizontal }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        public XtraTabPage SelectedTabPage { get => SelectedTab as XtraTabPage; set => SelectedTab = value; }
        public TabHeaderLocation HeaderLocation { get; set; }
        public TabOrientation HeaderOrientation { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class XtraTabPage : TabPage { }
}
