/*
 * Shows patient registrations for one month and year, read from the MySQL view vwpendaftaranheader
 * into a DevExpress grid, and lets the user add, edit, delete, print-preview or leave. The month
 * combo and year box in the top bar drive data_record, which turns the month text into a number
 * via bulan, fills the grid and locks every column; changing either value reloads the grid and
 * then calls CEKTUTUPBUKU. Add and edit both open the shared FPENDAFTARANPASIENEDIT instance, and
 * edit fills it from the focused grid row. Delete removes the row from trpendaftaran, writes a log
 * row through hapustrhistori and reloads, closing the shared Koneksi reader before each new
 * command.
 */
using System;
using System.ComponentModel;
using System.Globalization;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using DevExpress.Utils.Menu;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using MySql.Data.MySqlClient;
using System.Data;
using System.Windows.Forms;
using System.Drawing;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;


namespace TALDEDOR
{
    [DesignerGenerated]
    public partial class FLISTPENDAFTARANPASIEN : DevExpress.XtraEditors.XtraForm
    {
        private IContainer components;

        private BarButtonItem _BRTAMBAH;
        private BarButtonItem _bredit;
        private BarButtonItem _brhapus;
        private BarButtonItem _BREXCEL;
        private BarButtonItem _BRKELUAR;
        private BarEditItem _CBOBULAN;
        private BarEditItem _TXTTAHUN;

        /// <summary>
        /// Subscribing Load before InitializeComponent is harmless, because Load is raised only
        /// when the form is first shown. By then every designer-assigned property setter below has
        /// wired its click or value-changed handler.
        /// </summary>
        public FLISTPENDAFTARANPASIEN()
        {
            this.Load += new System.EventHandler(this.FLISTPENDAFTARANPASIEN_Load);
            InitializeComponent();
        }

