/*
 * Lists the rows of the database view vwtarikan for one month and year in a DevExpress grid, with
 * a bottom bar to add, edit, delete, preview or close and a top bar holding the month combo and
 * year text. On load, and whenever either editor changes, data_record runs bulan to turn the month
 * text into int_bulan, queries the view through the shared Koneksi connection, binds a fresh
 * DataTable and then makes every column read-only. Add and edit hand off to the FEDITTARIKKAN
 * form. Delete runs its own command on Koneksi's shared command, reader and connection, then
 * reloads the grid.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using DevExpress.XtraEditors;

namespace TALDEDOR
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTTARIKKAN : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Container that owns the bar managers and the context menu; Dispose releases it together
        /// with everything added to it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private DataTable dttable;
        private int int_bulan;

        /// <summary>
        /// The Load handler is attached here, so FLISTTARIKKAN_Load runs after InitializeComponent
        /// has built every control it touches.
        /// </summary>
        public FLISTTARIKKAN()
        {
            this.Load += new System.EventHandler(FLISTTARIKKAN_Load);
            InitializeComponent();
        }

        /// <summary>
        /// Disposes the component container only when called from Dispose() rather than from a
        /// finalizer, then lets the base form release its own resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds two bar managers. BarManager2 owns the visible bars: Bar3 is the bottom status
        /// bar with the brtambah, bredit, brhapus, brexport and brkeluar buttons, and Bar1 is the
        /// top bar with the BULAN combo (JAN to DEC) and the TAHUN text editor. BarManager1 holds
        /// the BTN buttons, but none of its bars are set up in this method. The grid fills the
        /// client area, and its auto-filter row lets users filter each column. Assigning a property
        /// that has a handler-wiring setter also attaches that event handler.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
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
            this.BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            this.PRINT = new DevExpress.XtraBars.BarButtonItem();
            this.bredit = new DevExpress.XtraBars.BarButtonItem();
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
            this.BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            this.BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            this.TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.ContextMenuStrip1 = new ContextMenuStrip(this.components);
            this.CETAKBUKTITARIKKANToolStripMenuItem = new ToolStripMenuItem();
            ((ISupportInitialize)BarManager1).BeginInit();
            ((ISupportInitialize)GridView1).BeginInit();
            ((ISupportInitialize)GridControl1).BeginInit();
            ((ISupportInitialize)BarManager2).BeginInit();
            ((ISupportInitialize)RepositoryItemComboBox2).BeginInit();
            ((ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
            ((ISupportInitialize)RepositoryItemComboBox1).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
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
            this.BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { this.BTNTAMBAH, this.BTNEDIT, this.BTNHAPUS, this.BTNEXCEL, this.BTNKELUAR });
            this.BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 38);
            this.barDockControlTop.Margin = new Padding(2);
            this.barDockControlTop.Size = new System.Drawing.Size(1053, 0);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 524);
            this.barDockControlBottom.Margin = new Padding(2);
            this.barDockControlBottom.Size = new System.Drawing.Size(1053, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 38);
            this.barDockControlLeft.Margin = new Padding(2);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl8
            // 
            this.BarDockControl8.CausesValidation = false;
            this.BarDockControl8.Dock = DockStyle.Right;
            this.BarDockControl8.Location = new System.Drawing.Point(1053, 38);
            this.BarDockControl8.Margin = new Padding(2);
            this.BarDockControl8.Size = new System.Drawing.Size(0, 486);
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
            // BarButtonItem5
            // 
            this.BarButtonItem5.Caption = "HAPUS";
            this.BarButtonItem5.Id = 2;
            this.BarButtonItem5.Name = "BarButtonItem5";
            // 
            // PRINT
            // 
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";
            // 
            // bredit
            // 
            this.bredit.Caption = "EDIT";
            this.bredit.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.bredit.Id = 1;
            this.bredit.Name = "bredit";
            // 
            // GridView1
            // 
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            this.GridControl1.Dock = DockStyle.Fill;
            this.GridControl1.EmbeddedNavigator.Margin = new Padding(2);
            this.GridControl1.Location = new System.Drawing.Point(0, 38);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Margin = new Padding(2);
            this.GridControl1.MenuManager = this.BarManager2;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new System.Drawing.Size(1053, 486);
            this.GridControl1.TabIndex = 47;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView1 });
            // 
            // BarManager2
            // 
            this.BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] { this.Bar3, this.Bar1 });
            this.BarManager2.DockControls.Add(this.BarDockControl5);
            this.BarManager2.DockControls.Add(this.BarDockControl4);
            this.BarManager2.DockControls.Add(this.BarDockControl2);
            this.BarManager2.DockControls.Add(this.BarDockControl3);
            this.BarManager2.Form = this;
            this.BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] { this.brtambah, this.bredit, this.brhapus, this.brexport, this.brkeluar, this.BarStaticItem1, this.BarEditItem1, this.BarStaticItem2, this.TXTTAHUN, this.CBOBULAN });
            this.BarManager2.MaxItemId = 10;
            this.BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { this.RepositoryItemComboBox1, this.RepositoryItemTextEdit1, this.RepositoryItemComboBox2 });
            this.BarManager2.StatusBar = this.Bar3;
            // 
            // Bar3
            // 
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            this.Bar3.DockCol = 0;
            this.Bar3.DockRow = 0;
            this.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            this.Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(this.brtambah), new DevExpress.XtraBars.LinkPersistInfo(this.bredit), new DevExpress.XtraBars.LinkPersistInfo(this.brhapus), new DevExpress.XtraBars.LinkPersistInfo(this.brexport), new DevExpress.XtraBars.LinkPersistInfo(this.brkeluar) });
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
            // 
            // brhapus
            // 
            this.brhapus.Caption = "HAPUS";
            this.brhapus.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.brhapus.Id = 2;
            this.brhapus.Name = "brhapus";
            // 
            // brexport
            // 
            this.brexport.Caption = "EXCEL";
            this.brexport.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.brexport.Id = 3;
            this.brexport.Name = "brexport";
            // 
            // brkeluar
            // 
            this.brkeluar.Caption = "KELUAR";
            this.brkeluar.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.brkeluar.Id = 4;
            this.brkeluar.Name = "brkeluar";
            // 
            // Bar1
            // 
            this.Bar1.BarName = "Custom 3";
            this.Bar1.DockCol = 0;
            this.Bar1.DockRow = 0;
            this.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem1), new DevExpress.XtraBars.LinkPersistInfo(this.CBOBULAN), new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2), new DevExpress.XtraBars.LinkPersistInfo(this.TXTTAHUN) });
            this.Bar1.Text = "Custom 3";
            // 
            // BarStaticItem1
            // 
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            this.BarStaticItem1.TextAlignment = StringAlignment.Near;
            // 
            // CBOBULAN
            // 
            this.CBOBULAN.Caption = "BarEditItem3";
            this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
            this.CBOBULAN.Id = 9;
            this.CBOBULAN.Name = "CBOBULAN";
            // 
            // RepositoryItemComboBox2
            // 
            this.RepositoryItemComboBox2.AutoHeight = false;
            this.RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // 
            // BarStaticItem2
            // 
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
            this.BarStaticItem2.TextAlignment = StringAlignment.Near;
            // 
            // TXTTAHUN
            // 
            this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
            this.TXTTAHUN.Id = 8;
            this.TXTTAHUN.Name = "TXTTAHUN";
            // 
            // RepositoryItemTextEdit1
            // 
            this.RepositoryItemTextEdit1.AutoHeight = false;
            this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // 
            // BarDockControl5
            // 
            this.BarDockControl5.CausesValidation = false;
            this.BarDockControl5.Dock = DockStyle.Top;
            this.BarDockControl5.Location = new System.Drawing.Point(0, 0);
            this.BarDockControl5.Margin = new Padding(2);
            this.BarDockControl5.Size = new System.Drawing.Size(1053, 38);
            // 
            // BarDockControl4
            // 
            this.BarDockControl4.CausesValidation = false;
            this.BarDockControl4.Dock = DockStyle.Bottom;
            this.BarDockControl4.Location = new System.Drawing.Point(0, 524);
            this.BarDockControl4.Margin = new Padding(2);
            this.BarDockControl4.Size = new System.Drawing.Size(1053, 77);
            // 
            // BarDockControl2
            // 
            this.BarDockControl2.CausesValidation = false;
            this.BarDockControl2.Dock = DockStyle.Left;
            this.BarDockControl2.Location = new System.Drawing.Point(0, 38);
            this.BarDockControl2.Margin = new Padding(2);
            this.BarDockControl2.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl3
            // 
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = DockStyle.Right;
            this.BarDockControl3.Location = new System.Drawing.Point(1053, 38);
            this.BarDockControl3.Margin = new Padding(2);
            this.BarDockControl3.Size = new System.Drawing.Size(0, 486);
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
            this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1053, 38);
            this.barDockControlRight.Margin = new Padding(2);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl6
            // 
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = DockStyle.Right;
            this.BarDockControl6.Location = new System.Drawing.Point(1053, 38);
            this.BarDockControl6.Margin = new Padding(2);
            this.BarDockControl6.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl7
            // 
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = DockStyle.Right;
            this.BarDockControl7.Location = new System.Drawing.Point(1053, 38);
            this.BarDockControl7.Margin = new Padding(2);
            this.BarDockControl7.Size = new System.Drawing.Size(0, 486);
            // 
            // BarDockControl1
            // 
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = DockStyle.Right;
            this.BarDockControl1.Location = new System.Drawing.Point(1053, 38);
            this.BarDockControl1.Margin = new Padding(2);
            this.BarDockControl1.Size = new System.Drawing.Size(0, 486);
            // 
            // BarButtonItem8
            // 
            this.BarButtonItem8.Caption = "PRINT";
            this.BarButtonItem8.Id = 4;
            this.BarButtonItem8.Name = "BarButtonItem8";
            // 
            // TAMBAH
            // 
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { this.CETAKBUKTITARIKKANToolStripMenuItem });
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(239, 28);
            // 
            // CETAKBUKTITARIKKANToolStripMenuItem
            // 
            this.CETAKBUKTITARIKKANToolStripMenuItem.Name = "CETAKBUKTITARIKKANToolStripMenuItem";
            this.CETAKBUKTITARIKKANToolStripMenuItem.Size = new System.Drawing.Size(238, 24);
            this.CETAKBUKTITARIKKANToolStripMenuItem.Text = "CETAK BUKTI TARIKKAN";
            // 
            // FLISTTARIKKAN
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 16F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1053, 601);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.BarDockControl6);
            this.Controls.Add(this.BarDockControl7);
            this.Controls.Add(this.BarDockControl1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.BarDockControl8);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Controls.Add(this.BarDockControl2);
            this.Controls.Add(this.BarDockControl3);
            this.Controls.Add(this.BarDockControl4);
            this.Controls.Add(this.BarDockControl5);
            this.Margin = new Padding(2);
            this.Name = "FLISTTARIKKAN";
            this.Text = "LIST TARIKKAN";
            ((ISupportInitialize)BarManager1).EndInit();
            ((ISupportInitialize)GridView1).EndInit();
            ((ISupportInitialize)GridControl1).EndInit();
            ((ISupportInitialize)BarManager2).EndInit();
            ((ISupportInitialize)RepositoryItemComboBox2).EndInit();
            ((ISupportInitialize)RepositoryItemTextEdit1).EndInit();
            ((ISupportInitialize)RepositoryItemComboBox1).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Plain backing field and property pairs like this one only store the control; no event is
        /// wired through them.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem _KELUAR;
        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR { get => _KELUAR; set => _KELUAR = value; }

        private DevExpress.XtraBars.BarButtonItem _HAPUS;
        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS { get => _HAPUS; set => _HAPUS = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem6 { get => _BarButtonItem6; set => _BarButtonItem6 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem7 { get => _BarButtonItem7; set => _BarButtonItem7 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem9 { get => _BarButtonItem9; set => _BarButtonItem9 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem20;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem20 { get => _BarButtonItem20; set => _BarButtonItem20 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem19;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem19 { get => _BarButtonItem19; set => _BarButtonItem19 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem10 { get => _BarButtonItem10; set => _BarButtonItem10 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem11 { get => _BarButtonItem11; set => _BarButtonItem11 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem2 { get => _BarButtonItem2; set => _BarButtonItem2 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem3 { get => _BarButtonItem3; set => _BarButtonItem3 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem4 { get => _BarButtonItem4; set => _BarButtonItem4 = value; }

        private DevExpress.XtraBars.BarButtonItem _EDIT;
        internal virtual DevExpress.XtraBars.BarButtonItem EDIT { get => _EDIT; set => _EDIT = value; }

        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR { get => _BTNKELUAR; set => _BTNKELUAR = value; }

        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT { get => _BTNEDIT; set => _BTNEDIT = value; }

        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH { get => _BTNTAMBAH; set => _BTNTAMBAH = value; }

        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL { get => _BTNEXCEL; set => _BTNEXCEL = value; }

        private DevExpress.XtraBars.BarManager _BarManager1;
        internal virtual DevExpress.XtraBars.BarManager BarManager1 { get => _BarManager1; set => _BarManager1 = value; }

        private DevExpress.XtraBars.BarDockControl _barDockControlTop;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop { get => _barDockControlTop; set => _barDockControlTop = value; }

        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom { get => _barDockControlBottom; set => _barDockControlBottom = value; }

        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft { get => _barDockControlLeft; set => _barDockControlLeft = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl8;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl8 { get => _BarDockControl8; set => _BarDockControl8 = value; }

        private DevExpress.XtraGrid.GridControl _GridControl1;
        internal virtual DevExpress.XtraGrid.GridControl GridControl1 { get => _GridControl1; set => _GridControl1 = value; }

        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1 { get => _GridView1; set => _GridView1 = value; }

        private DevExpress.XtraBars.BarManager _BarManager2;
        internal virtual DevExpress.XtraBars.BarManager BarManager2 { get => _BarManager2; set => _BarManager2 = value; }

        private DevExpress.XtraBars.Bar _Bar3;
        internal virtual DevExpress.XtraBars.Bar Bar3 { get => _Bar3; set => _Bar3 = value; }

        /// <summary>
        /// Backing field for the add button; the setter below keeps exactly one ItemClick
        /// subscription on whichever item is current.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem _brtambah;
        /// <summary>
        /// The setter detaches BarButtonItem12_ItemClick from the old item before storing the new
        /// one, then attaches it to the new item. Replacing the item therefore never leaves a stale
        /// or doubled handler, and assigning null simply unhooks it.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brtambah
        {
            get => _brtambah;
            set
            {
                var withEventsField__brtambah = _brtambah;
                if (withEventsField__brtambah != null)
                {
                    withEventsField__brtambah.ItemClick -= BarButtonItem12_ItemClick;
                }

                _brtambah = value;
                if (_brtambah != null)
                {
                    _brtambah.ItemClick += BarButtonItem12_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _bredit;
        /// <summary>
        /// Same detach-then-attach pattern, routing clicks of the edit button to
        /// BarButtonItem13_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem bredit
        {
            get => _bredit;
            set
            {
                var withEventsField__bredit = _bredit;
                if (withEventsField__bredit != null)
                {
                    withEventsField__bredit.ItemClick -= BarButtonItem13_ItemClick;
                }

                _bredit = value;
                if (_bredit != null)
                {
                    _bredit.ItemClick += BarButtonItem13_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brhapus;
        /// <summary>
        /// Same pattern for the delete button, routing clicks to BarButtonItem14_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get => _brhapus;
            set
            {
                var withEventsField__brhapus = _brhapus;
                if (withEventsField__brhapus != null)
                {
                    withEventsField__brhapus.ItemClick -= BarButtonItem14_ItemClick;
                }

                _brhapus = value;
                if (_brhapus != null)
                {
                    _brhapus.ItemClick += BarButtonItem14_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brexport;
        /// <summary>
        /// Same pattern for the button captioned EXCEL, whose handler BarButtonItem1_ItemClick
        /// opens a print preview.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brexport
        {
            get => _brexport;
            set
            {
                var withEventsField__brexport = _brexport;
                if (withEventsField__brexport != null)
                {
                    withEventsField__brexport.ItemClick -= BarButtonItem1_ItemClick;
                }

                _brexport = value;
                if (_brexport != null)
                {
                    _brexport.ItemClick += BarButtonItem1_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brkeluar;
        /// <summary>
        /// Same pattern for the close button, routing clicks to BarButtonItem15_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get => _brkeluar;
            set
            {
                var withEventsField__brkeluar = _brkeluar;
                if (withEventsField__brkeluar != null)
                {
                    withEventsField__brkeluar.ItemClick -= BarButtonItem15_ItemClick;
                }

                _brkeluar = value;
                if (_brkeluar != null)
                {
                    _brkeluar.ItemClick += BarButtonItem15_ItemClick;
                }
            }
        }

        private DevExpress.XtraBars.Bar _Bar1;
        internal virtual DevExpress.XtraBars.Bar Bar1 { get => _Bar1; set => _Bar1 = value; }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem1 { get => _BarStaticItem1; set => _BarStaticItem1 = value; }

        private DevExpress.XtraBars.BarEditItem _CBOBULAN;
        /// <summary>
        /// The month editor carries two handlers, and both are moved together so the old item keeps
        /// neither; EditValueChanged is the one that reloads the grid.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
        {
            get => _CBOBULAN;
            set
            {
                var withEventsField__CBOBULAN = _CBOBULAN;
                if (withEventsField__CBOBULAN != null)
                {
                    withEventsField__CBOBULAN.EditValueChanged -= CBOBULAN_EditValueChanged;
                    withEventsField__CBOBULAN.ItemClick -= CBOBULAN_ItemClick;
                }

                _CBOBULAN = value;
                if (_CBOBULAN != null)
                {
                    _CBOBULAN.EditValueChanged += CBOBULAN_EditValueChanged;
                    _CBOBULAN.ItemClick += CBOBULAN_ItemClick;
                }
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2 { get => _RepositoryItemComboBox2; set => _RepositoryItemComboBox2 = value; }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem2 { get => _BarStaticItem2; set => _BarStaticItem2 = value; }

        private DevExpress.XtraBars.BarEditItem _TXTTAHUN;
        /// <summary>
        /// Wires EditValueChanged on the year editor, so a change of year reloads the grid and runs
        /// CEKTUTUPBUKU.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            get => _TXTTAHUN;
            set
            {
                var withEventsField__TXTTAHUN = _TXTTAHUN;
                if (withEventsField__TXTTAHUN != null)
                {
                    withEventsField__TXTTAHUN.EditValueChanged -= TXTTAHUN_EditValueChanged;
                }

                _TXTTAHUN = value;
                if (_TXTTAHUN != null)
                {
                    _TXTTAHUN.EditValueChanged += TXTTAHUN_EditValueChanged;
                }
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1 { get => _RepositoryItemTextEdit1; set => _RepositoryItemTextEdit1 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl5;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl5 { get => _BarDockControl5; set => _BarDockControl5 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl4;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4 { get => _BarDockControl4; set => _BarDockControl4 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl2;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2 { get => _BarDockControl2; set => _BarDockControl2 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl3;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3 { get => _BarDockControl3; set => _BarDockControl3 = value; }

        private DevExpress.XtraBars.BarEditItem _BarEditItem1;
        internal virtual DevExpress.XtraBars.BarEditItem BarEditItem1 { get => _BarEditItem1; set => _BarEditItem1 = value; }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1 { get => _RepositoryItemComboBox1; set => _RepositoryItemComboBox1 = value; }

        private DevExpress.XtraBars.BarDockControl _barDockControlRight;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight { get => _barDockControlRight; set => _barDockControlRight = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl6;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl6 { get => _BarDockControl6; set => _BarDockControl6 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl7;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl7 { get => _BarDockControl7; set => _BarDockControl7 = value; }

        private DevExpress.XtraBars.BarDockControl _BarDockControl1;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1 { get => _BarDockControl1; set => _BarDockControl1 = value; }

        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS { get => _BTNHAPUS; set => _BTNHAPUS = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem16;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem16 { get => _BarButtonItem16; set => _BarButtonItem16 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem17;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem17 { get => _BarButtonItem17; set => _BarButtonItem17 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem18;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem18 { get => _BarButtonItem18; set => _BarButtonItem18 = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem5 { get => _BarButtonItem5; set => _BarButtonItem5 = value; }

        private DevExpress.XtraBars.BarButtonItem _PRINT;
        internal virtual DevExpress.XtraBars.BarButtonItem PRINT { get => _PRINT; set => _PRINT = value; }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem8 { get => _BarButtonItem8; set => _BarButtonItem8 = value; }

        private DevExpress.XtraBars.BarButtonItem _TAMBAH;
        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH { get => _TAMBAH; set => _TAMBAH = value; }

        private ContextMenuStrip _ContextMenuStrip1;
        internal virtual ContextMenuStrip ContextMenuStrip1 { get => _ContextMenuStrip1; set => _ContextMenuStrip1 = value; }

        private ToolStripMenuItem _CETAKBUKTITARIKKANToolStripMenuItem;
        /// <summary>
        /// Wires the context-menu item's Click, which opens FCETAKBUKTITARIKKAN.
        /// </summary>
        internal virtual ToolStripMenuItem CETAKBUKTITARIKKANToolStripMenuItem
        {
            get => _CETAKBUKTITARIKKANToolStripMenuItem;
            set
            {
                var withEventsField__CETAKBUKTITARIKKANToolStripMenuItem = _CETAKBUKTITARIKKANToolStripMenuItem;
                if (withEventsField__CETAKBUKTITARIKKANToolStripMenuItem != null)
                {
                    withEventsField__CETAKBUKTITARIKKANToolStripMenuItem.Click -= CETAKBUKTITARIKKANToolStripMenuItem_Click;
                }

                _CETAKBUKTITARIKKANToolStripMenuItem = value;
                if (_CETAKBUKTITARIKKANToolStripMenuItem != null)
                {
                    _CETAKBUKTITARIKKANToolStripMenuItem.Click += CETAKBUKTITARIKKANToolStripMenuItem_Click;
                }
            }
        }

        /// <summary>
        /// Maps the combo's three-letter month text to a number by comparing it, as text, against
        /// each name in turn. For example, MAR fails the JAN and FEB tests and sets int_bulan to 3.
        /// A value that matches no name, including null, leaves int_bulan unchanged, so the query
        /// uses the last matched month or 0.
        /// </summary>
        public void bulan()
        {
            try
            {
                // The value is read once so that all twelve comparisons test the same object.
                object objCboValue = CBOBULAN.EditValue;
                if (Operators.ConditionalCompareObjectEqual(objCboValue, "JAN", false))
                {
                    int_bulan = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "FEB", false))
                {
                    int_bulan = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "MAR", false))
                {
                    int_bulan = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "APR", false))
                {
                    int_bulan = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "MAY", false))
                {
                    int_bulan = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "JUN", false))
                {
                    int_bulan = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "JUL", false))
                {
                    int_bulan = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "AUG", false))
                {
                    int_bulan = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "SEP", false))
                {
                    int_bulan = 9;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "OCT", false))
                {
                    int_bulan = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "NOV", false))
                {
                    int_bulan = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(objCboValue, "DEC", false))
                {
                    int_bulan = 12;
                }
            }
            catch (Exception ex)
            {
                // Any comparison failure is reported with a fixed message box; int_bulan keeps its
                // earlier value and the caller goes on to query with it.
                ProjectData.SetProjectError(ex);
                Exception ex1 = ex;
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Error);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Turns off in-place editing for every column now in GridView1. It must run after the data
        /// is bound, because binding a new table can create the columns it has to cover.
        /// </summary>
        public void Read_only()
        {
            int loopTo = GridView1.Columns.Count - 1;
            for (int a = 0; a <= loopTo; a++)
            {
                GridView1.Columns[a].OptionsColumn.AllowEdit = false;
            }
        }

        public void data_record()
        {
            bulan();
            try
            {
                // Opens the shared connection held in Koneksi before the adapter uses
                // Koneksi.konek.
                Koneksi.bukaDB();
                var ad = new MySql.Data.MySqlClient.MySqlDataAdapter("select * from vwtarikan WHERE MONTH(tanggal) = @bulan AND YEAR(tanggal) = @tahun order by tanggal desc", Koneksi.konek);
                ad.SelectCommand.Parameters.AddWithValue("@bulan", int_bulan);
                // The year text is converted to an integer here. A blank or non-numeric value
                // throws, which jumps to the catch, so the grid keeps its previous data.
                ad.SelectCommand.Parameters.AddWithValue("@tahun", Conversions.ToInteger(TXTTAHUN.EditValue));
                // A new table is built on each call and replaces the old data source, so rows from
                // an earlier month never remain.
                var dt = new DataTable();
                ad.Fill(dt);
                GridControl1.DataSource = dt;
                // Shows jumlah with two decimal places. If the view returns no such column, the
                // lookup yields null, and the resulting exception is caught and shown like a query
                // error.
                GridView1.Columns["jumlah"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["jumlah"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // Errors are shown as the exception message only. Execution then continues to
                // Read_only, so the grid is locked whether or not the load worked.
                ProjectData.SetProjectError(ex);
                Exception ex1 = ex;
                Interaction.MsgBox(ex1.Message);
                ProjectData.ClearProjectError();
            }

            Read_only();
        }

        /// <summary>
        /// Seeds the editors with the current month and year, loads the data, and then adds totals
        /// and the context menu.
        /// </summary>
        private void FLISTTARIKKAN_Load(object sender, EventArgs e)
        {
            // Formatting with the invariant culture gives English abbreviations such as Mar, and
            // upper-casing turns that into MAR, which matches the combo's JAN to DEC items that
            // bulan recognises.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            // The year is stored as text, such as four digits; data_record converts it back to an
            // integer for @tahun.
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            // Called explicitly so the grid has columns before the summaries below refer to
            // jumlah.
            data_record();
            var withBlock = GridView1;
            // Turns on the footer so that the jumlah sum added below has a place to appear.
            withBlock.OptionsView.ShowFooter = true;
            // Guards against a view without jumlah, because Columns["jumlah"] is null in that case
            // and adding summaries to it would throw.
            if (withBlock.Columns["jumlah"] != null)
            {
                // Adds a footer total and a per-group total of jumlah, both with two decimals, so
                // three rows of 100, 250.5 and 49.5 show 400.00.
                withBlock.Columns["jumlah"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "jumlah", "{0:n2}");
                withBlock.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "jumlah", withBlock.Columns["jumlah"], "{0:n2}");
            }
            withBlock = null;
            // Attaches the print menu to the grid, so right-clicking anywhere on it offers CETAK
            // BUKTI TARIKKAN.
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
        }

        /// <summary>
        /// Add button: shows the shared FEDITTARIKKAN instance, brings it forward and then calls
        /// its kodeotomatis method. No row data is copied in, unlike the edit path.
        /// </summary>
        private void BarButtonItem12_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            My.MyProject.Forms.FEDITTARIKKAN.Show();
            My.MyProject.Forms.FEDITTARIKKAN.Focus();
            My.MyProject.Forms.FEDITTARIKKAN.kodeotomatis();
        }

        /// <summary>
        /// Delete button: it does nothing without a focused row. Otherwise it asks for confirmation
        /// by kodetarikkan, deletes that key from trtarikkan and reloads the list.
        /// </summary>
        private void BarButtonItem14_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }

            // Closes the reader Koneksi shares so that the shared connection is free for the
            // command created below.
            Koneksi.sqlReader.Close();
            if (Interaction.MsgBox("Apakah kodetarikkan " + GridView1.GetFocusedDataRow()["kodetarikkan"] + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                try
                {
                    // The key is passed as a parameter, and the command runs on
                    // Koneksi.sqlConnection rather than on Koneksi.konek, which data_record uses.
                    Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trtarikkan where kodetarikkan = @kodetarikkan", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodetarikkan", GridView1.GetFocusedDataRow()["kodetarikkan"]);
                    // The delete is carried out through ExecuteReader, which leaves a reader open
                    // on the shared connection; it is closed again after the try block.
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    Exception ex1 = ex;
                    // Failures show the full exception text, including the stack, rather than only
                    // the message that data_record shows.
                    Interaction.MsgBox(ex1.ToString());
                    ProjectData.ClearProjectError();
                }

                // Runs whether or not the delete succeeded, and the reload then shows the table's
                // current state.
                Koneksi.sqlReader.Close();
                data_record();
            }
        }

        /// <summary>
        /// Edit button: it does nothing without a focused row. Otherwise it shows FEDITTARIKKAN
        /// first and then copies the row's key, date, jenissimpanan, kodeanggota and jumlah into
        /// that form's editors.
        /// </summary>
        private void BarButtonItem13_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }

            My.MyProject.Forms.FEDITTARIKKAN.Show();
            My.MyProject.Forms.FEDITTARIKKAN.Focus();
            My.MyProject.Forms.FEDITTARIKKAN.TextEdit1.Text = GridView1.GetFocusedDataRow()["kodetarikkan"].ToString();
            // The date column is converted to a DateTime for the picker; a null or unparsable
            // value would throw here, part-way through filling the form.
            My.MyProject.Forms.FEDITTARIKKAN.DateTimePicker1.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()["tanggal"]);
            My.MyProject.Forms.FEDITTARIKKAN.lookupeditjenis.Text = GridView1.GetFocusedDataRow()["jenissimpanan"].ToString();
            // The member is set by EditValue, so the lookup selects by key, while the type is set
            // through Text as displayed text.
            My.MyProject.Forms.FEDITTARIKKAN.lookupeditanggota.EditValue = GridView1.GetFocusedDataRow()["kodeanggota"].ToString();
            My.MyProject.Forms.FEDITTARIKKAN.TextBox1.Text = GridView1.GetFocusedDataRow()["jumlah"].ToString();
        }

        /// <summary>
        /// Opens the DevExpress ribbon print preview of the grid as it now stands, with its filters
        /// and summaries; exporting happens from inside that preview.
        /// </summary>
        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// Close button: the form closes only after a Yes answer to the confirmation.
        /// </summary>
        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Tarikkan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// A change of month reloads the grid first and then runs CEKTUTUPBUKU against the new
        /// selection.
        /// </summary>
        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
            CEKTUTUPBUKU();
        }

        /// <summary>
        /// A change of year follows the same order as a change of month: reload first, then
        /// CEKTUTUPBUKU.
        /// </summary>
        private void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
            CEKTUTUPBUKU();
        }

        /// <summary>
        /// Opens FCETAKBUKTITARIKKAN modally, so this list is blocked until that form closes; no
        /// row data is passed from here.
        /// </summary>
        private void CETAKBUKTITARIKKANToolStripMenuItem_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.FCETAKBUKTITARIKKAN.ShowDialog();
        }

        private void CBOBULAN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }
    }
}
