/*
 * Builds the angsuran list window: a DevExpress grid fills the client area, a top bar holds a
 * month combo and a year text box, and a bottom status bar holds five buttons, all under
 * BarManager2. InitializeComponent creates every component and sets its properties between paired
 * BeginInit and EndInit calls while layout is suspended, then adds the controls to the form. Each
 * control field sits behind a property. For items that have handlers, the property's setter moves
 * the ItemClick or EditValueChanged subscription from the old object to the new one. So the
 * assignments in InitializeComponent are what connect the buttons and filter editors to the
 * handlers in the form's other part.
 */
using Microsoft.VisualBasic;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTANGSURAN : DevExpress.XtraEditors.XtraForm
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The container is released only on a managed dispose, when disposing is true. When
            // disposing is false, or components was never created, this step is skipped.
            if (disposing && components != null)
            {
                // InitializeComponent constructed BarManager1 and BarManager2 with this container,
                // so disposing it also disposes both managers.
                components.Dispose();
            }
            // This runs on every path, whatever the value of disposing, so the base form always
            // gets to release its own resources.
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            BarManager2 =new  DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            brtambah = new DevExpress.XtraBars.BarButtonItem();
            bredit = new DevExpress.XtraBars.BarButtonItem();
            brhapus = new DevExpress.XtraBars.BarButtonItem();
            brexport = new DevExpress.XtraBars.BarButtonItem();
            brkeluar = new DevExpress.XtraBars.BarButtonItem();
            Bar1 = new DevExpress.XtraBars.Bar();
            BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
            CBOBULAN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarStaticItem2 = new DevExpress.XtraBars.BarStaticItem();
            TXTTAHUN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            BarDockControl5 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem6 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem7 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem9 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem20 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem19 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem3 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
            BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
            BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarDockControl8 = new DevExpress.XtraBars.BarDockControl();
            BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem16 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem17 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem18 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            base.SuspendLayout();
            // 
            // GridView1
            // 
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(2);
            GridControl1.Location = new System.Drawing.Point(0, 38);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(2);
            GridControl1.MenuManager = BarManager2;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1053, 486);
            GridControl1.TabIndex = 52;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // BarManager2
            // 
            BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3, Bar1 });
            BarManager2.DockControls.Add(BarDockControl5);
            BarManager2.DockControls.Add(BarDockControl4);
            BarManager2.DockControls.Add(BarDockControl2);
            BarManager2.DockControls.Add(BarDockControl3);
            BarManager2.Form = this;
            BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] { brtambah, bredit, brhapus, brexport, brkeluar, BarStaticItem1, BarEditItem1, BarStaticItem2, TXTTAHUN, CBOBULAN });
            BarManager2.MaxItemId = 10;
            BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { RepositoryItemComboBox1, RepositoryItemTextEdit1, RepositoryItemComboBox2 });
            BarManager2.StatusBar = Bar3;
            // 
            // Bar3
            // 
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(brtambah), new DevExpress.XtraBars.LinkPersistInfo(bredit), new DevExpress.XtraBars.LinkPersistInfo(brhapus), new DevExpress.XtraBars.LinkPersistInfo(brexport), new DevExpress.XtraBars.LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            brtambah.Caption = "TAMBAH";
            brtambah.Id = 0;
            brtambah.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Add_50;
            brtambah.Name = "brtambah";
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            // 
            // brexport
            // 
            brexport.Caption = "EXCEL";
            brexport.Id = 3;
            brexport.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Google_Sheets_50;
            brexport.Name = "brexport";
            // 
            // brkeluar
            // 
            brkeluar.Caption = "KELUAR";
            brkeluar.Id = 4;
            brkeluar.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Close_Window_50;
            brkeluar.Name = "brkeluar";
            // 
            // Bar1
            // 
            Bar1.BarName = "Custom 3";
            Bar1.DockCol = 0;
            Bar1.DockRow = 0;
            Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem1), new DevExpress.XtraBars.LinkPersistInfo(CBOBULAN), new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem2), new DevExpress.XtraBars.LinkPersistInfo(TXTTAHUN) });
            Bar1.Text = "Custom 3";
            // 
            // BarStaticItem1
            // 
            BarStaticItem1.Caption = "BULAN:";
            BarStaticItem1.Id = 5;
            BarStaticItem1.Name = "BarStaticItem1";
            // 
            // CBOBULAN
            // 
            CBOBULAN.Caption = "BarEditItem3";
            CBOBULAN.Edit = RepositoryItemComboBox2;
            CBOBULAN.Id = 9;
            CBOBULAN.Name = "CBOBULAN";
            // 
            // RepositoryItemComboBox2
            // 
            RepositoryItemComboBox2.AutoHeight = false;
            RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // 
            // BarStaticItem2
            // 
            BarStaticItem2.Caption = "TAHUN:";
            BarStaticItem2.Id = 7;
            BarStaticItem2.Name = "BarStaticItem2";
            // 
            // TXTTAHUN
            // 
            TXTTAHUN.Edit = RepositoryItemTextEdit1;
            TXTTAHUN.Id = 8;
            TXTTAHUN.Name = "TXTTAHUN";
            // 
            // RepositoryItemTextEdit1
            // 
            RepositoryItemTextEdit1.AutoHeight = false;
            RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // 
            // BarDockControl5
            // 
            BarDockControl5.CausesValidation = false;
            BarDockControl5.Dock = DockStyle.Top;
            BarDockControl5.Location = new System.Drawing.Point(0, 0);
            BarDockControl5.Manager = BarManager2;
            BarDockControl5.Margin = new Padding(2);
            BarDockControl5.Size = new System.Drawing.Size(1053, 38);
            // 
            // BarDockControl4
            // 
            BarDockControl4.CausesValidation = false;
            BarDockControl4.Dock = DockStyle.Bottom;
            BarDockControl4.Location = new System.Drawing.Point(0, 524);
            BarDockControl4.Manager = BarManager2;
            BarDockControl4.Margin = new Padding(2);
            BarDockControl4.Size = new System.Drawing.Size(1053, 77);
            // 
            // BarDockControl2
            // 
            BarDockControl2.CausesValidation = false;
            BarDockControl2.Dock = DockStyle.Left;
            BarDockControl2.Location = new System.Drawing.Point(0, 38);
            BarDockControl2.Manager = BarManager2;
            BarDockControl2.Margin = new Padding(2);
            BarDockControl2.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl3
            // 
            BarDockControl3.CausesValidation = false;
            BarDockControl3.Dock = DockStyle.Right;
            BarDockControl3.Location = new System.Drawing.Point(1053, 38);
            BarDockControl3.Manager = BarManager2;
            BarDockControl3.Margin = new Padding(2);
            BarDockControl3.Size = new System.Drawing.Size(0, 486);
            // 
            // BarEditItem1
            // 
            BarEditItem1.Edit = RepositoryItemComboBox1;
            BarEditItem1.Id = 6;
            BarEditItem1.Name = "BarEditItem1";
            // 
            // RepositoryItemComboBox1
            // 
            RepositoryItemComboBox1.AutoHeight = false;
            RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1053, 38);
            barDockControlRight.Manager = null;
            barDockControlRight.Margin = new Padding(2);
            barDockControlRight.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl6
            // 
            BarDockControl6.CausesValidation = false;
            BarDockControl6.Dock = DockStyle.Right;
            BarDockControl6.Location = new System.Drawing.Point(1053, 38);
            BarDockControl6.Manager = null;
            BarDockControl6.Margin = new Padding(2);
            BarDockControl6.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl7
            // 
            BarDockControl7.CausesValidation = false;
            BarDockControl7.Dock = DockStyle.Right;
            BarDockControl7.Location = new System.Drawing.Point(1053, 38);
            BarDockControl7.Manager = null;
            BarDockControl7.Margin = new Padding(2);
            BarDockControl7.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new System.Drawing.Point(1053, 38);
            BarDockControl1.Manager = null;
            BarDockControl1.Margin = new Padding(2);
            BarDockControl1.Size = new System.Drawing.Size(0, 486);
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // PRINT
            // 
            PRINT.Caption = "PRINT";
            PRINT.Id = 4;
            PRINT.Name = "PRINT";
            // 
            // KELUAR
            // 
            KELUAR.Caption = "KELUAR";
            KELUAR.Id = 5;
            KELUAR.Name = "KELUAR";
            // 
            // HAPUS
            // 
            HAPUS.Caption = "HAPUS";
            HAPUS.Id = 2;
            HAPUS.Name = "HAPUS";
            // 
            // BarButtonItem6
            // 
            BarButtonItem6.Caption = "EDIT";
            BarButtonItem6.Id = 1;
            BarButtonItem6.Name = "BarButtonItem6";
            // 
            // BarButtonItem7
            // 
            BarButtonItem7.Caption = "KELUAR";
            BarButtonItem7.Id = 5;
            BarButtonItem7.Name = "BarButtonItem7";
            // 
            // BarButtonItem9
            // 
            BarButtonItem9.Caption = "HAPUS";
            BarButtonItem9.Id = 2;
            BarButtonItem9.Name = "BarButtonItem9";
            // 
            // BarButtonItem20
            // 
            BarButtonItem20.Caption = "TAMBAH";
            BarButtonItem20.Id = 0;
            BarButtonItem20.Name = "BarButtonItem20";
            // 
            // BarButtonItem19
            // 
            BarButtonItem19.Caption = "HAPUS";
            BarButtonItem19.Id = 2;
            BarButtonItem19.Name = "BarButtonItem19";
            // 
            // BarButtonItem10
            // 
            BarButtonItem10.Caption = "TAMBAH";
            BarButtonItem10.Id = 0;
            BarButtonItem10.Name = "BarButtonItem10";
            // 
            // BarButtonItem11
            // 
            BarButtonItem11.Caption = "TAMBAH";
            BarButtonItem11.Id = 0;
            BarButtonItem11.Name = "BarButtonItem11";
            // 
            // BarButtonItem2
            // 
            BarButtonItem2.Caption = "EDIT";
            BarButtonItem2.Id = 1;
            BarButtonItem2.Name = "BarButtonItem2";
            // 
            // BarButtonItem3
            // 
            BarButtonItem3.Caption = "KELUAR";
            BarButtonItem3.Id = 5;
            BarButtonItem3.Name = "BarButtonItem3";
            // 
            // BarButtonItem4
            // 
            BarButtonItem4.Caption = "PRINT";
            BarButtonItem4.Id = 4;
            BarButtonItem4.Name = "BarButtonItem4";
            // 
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // BTNKELUAR
            // 
            BTNKELUAR.Caption = "KELUAR";
            BTNKELUAR.Id = 4;
            BTNKELUAR.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Close_Window_50;
            BTNKELUAR.Name = "BTNKELUAR";
            // 
            // BTNEDIT
            // 
            BTNEDIT.Caption = "EDIT";
            BTNEDIT.Id = 1;
            BTNEDIT.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Edit_50;
            BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNTAMBAH
            // 
            BTNTAMBAH.Caption = "TAMBAH";
            BTNTAMBAH.Id = 0;
            BTNTAMBAH.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Add_50;
            BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEXCEL
            // 
            BTNEXCEL.Caption = "EXCEL";
            BTNEXCEL.Id = 3;
            BTNEXCEL.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Google_Sheets_50;
            BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BarManager1
            // 
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl8);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
            BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(2);
            barDockControlTop.Size = new System.Drawing.Size(1053, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 601);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(2);
            barDockControlBottom.Size = new System.Drawing.Size(1053, 0);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(2);
            barDockControlLeft.Size = new System.Drawing.Size(0, 601);
            // 
            // BarDockControl8
            // 
            BarDockControl8.CausesValidation = false;
            BarDockControl8.Dock = DockStyle.Right;
            BarDockControl8.Location = new System.Drawing.Point(1053, 0);
            BarDockControl8.Manager = BarManager1;
            BarDockControl8.Margin = new Padding(2);
            BarDockControl8.Size = new System.Drawing.Size(0, 601);
            // 
            // BTNHAPUS
            // 
            BTNHAPUS.Caption = "HAPUS";
            BTNHAPUS.Id = 2;
            BTNHAPUS.ImageOptions.Image = (Image)My.Resources.Resources.icons8_Delete_Filled_50;
            BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BarButtonItem16
            // 
            BarButtonItem16.Caption = "EDIT";
            BarButtonItem16.Id = 1;
            BarButtonItem16.Name = "BarButtonItem16";
            // 
            // BarButtonItem17
            // 
            BarButtonItem17.Caption = "KELUAR";
            BarButtonItem17.Id = 5;
            BarButtonItem17.Name = "BarButtonItem17";
            // 
            // BarButtonItem18
            // 
            BarButtonItem18.Caption = "PRINT";
            BarButtonItem18.Id = 4;
            BarButtonItem18.Name = "BarButtonItem18";
            // 
            // BarButtonItem8
            // 
            BarButtonItem8.Caption = "PRINT";
            BarButtonItem8.Id = 4;
            BarButtonItem8.Name = "BarButtonItem8";
            // 
            // BarButtonItem5
            // 
            BarButtonItem5.Caption = "HAPUS";
            BarButtonItem5.Id = 2;
            BarButtonItem5.Name = "BarButtonItem5";
            // 
            // FLISTANGSURAN
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7.0F, 16.0F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1053, 601);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(BarDockControl6);
            Controls.Add(BarDockControl7);
            Controls.Add(BarDockControl1);
            Controls.Add(BarDockControl2);
            Controls.Add(BarDockControl3);
            Controls.Add(BarDockControl4);
            Controls.Add(BarDockControl5);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl8);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Margin = new Padding(2);
            Name = "FLISTANGSURAN";
            Text = "LIST ANGSURAN";

            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        /// <summary>
        /// Backing field for GridView1, read and written through the property below.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

        /// <summary>
        /// This is the grid view shown by GridControl1, with the auto-filter row turned on. After
        /// each binding, data_record sets number formats on its total, bayar and kembalian columns,
        /// and Read_only then turns off editing on every column.
        /// </summary>
        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
        {
            get
            {
                return _GridView1;
            }

            // Synchronized makes this setter lock on the form instance, so concurrent assignments
            // run one at a time. A plain setter like this one only stores the value and attaches
            // no handlers.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

        private DevExpress.XtraGrid.GridControl _GridControl1;

        /// <summary>
        /// Docked to Fill, so the grid takes the space left between the bars. Its designer location
        /// (0, 38) and size 1053 x 486 sit between the 38-pixel top dock and the 77-pixel bottom
        /// dock: 38 + 486 = 524, and 524 + 77 = 601, the client height. BarManager2 is its menu
        /// manager, and data_record replaces its DataSource with each query result.
        /// </summary>
        internal virtual DevExpress.XtraGrid.GridControl GridControl1
        {
            get
            {
                return _GridControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridControl1 = value;
            }
        }

        private DevExpress.XtraBars.BarManager _BarManager2;

        /// <summary>
        /// Owns the two visible bars, Bar3 as the status bar and Bar1 at the top, plus the dock
        /// controls BarDockControl2 to BarDockControl5. Its ten registered items carry Ids 0 to 9.
        /// MaxItemId is 10, one above the highest Id, so an item added later gets an Id that no
        /// existing item uses.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarManager BarManager2
        {
            get
            {
                return _BarManager2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarManager2 = value;
            }
        }

        private DevExpress.XtraBars.Bar _Bar3;

        /// <summary>
        /// Status bar docked at the bottom and spanning the whole row. It links brtambah, bredit,
        /// brhapus, brexport and brkeluar in that order, with quick customization and the drag
        /// border turned off.
        /// </summary>
        internal virtual DevExpress.XtraBars.Bar Bar3
        {
            get
            {
                return _Bar3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Bar3 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brtambah;

        /// <summary>
        /// The TAMBAH status-bar button; this setter stores the item without attaching any
        /// ItemClick handler.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brtambah
        {
            get
            {
                return _brtambah;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _brtambah = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _bredit;

        internal virtual DevExpress.XtraBars.BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is captured once, so the same delegate is removed from the old item
                // and added to the new one.
                DevExpress.XtraBars.ItemClickEventHandler handler = BarButtonItem13_ItemClick;
                DevExpress.XtraBars.BarButtonItem temp = _bredit;
                // The previous item is unsubscribed first. Without this, replacing bredit would
                // leave the old button still calling BarButtonItem13_ItemClick.
                if (temp != null)
                {
                    temp.ItemClick -= handler;
                }

                _bredit = value;
                temp = _bredit;
                // Assigning null clears the field and leaves no subscription behind.
                if (temp != null)
                {
                    temp.ItemClick += handler;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brhapus;

        /// <summary>
        /// The HAPUS status-bar button; like brtambah, it gets no ItemClick handler from this
        /// setter.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _brhapus = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brexport;

        internal virtual DevExpress.XtraBars.BarButtonItem brexport
        {
            get
            {
                return _brexport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The button captioned EXCEL is wired to BarButtonItem1_ItemClick, which opens
                // GridControl1's ribbon print preview.
                DevExpress.XtraBars.ItemClickEventHandler handler = BarButtonItem1_ItemClick;
                DevExpress.XtraBars.BarButtonItem temp = _brexport;
                if (temp != null)
                {
                    temp.ItemClick -= handler;
                }

                _brexport = value;
                temp = _brexport;
                if (temp != null)
                {
                    temp.ItemClick += handler;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brkeluar;

        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get
            {
                return _brkeluar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // KELUAR clicks go to BarButtonItem15_ItemClick, which asks for a Yes/No
                // confirmation before closing the form.
                DevExpress.XtraBars.ItemClickEventHandler handler = BarButtonItem15_ItemClick;
                DevExpress.XtraBars.BarButtonItem temp = _brkeluar;
                if (temp != null)
                {
                    temp.ItemClick -= handler;
                }

                _brkeluar = value;
                temp = _brkeluar;
                if (temp != null)
                {
                    temp.ItemClick += handler;
                }
            }
        }

        private DevExpress.XtraBars.Bar _Bar1;

        /// <summary>
        /// Top bar holding the filter row. In order, it shows the label BULAN:, the CBOBULAN month
        /// combo, the label TAHUN: and the TXTTAHUN year box.
        /// </summary>
        internal virtual DevExpress.XtraBars.Bar Bar1
        {
            get
            {
                return _Bar1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Bar1 = value;
            }
        }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;

        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem1
        {
            get
            {
                return _BarStaticItem1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem1 = value;
            }
        }

        private DevExpress.XtraBars.BarEditItem _CBOBULAN;

        /// <summary>
        /// Month filter editor backed by RepositoryItemComboBox2. Its EditValue is the text that
        /// bulan() converts into a month number.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
        {
            get
            {
                return _CBOBULAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both subscriptions move together, so a replacement combo takes over the
                // month-change path to CEKTUTUPBUKU and the old combo loses it.
                DevExpress.XtraBars.ItemClickEventHandler handler1 = CBOBULAN_ItemClick;
                System.EventHandler handler = CBOBULAN_EditValueChanged;
                DevExpress.XtraBars.BarEditItem temp = _CBOBULAN;
                if (temp != null)
                {
                    temp.ItemClick -= handler1;
                    temp.EditValueChanged -= handler;
                }

                _CBOBULAN = value;
                temp = _CBOBULAN;
                if (temp != null)
                {
                    temp.ItemClick += handler1;
                    // From here on, a change to this item's EditValue raises EditValueChanged and
                    // so runs CBOBULAN_EditValueChanged.
                    temp.EditValueChanged += handler;
                }
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;

        /// <summary>
        /// Lists JAN to DEC. These strings must match the ones bulan() compares against, and the
        /// upper-cased invariant MMM text that FLISTANGSURAN_Load assigns, or the month lookup
        /// finds no match.
        /// </summary>
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
        {
            get
            {
                return _RepositoryItemComboBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox2 = value;
            }
        }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;

        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem2
        {
            get
            {
                return _BarStaticItem2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem2 = value;
            }
        }

        private DevExpress.XtraBars.BarEditItem _TXTTAHUN;

        /// <summary>
        /// Year filter editor backed by RepositoryItemTextEdit1, a free text box. data_record
        /// converts its EditValue with Conversions.ToInteger, so text that is not a whole number
        /// throws inside data_record's try block and its message is shown.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            get
            {
                return _TXTTAHUN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only ItemClick is wired for the year box, to TXTTAHUN_ItemClick. No
                // EditValueChanged handler is attached, so typing a new year does not by itself
                // call CEKTUTUPBUKU or reload the grid.
                DevExpress.XtraBars.ItemClickEventHandler handler = TXTTAHUN_ItemClick;
                DevExpress.XtraBars.BarEditItem temp = _TXTTAHUN;
                if (temp != null)
                {
                    temp.ItemClick -= handler;
                }

                _TXTTAHUN = value;
                temp = _TXTTAHUN;
                if (temp != null)
                {
                    temp.ItemClick += handler;
                }
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
        {
            get
            {
                return _RepositoryItemTextEdit1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemTextEdit1 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl5;

        /// <summary>
        /// Top dock of BarManager2, 38 pixels high at (0, 0). It hosts Bar1 and fixes where
        /// GridControl1 begins.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl5
        {
            get
            {
                return _BarDockControl5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl5 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl4;

        /// <summary>
        /// Bottom dock of BarManager2, 77 pixels high starting at y 524. It holds the status bar
        /// Bar3 and ends at the 601-pixel client bottom.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4
        {
            get
            {
                return _BarDockControl4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl4 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl2;

        /// <summary>
        /// Left dock of BarManager2, with zero width, so it takes no space from the grid.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2
        {
            get
            {
                return _BarDockControl2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl2 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl3;

        /// <summary>
        /// Right dock of BarManager2 at x 1053, with zero width.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3
        {
            get
            {
                return _BarDockControl3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl3 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;

        /// <summary>
        /// Left dock of BarManager1, zero wide and spanning the full 601-pixel client height.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft
        {
            get
            {
                return _barDockControlLeft;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlLeft = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl8;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl8
        {
            get
            {
                return _BarDockControl8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl8 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom
        {
            get
            {
                return _barDockControlBottom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlBottom = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlTop;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop
        {
            get
            {
                return _barDockControlTop;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlTop = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlRight;

        /// <summary>
        /// Right-docked at zero width with no manager assigned; the same settings are used for
        /// BarDockControl6, BarDockControl7 and BarDockControl1, so none of them takes space.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight
        {
            get
            {
                return _barDockControlRight;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlRight = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl6;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl6
        {
            get
            {
                return _BarDockControl6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl6 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl7;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl7
        {
            get
            {
                return _BarDockControl7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl7 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl1;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1
        {
            get
            {
                return _BarDockControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl1 = value;
            }
        }

        private DevExpress.XtraBars.BarEditItem _BarEditItem1;

        internal virtual DevExpress.XtraBars.BarEditItem BarEditItem1
        {
            get
            {
                return _BarEditItem1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarEditItem1 = value;
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
        {
            get
            {
                return _RepositoryItemComboBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox1 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _TAMBAH;

        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH
        {
            get
            {
                return _TAMBAH;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TAMBAH = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _PRINT;

        internal virtual DevExpress.XtraBars.BarButtonItem PRINT
        {
            get
            {
                return _PRINT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PRINT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _KELUAR;

        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR
        {
            get
            {
                return _KELUAR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _KELUAR = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _HAPUS;

        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS
        {
            get
            {
                return _HAPUS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _HAPUS = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem6
        {
            get
            {
                return _BarButtonItem6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem6 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem7
        {
            get
            {
                return _BarButtonItem7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem7 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem9
        {
            get
            {
                return _BarButtonItem9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem9 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem20;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem20
        {
            get
            {
                return _BarButtonItem20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem20 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem19;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem19
        {
            get
            {
                return _BarButtonItem19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem19 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem10
        {
            get
            {
                return _BarButtonItem10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem10 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem11
        {
            get
            {
                return _BarButtonItem11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem11 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem2
        {
            get
            {
                return _BarButtonItem2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem2 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem3
        {
            get
            {
                return _BarButtonItem3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem3 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem4
        {
            get
            {
                return _BarButtonItem4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem4 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _EDIT;

        internal virtual DevExpress.XtraBars.BarButtonItem EDIT
        {
            get
            {
                return _EDIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EDIT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR
        {
            get
            {
                return _BTNKELUAR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BTNKELUAR = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT
        {
            get
            {
                return _BTNEDIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BTNEDIT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH
        {
            get
            {
                return _BTNTAMBAH;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BTNTAMBAH = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL
        {
            get
            {
                return _BTNEXCEL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BTNEXCEL = value;
            }
        }

        private DevExpress.XtraBars.BarManager _BarManager1;

        /// <summary>
        /// A second manager over the same form. It registers BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL
        /// and BTNKELUAR under Ids 0 to 4, with MaxItemId 5. No Bar is added to its Bars
        /// collection, and its four dock controls are sized to zero width or zero height.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarManager BarManager1
        {
            get
            {
                return _BarManager1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarManager1 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS
        {
            get
            {
                return _BTNHAPUS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BTNHAPUS = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem16;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem16
        {
            get
            {
                return _BarButtonItem16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem16 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem17;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem17
        {
            get
            {
                return _BarButtonItem17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem17 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem18;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem18
        {
            get
            {
                return _BarButtonItem18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem18 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem8
        {
            get
            {
                return _BarButtonItem8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem8 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem5
        {
            get
            {
                return _BarButtonItem5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem5 = value;
            }
        }
    }
}