        /// <summary>
        /// Disposes the designer container, which holds both bar managers and the context menu.
        /// base.Dispose runs in the finally block, so the form is torn down even if disposing the
        /// container throws.
        /// </summary>
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Builds two bar managers. BarManager1 holds the BTN* buttons but no bars, so none of
        /// those buttons is shown. BarManager2 owns Bar3, the bottom status bar carrying the BR*
        /// buttons, and Bar1, the top bar with the BULAN combo (items JAN to DEC) and the TAHUN
        /// text box, which is 62 pixels wide. The grid fills the client area and shows an
        /// auto-filter row. Assigning BRTAMBAH, bredit, brhapus, BREXCEL, BRKELUAR, CBOBULAN and
        /// TXTTAHUN here goes through their property setters, which attach the event handlers.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new Container();
            this.CETAKULANGSALESINVOICESToolStripMenuItem = new ToolStripMenuItem();
            this.BarButtonItem10 = new BarButtonItem();
            this.BarDockControl7 = new BarDockControl();
            this.BarButtonItem11 = new BarButtonItem();
            this.barDockControlLeft = new BarDockControl();
            this.BarManager1 = new BarManager(this.components);
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.BarDockControl1 = new BarDockControl();
            this.BTNTAMBAH = new BarButtonItem();
            this.BTNEDIT = new BarButtonItem();
            this.BTNHAPUS = new BarButtonItem();
            this.BTNEXCEL = new BarButtonItem();
            this.BTNKELUAR = new BarButtonItem();
            this.EDIT = new BarButtonItem();
            this.KELUAR = new BarButtonItem();
            this.PRINT = new BarButtonItem();
            this.HAPUS = new BarButtonItem();
            this.BarButtonItem5 = new BarButtonItem();
            this.BarButtonItem4 = new BarButtonItem();
            this.BarButtonItem3 = new BarButtonItem();
            this.BarButtonItem2 = new BarButtonItem();
            this.TAMBAH = new BarButtonItem();
            this.ContextMenuStrip1 = new ContextMenuStrip(this.components);
            this.CETAKULANGSURATJALANToolStripMenuItem = new ToolStripMenuItem();
            this.BarDockControl6 = new BarDockControl();
            this.RepositoryItemComboBox1 = new RepositoryItemComboBox();
            this.BarStaticItem2 = new BarStaticItem();
            this.CBOBULAN = new BarEditItem();
            this.RepositoryItemComboBox2 = new RepositoryItemComboBox();
            this.BarStaticItem1 = new BarStaticItem();
            this.Bar1 = new Bar();
            this.TXTTAHUN = new BarEditItem();
            this.RepositoryItemTextEdit1 = new RepositoryItemTextEdit();
            this.BREXCEL = new BarButtonItem();
            this.barDockControlRight = new BarDockControl();
            this.BarButtonItem6 = new BarButtonItem();
            this.BarButtonItem7 = new BarButtonItem();
            this.BarButtonItem8 = new BarButtonItem();
            this.BarButtonItem9 = new BarButtonItem();
            this.GridControl1 = new GridControl();
            this.GridView1 = new GridView();
            this.BarManager2 = new BarManager(this.components);
            this.Bar3 = new Bar();
            this.BRTAMBAH = new BarButtonItem();
            this.bredit = new BarButtonItem();
            this.brhapus = new BarButtonItem();
            this.BRKELUAR = new BarButtonItem();
            this.BarDockControl5 = new BarDockControl();
            this.BarDockControl4 = new BarDockControl();
            this.BarDockControl2 = new BarDockControl();
            this.BarDockControl3 = new BarDockControl();
            this.BarEditItem1 = new BarEditItem();
            ((ISupportInitialize)this.BarManager1).BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            ((ISupportInitialize)this.RepositoryItemComboBox1).BeginInit();
            ((ISupportInitialize)this.RepositoryItemComboBox2).BeginInit();
            ((ISupportInitialize)this.RepositoryItemTextEdit1).BeginInit();
            ((ISupportInitialize)this.GridControl1).BeginInit();
            ((ISupportInitialize)this.GridView1).BeginInit();
            ((ISupportInitialize)this.BarManager2).BeginInit();
            this.SuspendLayout();
            // 
            // CETAKULANGSALESINVOICESToolStripMenuItem
            // 
            this.CETAKULANGSALESINVOICESToolStripMenuItem.Name = "CETAKULANGSALESINVOICESToolStripMenuItem";
            this.CETAKULANGSALESINVOICESToolStripMenuItem.Size = new Size(286, 24);
            this.CETAKULANGSALESINVOICESToolStripMenuItem.Text = "CETAK ULANG SALES INVOICES";
            // 
            // BarButtonItem10
            // 
            this.BarButtonItem10.Caption = "TAMBAH";
            this.BarButtonItem10.Id = 0;
            this.BarButtonItem10.Name = "BarButtonItem10";
            // 
            // BarDockControl7
            // 
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = DockStyle.Right;
            this.BarDockControl7.Location = new Point(832, 36);
            this.BarDockControl7.Manager = null;
            this.BarDockControl7.Margin = new Padding(2);
            this.BarDockControl7.Size = new Size(0, 396);
            // 
            // BarButtonItem11
            // 
            this.BarButtonItem11.Caption = "TAMBAH";
            this.BarButtonItem11.Id = 0;
            this.BarButtonItem11.Name = "BarButtonItem11";
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 36);
            this.barDockControlLeft.Manager = this.BarManager1;
            this.barDockControlLeft.Margin = new Padding(2, 3, 2, 3);
            this.barDockControlLeft.Size = new Size(0, 396);
            // 
            // BarManager1
            // 
            this.BarManager1.DockControls.Add(this.barDockControlTop);
            this.BarManager1.DockControls.Add(this.barDockControlBottom);
            this.BarManager1.DockControls.Add(this.barDockControlLeft);
            this.BarManager1.DockControls.Add(this.BarDockControl1);
            this.BarManager1.Form = this;
            this.BarManager1.Items.AddRange(new BarItem[] { this.BTNTAMBAH, this.BTNEDIT, this.BTNHAPUS, this.BTNEXCEL, this.BTNKELUAR });
            this.BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 36);
            this.barDockControlTop.Manager = this.BarManager1;
            this.barDockControlTop.Margin = new Padding(2, 3, 2, 3);
            this.barDockControlTop.Size = new Size(832, 0);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 432);
            this.barDockControlBottom.Manager = this.BarManager1;
            this.barDockControlBottom.Margin = new Padding(2, 3, 2, 3);
            this.barDockControlBottom.Size = new Size(832, 0);
            // 
            // BarDockControl1
            // 
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = DockStyle.Right;
            this.BarDockControl1.Location = new Point(832, 36);
            this.BarDockControl1.Manager = this.BarManager1;
            this.BarDockControl1.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl1.Size = new Size(0, 396);
            // 
            // BTNTAMBAH
            // 
            this.BTNTAMBAH.Caption = "TAMBAH";
            this.BTNTAMBAH.Id = 0;
            this.BTNTAMBAH.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            this.BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEDIT
            // 
            this.BTNEDIT.Caption = "EDIT";
            this.BTNEDIT.Id = 1;
            this.BTNEDIT.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            this.BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNHAPUS
            // 
            this.BTNHAPUS.Caption = "HAPUS";
            this.BTNHAPUS.Id = 2;
            this.BTNHAPUS.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            this.BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BTNEXCEL
            // 
            this.BTNEXCEL.Caption = "EXCEL";
            this.BTNEXCEL.Id = 3;
            this.BTNEXCEL.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            this.BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BTNKELUAR
            // 
            this.BTNKELUAR.Caption = "KELUAR";
            this.BTNKELUAR.Id = 4;
            this.BTNKELUAR.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            this.BTNKELUAR.Name = "BTNKELUAR";
            // 
            // EDIT
            // 
            this.EDIT.Caption = "EDIT";
            this.EDIT.Id = 1;
            this.EDIT.Name = "EDIT";
            // 
            // KELUAR
            // 
            this.KELUAR.Caption = "KELUAR";
            this.KELUAR.Id = 5;
            this.KELUAR.Name = "KELUAR";
            // 
            // PRINT
            // 
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";
            // 
            // HAPUS
            // 
            this.HAPUS.Caption = "HAPUS";
            this.HAPUS.Id = 2;
            this.HAPUS.Name = "HAPUS";
            // 
            // BarButtonItem5
            // 
            this.BarButtonItem5.Caption = "EDIT";
            this.BarButtonItem5.Id = 1;
            this.BarButtonItem5.Name = "BarButtonItem5";
            // 
            // BarButtonItem4
            // 
            this.BarButtonItem4.Caption = "KELUAR";
            this.BarButtonItem4.Id = 5;
            this.BarButtonItem4.Name = "BarButtonItem4";
            // 
            // BarButtonItem3
            // 
            this.BarButtonItem3.Caption = "PRINT";
            this.BarButtonItem3.Id = 4;
            this.BarButtonItem3.Name = "BarButtonItem3";
            // 
            // BarButtonItem2
            // 
            this.BarButtonItem2.Caption = "HAPUS";
            this.BarButtonItem2.Id = 2;
            this.BarButtonItem2.Name = "BarButtonItem2";
            // 
            // TAMBAH
            // 
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.ImageScalingSize = new Size(24, 24);
            this.ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { this.CETAKULANGSALESINVOICESToolStripMenuItem, this.CETAKULANGSURATJALANToolStripMenuItem });
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new Size(287, 52);
            // 
            // CETAKULANGSURATJALANToolStripMenuItem
            // 
            this.CETAKULANGSURATJALANToolStripMenuItem.Name = "CETAKULANGSURATJALANToolStripMenuItem";
            this.CETAKULANGSURATJALANToolStripMenuItem.Size = new Size(286, 24);
            this.CETAKULANGSURATJALANToolStripMenuItem.Text = "CETAK ULANG SURAT JALAN";
            // 
            // BarDockControl6
            // 
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = DockStyle.Right;
            this.BarDockControl6.Location = new Point(832, 36);
            this.BarDockControl6.Manager = null;
            this.BarDockControl6.Margin = new Padding(2);
            this.BarDockControl6.Size = new Size(0, 396);
            // 
            // RepositoryItemComboBox1
            // 
            this.RepositoryItemComboBox1.AutoHeight = false;
            this.RepositoryItemComboBox1.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // 
            // BarStaticItem2
            // 
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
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
            this.RepositoryItemComboBox2.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // 
            // BarStaticItem1
            // 
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            // 
            // Bar1
            // 
            this.Bar1.BarName = "Custom 3";
            this.Bar1.DockCol = 0;
            this.Bar1.DockRow = 0;
            this.Bar1.DockStyle = BarDockStyle.Top;
            this.Bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
                new LinkPersistInfo(this.BarStaticItem1),
                new LinkPersistInfo(this.CBOBULAN),
                new LinkPersistInfo(this.BarStaticItem2),
                new LinkPersistInfo(BarLinkUserDefines.Width, this.TXTTAHUN, "", false, true, true, 62) });
            this.Bar1.Text = "Custom 3";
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
            // BREXCEL
            // 
            this.BREXCEL.Caption = "EXCEL";
            this.BREXCEL.Id = 3;
            this.BREXCEL.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            this.BREXCEL.Name = "BREXCEL";
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(832, 36);
            this.barDockControlRight.Manager = null;
            this.barDockControlRight.Margin = new Padding(2);
            this.barDockControlRight.Size = new Size(0, 396);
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
            // BarButtonItem8
            // 
            this.BarButtonItem8.Caption = "PRINT";
            this.BarButtonItem8.Id = 4;
            this.BarButtonItem8.Name = "BarButtonItem8";
            // 
            // BarButtonItem9
            // 
            this.BarButtonItem9.Caption = "HAPUS";
            this.BarButtonItem9.Id = 2;
            this.BarButtonItem9.Name = "BarButtonItem9";
            // 
            // GridControl1
            // 
            this.GridControl1.Dock = DockStyle.Fill;
            this.GridControl1.EmbeddedNavigator.Margin = new Padding(2, 3, 2, 3);
            this.GridControl1.Location = new Point(0, 36);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Margin = new Padding(2, 3, 2, 3);
            this.GridControl1.MenuManager = this.BarManager2;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new Size(832, 396);
            this.GridControl1.TabIndex = 36;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new BaseView[] { this.GridView1 });
            // 
            // GridView1
            // 
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // BarManager2
            // 
            this.BarManager2.Bars.AddRange(new Bar[] { this.Bar3, this.Bar1 });
            this.BarManager2.DockControls.Add(this.BarDockControl5);
            this.BarManager2.DockControls.Add(this.BarDockControl4);
            this.BarManager2.DockControls.Add(this.BarDockControl2);
            this.BarManager2.DockControls.Add(this.BarDockControl3);
            this.BarManager2.Form = this;
            this.BarManager2.Items.AddRange(new BarItem[] { this.BRTAMBAH, this.bredit, this.brhapus, this.BREXCEL, this.BRKELUAR, this.BarStaticItem1, this.BarEditItem1, this.BarStaticItem2, this.TXTTAHUN, this.CBOBULAN });
            this.BarManager2.MaxItemId = 10;
            this.BarManager2.RepositoryItems.AddRange(new RepositoryItem[] { this.RepositoryItemComboBox1, this.RepositoryItemTextEdit1, this.RepositoryItemComboBox2 });
            this.BarManager2.StatusBar = this.Bar3;
            // 
            // Bar3
            // 
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = BarCanDockStyle.Bottom;
            this.Bar3.DockCol = 0;
            this.Bar3.DockRow = 0;
            this.Bar3.DockStyle = BarDockStyle.Bottom;
            this.Bar3.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
                new LinkPersistInfo(this.BRTAMBAH),
                new LinkPersistInfo(this.bredit),
                new LinkPersistInfo(this.brhapus),
                new LinkPersistInfo(this.BREXCEL),
                new LinkPersistInfo(this.BRKELUAR) });
            this.Bar3.OptionsBar.AllowQuickCustomization = false;
            this.Bar3.OptionsBar.DrawDragBorder = false;
            this.Bar3.OptionsBar.UseWholeRow = true;
            this.Bar3.Text = "Status bar";
            // 
            // BRTAMBAH
            // 
            this.BRTAMBAH.Caption = "TAMBAH";
            this.BRTAMBAH.Id = 0;
            this.BRTAMBAH.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            this.BRTAMBAH.Name = "BRTAMBAH";
            // 
            // bredit
            // 
            this.bredit.Caption = "EDIT";
            this.bredit.Id = 1;
            this.bredit.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            this.bredit.Name = "bredit";
            // 
            // brhapus
            // 
            this.brhapus.Caption = "HAPUS";
            this.brhapus.Id = 2;
            this.brhapus.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            this.brhapus.Name = "brhapus";
            // 
            // BRKELUAR
            // 
            this.BRKELUAR.Caption = "KELUAR";
            this.BRKELUAR.Id = 4;
            this.BRKELUAR.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            this.BRKELUAR.Name = "BRKELUAR";
            // 
            // BarDockControl5
            // 
            this.BarDockControl5.CausesValidation = false;
            this.BarDockControl5.Dock = DockStyle.Top;
            this.BarDockControl5.Location = new Point(0, 0);
            this.BarDockControl5.Manager = this.BarManager2;
            this.BarDockControl5.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl5.Size = new Size(832, 36);
            // 
            // BarDockControl4
            // 
            this.BarDockControl4.CausesValidation = false;
            this.BarDockControl4.Dock = DockStyle.Bottom;
            this.BarDockControl4.Location = new Point(0, 432);
            this.BarDockControl4.Manager = this.BarManager2;
            this.BarDockControl4.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl4.Size = new Size(832, 74);
            // 
            // BarDockControl2
            // 
            this.BarDockControl2.CausesValidation = false;
            this.BarDockControl2.Dock = DockStyle.Left;
            this.BarDockControl2.Location = new Point(0, 36);
            this.BarDockControl2.Manager = this.BarManager2;
            this.BarDockControl2.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl2.Size = new Size(0, 396);
            // 
            // BarDockControl3
            // 
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = DockStyle.Right;
            this.BarDockControl3.Location = new Point(832, 36);
            this.BarDockControl3.Manager = this.BarManager2;
            this.BarDockControl3.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl3.Size = new Size(0, 396);
            // 
            // BarEditItem1
            // 
            this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
            this.BarEditItem1.Id = 6;
            this.BarEditItem1.Name = "BarEditItem1";
            // 
            // FLISTPENDAFTARANPASIEN
            // 
            this.AutoScaleDimensions = new SizeF(7f, 16f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(832, 506);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.BarDockControl7);
            this.Controls.Add(this.BarDockControl6);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.BarDockControl1);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Controls.Add(this.BarDockControl2);
            this.Controls.Add(this.BarDockControl3);
            this.Controls.Add(this.BarDockControl4);
            this.Controls.Add(this.BarDockControl5);
            this.Name = "FLISTPENDAFTARANPASIEN";
            this.Text = "LIST PENDAFTARAN PASIEN";
            ((ISupportInitialize)this.BarManager1).EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            ((ISupportInitialize)this.RepositoryItemComboBox1).EndInit();
            ((ISupportInitialize)this.RepositoryItemComboBox2).EndInit();
            ((ISupportInitialize)this.RepositoryItemTextEdit1).EndInit();
            ((ISupportInitialize)this.GridControl1).EndInit();
            ((ISupportInitialize)this.GridView1).EndInit();
            ((ISupportInitialize)this.BarManager2).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal virtual ToolStripMenuItem CETAKULANGSALESINVOICESToolStripMenuItem { get; set; }

        internal virtual BarButtonItem BarButtonItem10 { get; set; }

        internal virtual BarDockControl BarDockControl7 { get; set; }

        internal virtual BarButtonItem BarButtonItem11 { get; set; }

        internal virtual BarDockControl barDockControlLeft { get; set; }

        internal virtual BarManager BarManager1 { get; set; }

        internal virtual BarDockControl barDockControlTop { get; set; }

        internal virtual BarDockControl barDockControlBottom { get; set; }

        internal virtual BarDockControl BarDockControl1 { get; set; }

        internal virtual GridControl GridControl1 { get; set; }

        internal virtual GridView GridView1 { get; set; }

        internal virtual BarManager BarManager2 { get; set; }

        internal virtual Bar Bar3 { get; set; }

        internal virtual BarButtonItem BRTAMBAH
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _BRTAMBAH;
            }

            // Moves the click handler from the old item to the new one, so reassigning the
            // property never leaves two items, or one item twice, calling BRTAMBAH_ItemClick. The
            // -= works on a freshly built delegate because delegates with the same target and
            // method compare equal. The setters below for bredit, brhapus, BREXCEL, BRKELUAR,
            // CBOBULAN and TXTTAHUN follow the same pattern.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(BRTAMBAH_ItemClick);
                BarButtonItem brtambah = _BRTAMBAH;
                if (brtambah != null)
                {
                    brtambah.ItemClick -= value2;
                }

                _BRTAMBAH = value;
                brtambah = _BRTAMBAH;
                if (brtambah != null)
                {
                    brtambah.ItemClick += value2;
                }
            }
        }

        internal virtual BarButtonItem bredit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _bredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(bredit_ItemClick);
                BarButtonItem _bredit = this._bredit;
                if (_bredit != null)
                {
                    _bredit.ItemClick -= value2;
                }

                this._bredit = value;
                _bredit = this._bredit;
                if (_bredit != null)
                {
                    _bredit.ItemClick += value2;
                }
            }
        }

        internal virtual BarButtonItem brhapus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _brhapus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(brhapus_ItemClick);
                BarButtonItem brhapus = _brhapus;
                if (brhapus != null)
                {
                    brhapus.ItemClick -= value2;
                }

                _brhapus = value;
                brhapus = _brhapus;
                if (brhapus != null)
                {
                    brhapus.ItemClick += value2;
                }
            }
        }

        internal virtual BarButtonItem BREXCEL
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _BREXCEL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(BREXCEL_ItemClick);
                BarButtonItem brexcel = _BREXCEL;
                if (brexcel != null)
                {
                    brexcel.ItemClick -= value2;
                }

                _BREXCEL = value;
                brexcel = _BREXCEL;
                if (brexcel != null)
                {
                    brexcel.ItemClick += value2;
                }
            }
        }

        internal virtual BarButtonItem BRKELUAR
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _BRKELUAR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(BRKELUAR_ItemClick);
                BarButtonItem brkeluar = _BRKELUAR;
                if (brkeluar != null)
                {
                    brkeluar.ItemClick -= value2;
                }

                _BRKELUAR = value;
                brkeluar = _BRKELUAR;
                if (brkeluar != null)
                {
                    brkeluar.ItemClick += value2;
                }
            }
        }

        internal virtual Bar Bar1 { get; set; }

        internal virtual BarStaticItem BarStaticItem1 { get; set; }

        internal virtual BarEditItem CBOBULAN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _CBOBULAN;
            }

            // Hooks EditValueChanged rather than a click, so every change of the selected month
            // reloads the grid.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(CBOBULAN_EditValueChanged);
                BarEditItem _CBOBULAN = this._CBOBULAN;
                if (_CBOBULAN != null)
                {
                    _CBOBULAN.EditValueChanged -= value2;
                }

                this._CBOBULAN = value;
                _CBOBULAN = this._CBOBULAN;
                if (_CBOBULAN != null)
                {
                    _CBOBULAN.EditValueChanged += value2;
                }
            }
        }

        internal virtual RepositoryItemComboBox RepositoryItemComboBox2 { get; set; }

        internal virtual BarStaticItem BarStaticItem2 { get; set; }

        internal virtual BarEditItem TXTTAHUN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _TXTTAHUN;
            }

            // Hooks EditValueChanged, so each change to the year text triggers a reload; typing a
            // multi-digit year fires it once per change.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(TXTTAHUN_EditValueChanged);
                BarEditItem _TXTTAHUN = this._TXTTAHUN;
                if (_TXTTAHUN != null)
                {
                    _TXTTAHUN.EditValueChanged -= value2;
                }

                this._TXTTAHUN = value;
                _TXTTAHUN = this._TXTTAHUN;
                if (_TXTTAHUN != null)
                {
                    _TXTTAHUN.EditValueChanged += value2;
                }
            }
        }

        internal virtual RepositoryItemTextEdit RepositoryItemTextEdit1 { get; set; }

        internal virtual BarDockControl BarDockControl5 { get; set; }

        internal virtual BarDockControl BarDockControl4 { get; set; }

        internal virtual BarDockControl BarDockControl2 { get; set; }

        internal virtual BarDockControl BarDockControl3 { get; set; }

        internal virtual BarEditItem BarEditItem1 { get; set; }

        internal virtual RepositoryItemComboBox RepositoryItemComboBox1 { get; set; }

        internal virtual BarDockControl BarDockControl6 { get; set; }

        internal virtual BarDockControl barDockControlRight { get; set; }

        internal virtual BarButtonItem BTNTAMBAH { get; set; }

        internal virtual BarButtonItem BTNEDIT { get; set; }

        internal virtual BarButtonItem BTNHAPUS { get; set; }

        internal virtual BarButtonItem BTNEXCEL { get; set; }

        internal virtual BarButtonItem BTNKELUAR { get; set; }

        internal virtual BarButtonItem EDIT { get; set; }

        internal virtual BarButtonItem KELUAR { get; set; }

        internal virtual BarButtonItem PRINT { get; set; }

        internal virtual BarButtonItem HAPUS { get; set; }

        internal virtual BarButtonItem BarButtonItem5 { get; set; }

        internal virtual BarButtonItem BarButtonItem4 { get; set; }

        internal virtual BarButtonItem BarButtonItem3 { get; set; }

        internal virtual BarButtonItem BarButtonItem2 { get; set; }

        internal virtual BarButtonItem TAMBAH { get; set; }

        internal virtual ContextMenuStrip ContextMenuStrip1 { get; set; }

        internal virtual ToolStripMenuItem CETAKULANGSURATJALANToolStripMenuItem { get; set; }

        internal virtual BarButtonItem BarButtonItem6 { get; set; }

        internal virtual BarButtonItem BarButtonItem7 { get; set; }

        internal virtual BarButtonItem BarButtonItem8 { get; set; }

        internal virtual BarButtonItem BarButtonItem9 { get; set; }

        private int HAKTAMBAH;
        private int HAKEDIT;
        private int HAKHAPUS;
        private DataTable dttable;
        /// <summary>
        /// Month number from 1 to 12, set by bulan from the combo text and read by data_record. It
        /// stays 0 until a month name has matched, and otherwise keeps its last matched value.
        /// </summary>
        private int int_bulan;

        /// <summary>
        /// Uses the project-wide default instance of FPENDAFTARANPASIENEDIT, the same one edit
        /// fills, then calls kodeotomatis on it after showing it.
        /// </summary>
        void BRTAMBAH_ItemClick(object sender, ItemClickEventArgs e)
        {
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.Focus();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.Show();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.kodeotomatis();
        }

        /// <summary>
        /// Maps the three-letter combo text to a month number, for example "MAR" gives 3. Any text
        /// outside the twelve cases, including an empty or null value, matches no case and leaves
        /// int_bulan as it was.
        /// </summary>
        public void bulan()
        {
            try
            {
                switch (Conversions.ToString(CBOBULAN.EditValue))
                {
                    case "JAN":
                        {
                            int_bulan = 1;
                            break;
                        }

                    case "FEB":
                        {
                            int_bulan = 2;
                            break;
                        }

                    case "MAR":
                        {
                            int_bulan = 3;
                            break;
                        }

                    case "APR":
                        {
                            int_bulan = 4;
                            break;
                        }

                    case "MAY":
                        {
                            int_bulan = 5;
                            break;
                        }

                    case "JUN":
                        {
                            int_bulan = 6;
                            break;
                        }

                    case "JUL":
                        {
                            int_bulan = 7;
                            break;
                        }

                    case "AUG":
                        {
                            int_bulan = 8;
                            break;
                        }

                    case "SEP":
                        {
                            int_bulan = 9;
                            break;
                        }

                    case "OCT":
                        {
                            int_bulan = 10;
                            break;
                        }

                    case "NOV":
                        {
                            int_bulan = 11;
                            break;
                        }

                    case "DEC":
                        {
                            int_bulan = 12;
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Error);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Turns off in-cell editing on every current grid column. data_record calls it after each
        /// load, so columns created from a newly bound table are locked as well.
        /// </summary>
        public void Read_only()
        {
            int loopTo = GridView1.Columns.Count - 1;
            for (int i = 0; i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        /// <summary>
        /// Must run bulan first so int_bulan matches the combo before the query is built. For
        /// example, "MAR" with year text 2030 filters on MONTH(Tanggal) = '3' AND YEAR(Tanggal) =
        /// '2030', newest idpendaftaran first.
        /// </summary>
        public void data_record()
        {
            bulan();
            try
            {
                Koneksi.bukaDB();
                // Conversions.ToInteger throws on year text that is not numeric. The catch then
                // shows the message and the grid keeps its previous data source.
                var adapter = new MySqlDataAdapter("select * from vwpendaftaranheader WHERE MONTH(Tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(Tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' order by idpendaftaran desc", Koneksi.konek);
                var table = new DataTable();
                adapter.Fill(table);
                // Binding a new DataTable replaces the grid contents. BestFitColumns then sizes
                // the columns to the freshly loaded values.
                GridControl1.DataSource = table;
                GridView1.BestFitColumns();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                Interaction.MsgBox(ex2.Message);
                ProjectData.ClearProjectError();
            }

            // Runs even when the load failed, so columns already present stay read-only.
            Read_only();
        }

        /// <summary>
        /// Deletes the focused registration after a yes/no confirmation that shows its
        /// idpendaftaran. With no focused row, nothing happens.
        /// </summary>
        void brhapus_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }

            if (Interaction.MsgBox("Apakah Pendaftaran Pasien " + Conversions.ToString(Operators.ConcatenateObject("", GridView1.GetFocusedDataRow()["idpendaftaran"])) + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // The shared reader is closed before a new command is created on the same shared
                // connection.
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlReader.Close();
                    Koneksi.sqlCommand = new MySqlCommand("delete from trpendaftaran where idpendaftaran = @idpendaftaran", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@idpendaftaran", Conversions.ToString(Operators.ConcatenateObject("", GridView1.GetFocusedDataRow()["idpendaftaran"])));
                    // The DELETE runs through ExecuteReader and Read rather than a non-query call.
                    // The reader has to be closed again before the log insert.
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
                    // On failure the method returns before logging and reloading, so the grid
                    // still shows the row.
                    return;
                }

                Koneksi.sqlReader.Close();
                // The log insert reads the focused row, so it has to run before data_record
                // rebinds the grid. In that order the row still holds the deleted record's values.
                hapustrhistori();
                data_record();
            }
        }

        /// <summary>
        /// Reloads for the newly chosen month and then runs CEKTUTUPBUKU against the new selection.
        /// </summary>
        void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
            CEKTUTUPBUKU();
        }

        void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
            CEKTUTUPBUKU();
        }


        /// <summary>
        /// Shows the edit form, then copies six columns from the focused row into it. The patient
        /// lookup receives kodepasien as its EditValue, while the doctor lookup receives namadokter
        /// as display text. A missing column name in the view would throw here.
        /// </summary>
        void bredit_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.Show();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.txtnopendaftaran.Text = GridView1.GetFocusedDataRow()["idpendaftaran"].ToString();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.lppasien.EditValue = GridView1.GetFocusedDataRow()["kodepasien"].ToString();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.lpdokter.Text = GridView1.GetFocusedDataRow()["namadokter"].ToString();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.dttanggal.Text = GridView1.GetFocusedDataRow()["tanggal"].ToString();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.dtjam.Text = GridView1.GetFocusedDataRow()["jam"].ToString();
            My.MyProject.Forms.FPENDAFTARANPASIENEDIT.txtketerangan.Text = GridView1.GetFocusedDataRow()["keterangan"].ToString();
        }

        /// <summary>
        /// Opens the DevExpress ribbon print preview for the grid, showing the rows and filter
        /// currently displayed.
        /// </summary>
        void BREXCEL_ItemClick(object sender, ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// The form closes only after the user answers Yes.
        /// </summary>
        void BRKELUAR_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Pendaftaran Pasien?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                this.Close();
            }
        }

        /// <summary>
        /// Sets the month combo to the current month in invariant three-letter form upper-cased,
        /// for example "Mar" becomes "MAR", which matches the combo items and the cases in bulan.
        /// It also fills the year box with the current four-digit year, loads the grid, calls
        /// button, and attaches the reprint context menu to the grid.
        /// </summary>
        void FLISTPENDAFTARANPASIEN_Load(object sender, EventArgs e)
        {
            CBOBULAN.EditValue = DateAndTime.Now.ToString("MMM", CultureInfo.InvariantCulture).ToUpperInvariant();
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            data_record();
            button();
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
        }

        /// <summary>
        /// Writes a log row to table xyz for the deletion: user code and name taken from Form1's
        /// KODE and NAMA captions, column 0 of the focused row as kodetransaksi, a status of "HAPUS
        /// PENDAFTARAN PASIEN-" followed by column 1, an edit count of 0, and the current time as
        /// yyyy-MM-dd HH:mm:ss.
        /// </summary>
        public void hapustrhistori()
        {
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                // Reads columns by position, not by name, so reordering the view's columns changes
                // what gets logged.
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS PENDAFTARAN PASIEN-" + GridView1.GetFocusedDataRow()[1].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
                // Errors are only shown. The method still closes the reader and returns normally,
                // so brhapus goes on to reload the grid.
                ProjectData.ClearProjectError();
            }

            Koneksi.sqlReader.Close();
        }
    }
}
