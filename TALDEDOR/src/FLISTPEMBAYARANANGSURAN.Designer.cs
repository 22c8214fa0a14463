#pragma warning disable 1591

namespace TALDEDOR
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTPEMBAYARANANGSURAN : DevExpress.XtraEditors.XtraForm
    {
        //XtraForm overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.GridControl1 = new DevExpress.XtraGrid.GridControl();
            this.BarManager2 = new DevExpress.XtraBars.BarManager(this.components);
            this.Bar3 = new DevExpress.XtraBars.Bar();
            this.brtambah = new DevExpress.XtraBars.BarButtonItem();
            this.brhapus = new DevExpress.XtraBars.BarButtonItem();
            this.brexport = new DevExpress.XtraBars.BarButtonItem();
            this.brkeluar = new DevExpress.XtraBars.BarButtonItem();
            this.Bar1 = new DevExpress.XtraBars.Bar();
            this.BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
            this.CBOBULAN = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.BarStaticItem2 = new DevExpress.XtraBars.BarStaticItem();
            this.TXTTAHUN = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.BarDockControl5 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            this.BarButtonItem13 = new DevExpress.XtraBars.BarButtonItem();
            this.BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            this.TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.PRINT = new DevExpress.XtraBars.BarButtonItem();
            this.KELUAR = new DevExpress.XtraBars.BarButtonItem();
            this.HAPUS = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem6 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem7 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem9 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem20 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem19 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem3 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
            this.EDIT = new DevExpress.XtraBars.BarButtonItem();
            this.BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
            this.BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
            this.BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
            this.BarManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl8 = new DevExpress.XtraBars.BarDockControl();
            this.BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem16 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem17 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem18 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemTextEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager1)).BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // GridView1
            // 
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.GridControl1.Location = new System.Drawing.Point(0, 29);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.GridControl1.MenuManager = this.BarManager2;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new System.Drawing.Size(903, 398);
            this.GridControl1.TabIndex = 52;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.GridView1});
            // 
            // BarManager2
            // 
            this.BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.Bar3,
            this.Bar1});
            this.BarManager2.DockControls.Add(this.BarDockControl5);
            this.BarManager2.DockControls.Add(this.BarDockControl4);
            this.BarManager2.DockControls.Add(this.BarDockControl2);
            this.BarManager2.DockControls.Add(this.BarDockControl3);
            this.BarManager2.Form = this;
            this.BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.brtambah,
            this.BarButtonItem13,
            this.brhapus,
            this.brexport,
            this.brkeluar,
            this.BarStaticItem1,
            this.BarEditItem1,
            this.BarStaticItem2,
            this.TXTTAHUN,
            this.CBOBULAN});
            this.BarManager2.MaxItemId = 10;
            this.BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.RepositoryItemComboBox1,
            this.RepositoryItemTextEdit1,
            this.RepositoryItemComboBox2});
            this.BarManager2.StatusBar = this.Bar3;
            // 
            // Bar3
            // 
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            this.Bar3.DockCol = 0;
            this.Bar3.DockRow = 0;
            this.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            this.Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.brtambah),
            new DevExpress.XtraBars.LinkPersistInfo(this.brhapus),
            new DevExpress.XtraBars.LinkPersistInfo(this.brexport),
            new DevExpress.XtraBars.LinkPersistInfo(this.brkeluar)});
            this.Bar3.OptionsBar.AllowQuickCustomization = false;
            this.Bar3.OptionsBar.DrawDragBorder = false;
            this.Bar3.OptionsBar.UseWholeRow = true;
            this.Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            this.brtambah.Caption = "TAMBAH";
            this.brtambah.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.brtambah.Id = 0;
            this.brtambah.Name = "brtambah";
            this.brtambah.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem12_ItemClick);
            // 
            // brhapus
            // 
            this.brhapus.Caption = "HAPUS";
            this.brhapus.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.brhapus.Id = 2;
            this.brhapus.Name = "brhapus";
            this.brhapus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem14_ItemClick);
            // 
            // brexport
            // 
            this.brexport.Caption = "EXCEL";
            this.brexport.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.brexport.Id = 3;
            this.brexport.Name = "brexport";
            this.brexport.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem1_ItemClick);
            // 
            // brkeluar
            // 
            this.brkeluar.Caption = "KELUAR";
            this.brkeluar.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.brkeluar.Id = 4;
            this.brkeluar.Name = "brkeluar";
            this.brkeluar.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem15_ItemClick);
            // 
            // Bar1
            // 
            this.Bar1.BarName = "Custom 3";
            this.Bar1.DockCol = 0;
            this.Bar1.DockRow = 0;
            this.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem1),
            new DevExpress.XtraBars.LinkPersistInfo(this.CBOBULAN),
            new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2),
            new DevExpress.XtraBars.LinkPersistInfo(this.TXTTAHUN)});
            this.Bar1.Text = "Custom 3";
            // 
            // BarStaticItem1
            // 
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            this.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // CBOBULAN
            // 
            this.CBOBULAN.Caption = "BarEditItem3";
            this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
            this.CBOBULAN.Id = 9;
            this.CBOBULAN.Name = "CBOBULAN";
            this.CBOBULAN.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.CBOBULAN_ItemClick);
            this.CBOBULAN.EditValueChanged += new System.EventHandler(this.CBOBULAN_EditValueChanged);
            // 
            // RepositoryItemComboBox2
            // 
            this.RepositoryItemComboBox2.AutoHeight = false;
            this.RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.RepositoryItemComboBox2.Items.AddRange(new object[] {
            "JAN",
            "FEB",
            "MAR",
            "APR",
            "MAY",
            "JUN",
            "JUL",
            "AUG",
            "SEP",
            "OCT",
            "NOV",
            "DEC"});
            this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // 
            // BarStaticItem2
            // 
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
            this.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // TXTTAHUN
            // 
            this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
            this.TXTTAHUN.Id = 8;
            this.TXTTAHUN.Name = "TXTTAHUN";
            this.TXTTAHUN.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.TXTTAHUN_ItemClick);
            // 
            // RepositoryItemTextEdit1
            // 
            this.RepositoryItemTextEdit1.AutoHeight = false;
            this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // 
            // BarDockControl5
            // 
            this.BarDockControl5.CausesValidation = false;
            this.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
            this.BarDockControl5.Location = new System.Drawing.Point(0, 0);
            this.BarDockControl5.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.BarDockControl5.Size = new System.Drawing.Size(903, 29);
            // 
            // BarDockControl4
            // 
            this.BarDockControl4.CausesValidation = false;
            this.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.BarDockControl4.Location = new System.Drawing.Point(0, 427);
            this.BarDockControl4.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.BarDockControl4.Size = new System.Drawing.Size(903, 61);
            // 
            // BarDockControl2
            // 
            this.BarDockControl2.CausesValidation = false;
            this.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
            this.BarDockControl2.Location = new System.Drawing.Point(0, 29);
            this.BarDockControl2.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.BarDockControl2.Size = new System.Drawing.Size(0, 398);
            // 
            // BarDockControl3
            // 
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl3.Location = new System.Drawing.Point(903, 29);
            this.BarDockControl3.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.BarDockControl3.Size = new System.Drawing.Size(0, 398);
            // 
            // BarButtonItem13
            // 
            this.BarButtonItem13.Caption = "EDIT";
            this.BarButtonItem13.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BarButtonItem13.Id = 1;
            this.BarButtonItem13.Name = "BarButtonItem13";
            this.BarButtonItem13.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem13_ItemClick);
            // 
            // BarEditItem1
            // 
            this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
            this.BarEditItem1.Id = 6;
            this.BarEditItem1.Name = "BarEditItem1";
            // 
            // RepositoryItemComboBox1
            // 
            this.RepositoryItemComboBox1.AutoHeight = false;
            this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(903, 29);
            this.barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 398);
            // 
            // BarDockControl6
            // 
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl6.Location = new System.Drawing.Point(903, 29);
            this.BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl6.Size = new System.Drawing.Size(0, 398);
            // 
            // BarDockControl7
            // 
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl7.Location = new System.Drawing.Point(903, 29);
            this.BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl7.Size = new System.Drawing.Size(0, 398);
            // 
            // BarDockControl1
            // 
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl1.Location = new System.Drawing.Point(903, 29);
            this.BarDockControl1.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl1.Size = new System.Drawing.Size(0, 398);
            // 
            // TAMBAH
            // 
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";
            // 
            // PRINT
            // 
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";
            // 
            // KELUAR
            // 
            this.KELUAR.Caption = "KELUAR";
            this.KELUAR.Id = 5;
            this.KELUAR.Name = "KELUAR";
            // 
            // HAPUS
            // 
            this.HAPUS.Caption = "HAPUS";
            this.HAPUS.Id = 2;
            this.HAPUS.Name = "HAPUS";
            // 
            // BarButtonItem6
            // 
            this.BarButtonItem6.Caption = "EDIT";
            this.BarButtonItem6.Id = 1;
            this.BarButtonItem6.Name = "BarButtonItem6";
            // 
            // BarButtonItem7
            // 
            this.BarButtonItem7.Caption = "KELUAR";
            this.BarButtonItem7.Id = 5;
            this.BarButtonItem7.Name = "BarButtonItem7";
            // 
            // BarButtonItem9
            // 
            this.BarButtonItem9.Caption = "HAPUS";
            this.BarButtonItem9.Id = 2;
            this.BarButtonItem9.Name = "BarButtonItem9";
            // 
            // BarButtonItem20
            // 
            this.BarButtonItem20.Caption = "TAMBAH";
            this.BarButtonItem20.Id = 0;
            this.BarButtonItem20.Name = "BarButtonItem20";
            // 
            // BarButtonItem19
            // 
            this.BarButtonItem19.Caption = "HAPUS";
            this.BarButtonItem19.Id = 2;
            this.BarButtonItem19.Name = "BarButtonItem19";
            // 
            // BarButtonItem10
            // 
            this.BarButtonItem10.Caption = "TAMBAH";
            this.BarButtonItem10.Id = 0;
            this.BarButtonItem10.Name = "BarButtonItem10";
            // 
            // BarButtonItem11
            // 
            this.BarButtonItem11.Caption = "TAMBAH";
            this.BarButtonItem11.Id = 0;
            this.BarButtonItem11.Name = "BarButtonItem11";
            // 
            // BarButtonItem2
            // 
            this.BarButtonItem2.Caption = "EDIT";
            this.BarButtonItem2.Id = 1;
            this.BarButtonItem2.Name = "BarButtonItem2";
            // 
            // BarButtonItem3
            // 
            this.BarButtonItem3.Caption = "KELUAR";
            this.BarButtonItem3.Id = 5;
            this.BarButtonItem3.Name = "BarButtonItem3";
            // 
            // BarButtonItem4
            // 
            this.BarButtonItem4.Caption = "PRINT";
            this.BarButtonItem4.Id = 4;
            this.BarButtonItem4.Name = "BarButtonItem4";
            // 
            // EDIT
            // 
            this.EDIT.Caption = "EDIT";
            this.EDIT.Id = 1;
            this.EDIT.Name = "EDIT";
            // 
            // BTNKELUAR
            // 
            this.BTNKELUAR.Caption = "KELUAR";
            this.BTNKELUAR.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.BTNKELUAR.Id = 4;
            this.BTNKELUAR.Name = "BTNKELUAR";
            // 
            // BTNEDIT
            // 
            this.BTNEDIT.Caption = "EDIT";
            this.BTNEDIT.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BTNEDIT.Id = 1;
            this.BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNTAMBAH
            // 
            this.BTNTAMBAH.Caption = "TAMBAH";
            this.BTNTAMBAH.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.BTNTAMBAH.Id = 0;
            this.BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEXCEL
            // 
            this.BTNEXCEL.Caption = "EXCEL";
            this.BTNEXCEL.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.BTNEXCEL.Id = 3;
            this.BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BarManager1
            // 
            this.BarManager1.DockControls.Add(this.barDockControlTop);
            this.BarManager1.DockControls.Add(this.barDockControlBottom);
            this.BarManager1.DockControls.Add(this.barDockControlLeft);
            this.BarManager1.DockControls.Add(this.BarDockControl8);
            this.BarManager1.Form = this;
            this.BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.BTNTAMBAH,
            this.BTNEDIT,
            this.BTNHAPUS,
            this.BTNEXCEL,
            this.BTNKELUAR});
            this.BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.barDockControlTop.Size = new System.Drawing.Size(903, 0);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 488);
            this.barDockControlBottom.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.barDockControlBottom.Size = new System.Drawing.Size(903, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            this.barDockControlLeft.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 488);
            // 
            // BarDockControl8
            // 
            this.BarDockControl8.CausesValidation = false;
            this.BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl8.Location = new System.Drawing.Point(903, 0);
            this.BarDockControl8.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.BarDockControl8.Size = new System.Drawing.Size(0, 488);
            // 
            // BTNHAPUS
            // 
            this.BTNHAPUS.Caption = "HAPUS";
            this.BTNHAPUS.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.BTNHAPUS.Id = 2;
            this.BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BarButtonItem16
            // 
            this.BarButtonItem16.Caption = "EDIT";
            this.BarButtonItem16.Id = 1;
            this.BarButtonItem16.Name = "BarButtonItem16";
            // 
            // BarButtonItem17
            // 
            this.BarButtonItem17.Caption = "KELUAR";
            this.BarButtonItem17.Id = 5;
            this.BarButtonItem17.Name = "BarButtonItem17";
            // 
            // BarButtonItem18
            // 
            this.BarButtonItem18.Caption = "PRINT";
            this.BarButtonItem18.Id = 4;
            this.BarButtonItem18.Name = "BarButtonItem18";
            // 
            // BarButtonItem8
            // 
            this.BarButtonItem8.Caption = "PRINT";
            this.BarButtonItem8.Id = 4;
            this.BarButtonItem8.Name = "BarButtonItem8";
            // 
            // BarButtonItem5
            // 
            this.BarButtonItem5.Caption = "HAPUS";
            this.BarButtonItem5.Id = 2;
            this.BarButtonItem5.Name = "BarButtonItem5";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(290, 26);
            // 
            // CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem
            // 
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem.Name = "CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem";
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem.Size = new System.Drawing.Size(289, 22);
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem.Text = "CETAK BUKTI PEMBAYARAN ANGSURAN";
            this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem.Click += new System.EventHandler(this.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem_Click);
            // 
            // FLISTPEMBAYARANANGSURAN
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(903, 488);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.BarDockControl6);
            this.Controls.Add(this.BarDockControl7);
            this.Controls.Add(this.BarDockControl1);
            this.Controls.Add(this.BarDockControl2);
            this.Controls.Add(this.BarDockControl3);
            this.Controls.Add(this.BarDockControl4);
            this.Controls.Add(this.BarDockControl5);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.BarDockControl8);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.Name = "FLISTPEMBAYARANANGSURAN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "LIST PEMBAYARAN ANGSURAN";
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemTextEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager1)).EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1 { get; set; }
        internal virtual DevExpress.XtraGrid.GridControl GridControl1 { get; set; }
        internal virtual DevExpress.XtraBars.BarManager BarManager2 { get; set; }
        internal virtual DevExpress.XtraBars.Bar Bar3 { get; set; }
        internal virtual DevExpress.XtraBars.BarButtonItem brtambah { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem13 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem brhapus { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem brexport { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar { get; set; }

        internal virtual DevExpress.XtraBars.Bar Bar1 { get; set; }
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem1 { get; set; }
        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN { get; set; }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2 { get; set; }
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem2 { get; set; }
        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN { get; set; }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl5 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl8 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl6 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl7 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1 { get; set; }
        internal virtual DevExpress.XtraBars.BarEditItem BarEditItem1 { get; set; }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1 { get; set; }
        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem PRINT { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem6 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem7 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem9 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem20 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem19 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem10 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem11 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem2 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem3 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem4 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem EDIT { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL { get; set; }

        internal virtual DevExpress.XtraBars.BarManager BarManager1 { get; set; }
        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem16 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem17 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem18 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem8 { get; set; }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem5 { get; set; }

        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1 { get; set; }

        internal virtual System.Windows.Forms.ToolStripMenuItem CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem { get; set; }
    }
}

#pragma warning restore 1591
