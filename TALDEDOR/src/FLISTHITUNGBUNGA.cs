/*
 * Shows, for one year, the interest-calculation headers from trbungaheader in a DevExpress grid
 * and lets the user act on them from a bottom bar and a grid context menu. On load, TXTTAHUN gets
 * the current year. data_record then queries the rows, binds them to GridControl1, formats the two
 * totals and locks every column through Read_only. Handlers are bound inside the property setters,
 * which InitializeComponent triggers. Deleting removes the focused code from trbunga and then
 * trbungaheader over the shared Koneksi connection and reader, then reloads. A year change also
 * reloads.
 */
using TALDEDOR.My;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Container;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public partial class FLISTHITUNGBUNGA : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Attaching Load before InitializeComponent is harmless because Load only fires when the
        /// form is first shown. InitializeComponent then wires every item handler through the
        /// property setters below, so a newly constructed form already reacts to clicks.
        /// </summary>
        [DebuggerNonUserCode()]
        public FLISTHITUNGBUNGA()
        {
            this.Load += new System.EventHandler(this.FLISTHITUNGBUNGA_Load);
            this.InitializeComponent();
        }
        /// <summary>
        /// Releases the designer container, which owns BarManager1, BarManager2 and
        /// ContextMenuStrip1 because they were created with it. The grid and dock controls are
        /// children in Controls and are released by the base form disposal.
        /// </summary>
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // Managed components are released only on an explicit Dispose, with disposing
                // true. The null check covers a form whose InitializeComponent never assigned the
                // container.
                if (disposing && this.components != null)
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                // Placed in finally so the base Form cleanup still runs when disposing the
                // container throws.
                base.Dispose(disposing);
            }
        }
        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.PRINT = new DevExpress.XtraBars.BarButtonItem();
            this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.GridControl1 = new DevExpress.XtraGrid.GridControl();
            this.BarManager2 = new DevExpress.XtraBars.BarManager(this.components);
            this.Bar3 = new DevExpress.XtraBars.Bar();
            this.brtambah = new DevExpress.XtraBars.BarButtonItem();
            this.brhapus = new DevExpress.XtraBars.BarButtonItem();
            this.brexport = new DevExpress.XtraBars.BarButtonItem();
            this.brkeluar = new DevExpress.XtraBars.BarButtonItem();
            this.Bar1 = new DevExpress.XtraBars.Bar();
            this.BarStaticItem2 = new DevExpress.XtraBars.BarStaticItem();
            this.TXTTAHUN = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.BarDockControl5 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            this.BarButtonItem13 = new DevExpress.XtraBars.BarButtonItem();
            this.BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
            this.BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.CBOBULAN = new DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            this.TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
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
            this.BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem18 = new DevExpress.XtraBars.BarButtonItem();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.CETAKPERHITUNGANBUNGAToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)this.GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.BarManager2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.BarManager1).BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            this.SuspendLayout();
            // PRINT
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";
            // GridView1
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;
            // GridControl1
            this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            // 
            // GridControl1.EmbeddedNavigator
            // 
            this.GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2);
            this.GridControl1.Location = new System.Drawing.Point(0, 29);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Margin = new System.Windows.Forms.Padding(2);
            this.GridControl1.MenuManager = this.BarManager2;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new System.Drawing.Size(1164, 496);
            this.GridControl1.TabIndex = 52;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.GridView1});
            // BarManager2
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
            // Bar3
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top;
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
            // brtambah
            this.brtambah.Caption = "TAMBAH";
            this.brtambah.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.brtambah.Id = 0;
            this.brtambah.Name = "brtambah";
            // brhapus
            this.brhapus.Caption = "HAPUS";
            this.brhapus.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.brhapus.Id = 2;
            this.brhapus.Name = "brhapus";
            // brexport
            this.brexport.Caption = "EXCEL";
            this.brexport.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.brexport.Id = 3;
            this.brexport.Name = "brexport";
            // brkeluar
            this.brkeluar.Caption = "KELUAR";
            this.brkeluar.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.brkeluar.Id = 4;
            this.brkeluar.Name = "brkeluar";
            // Bar1
            this.Bar1.BarName = "Custom 3";
            this.Bar1.DockCol = 0;
            this.Bar1.DockRow = 0;
            this.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Right;
            this.Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2),
            new DevExpress.XtraBars.LinkPersistInfo(this.TXTTAHUN)});
            this.Bar1.Text = "Custom 3";
            // BarStaticItem2
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
            this.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near;
            // TXTTAHUN
            this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
            this.TXTTAHUN.Id = 8;
            this.TXTTAHUN.Name = "TXTTAHUN";
            // RepositoryItemTextEdit1
            this.RepositoryItemTextEdit1.AutoHeight = false;
            this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // BarDockControl5
            this.BarDockControl5.CausesValidation = false;
            this.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
            this.BarDockControl5.Location = new System.Drawing.Point(0, 0);
            this.BarDockControl5.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl5.Size = new System.Drawing.Size(1164, 29);
            // BarDockControl4
            this.BarDockControl4.CausesValidation = false;
            this.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.BarDockControl4.Location = new System.Drawing.Point(0, 525);
            this.BarDockControl4.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl4.Size = new System.Drawing.Size(1164, 61);
            // BarDockControl2
            this.BarDockControl2.CausesValidation = false;
            this.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
            this.BarDockControl2.Location = new System.Drawing.Point(0, 29);
            this.BarDockControl2.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl2.Size = new System.Drawing.Size(0, 496);
            // BarDockControl3
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl3.Location = new System.Drawing.Point(1164, 29);
            this.BarDockControl3.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl3.Size = new System.Drawing.Size(0, 496);
            // BarButtonItem13
            this.BarButtonItem13.Caption = "EDIT";
            this.BarButtonItem13.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BarButtonItem13.Id = 1;
            this.BarButtonItem13.Name = "BarButtonItem13";
            // BarStaticItem1
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            this.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near;
            // BarEditItem1
            this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
            this.BarEditItem1.Id = 6;
            this.BarEditItem1.Name = "BarEditItem1";
            // RepositoryItemComboBox1
            this.RepositoryItemComboBox1.AutoHeight = false;
            this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // CBOBULAN
            this.CBOBULAN.Caption = "BarEditItem3";
            this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
            this.CBOBULAN.Id = 9;
            this.CBOBULAN.Name = "CBOBULAN";
            // RepositoryItemComboBox2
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
            // barDockControlRight
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1164, 29);
            this.barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 496);
            // BarDockControl6
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl6.Location = new System.Drawing.Point(1164, 29);
            this.BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl6.Size = new System.Drawing.Size(0, 496);
            // BarDockControl7
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl7.Location = new System.Drawing.Point(1164, 29);
            this.BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl7.Size = new System.Drawing.Size(0, 496);
            // BarDockControl1
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl1.Location = new System.Drawing.Point(1164, 29);
            this.BarDockControl1.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl1.Size = new System.Drawing.Size(0, 496);
            // TAMBAH
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";
            // BarButtonItem5
            this.BarButtonItem5.Caption = "HAPUS";
            this.BarButtonItem5.Id = 2;
            this.BarButtonItem5.Name = "BarButtonItem5";
            // KELUAR
            this.KELUAR.Caption = "KELUAR";
            this.KELUAR.Id = 5;
            this.KELUAR.Name = "KELUAR";
            // HAPUS
            this.HAPUS.Caption = "HAPUS";
            this.HAPUS.Id = 2;
            this.HAPUS.Name = "HAPUS";
            // BarButtonItem6
            this.BarButtonItem6.Caption = "EDIT";
            this.BarButtonItem6.Id = 1;
            this.BarButtonItem6.Name = "BarButtonItem6";
            // BarButtonItem7
            this.BarButtonItem7.Caption = "KELUAR";
            this.BarButtonItem7.Id = 5;
            this.BarButtonItem7.Name = "BarButtonItem7";
            // BarButtonItem9
            this.BarButtonItem9.Caption = "HAPUS";
            this.BarButtonItem9.Id = 2;
            this.BarButtonItem9.Name = "BarButtonItem9";
            // BarButtonItem20
            this.BarButtonItem20.Caption = "TAMBAH";
            this.BarButtonItem20.Id = 0;
            this.BarButtonItem20.Name = "BarButtonItem20";
            // BarButtonItem19
            this.BarButtonItem19.Caption = "HAPUS";
            this.BarButtonItem19.Id = 2;
            this.BarButtonItem19.Name = "BarButtonItem19";
            // BarButtonItem10
            this.BarButtonItem10.Caption = "TAMBAH";
            this.BarButtonItem10.Id = 0;
            this.BarButtonItem10.Name = "BarButtonItem10";
            // BarButtonItem11
            this.BarButtonItem11.Caption = "TAMBAH";
            this.BarButtonItem11.Id = 0;
            this.BarButtonItem11.Name = "BarButtonItem11";
            // BarButtonItem2
            this.BarButtonItem2.Caption = "EDIT";
            this.BarButtonItem2.Id = 1;
            this.BarButtonItem2.Name = "BarButtonItem2";
            // BarButtonItem3
            this.BarButtonItem3.Caption = "KELUAR";
            this.BarButtonItem3.Id = 5;
            this.BarButtonItem3.Name = "BarButtonItem3";
            // BarButtonItem4
            this.BarButtonItem4.Caption = "PRINT";
            this.BarButtonItem4.Id = 4;
            this.BarButtonItem4.Name = "BarButtonItem4";
            // EDIT
            this.EDIT.Caption = "EDIT";
            this.EDIT.Id = 1;
            this.EDIT.Name = "EDIT";
            // BTNKELUAR
            this.BTNKELUAR.Caption = "KELUAR";
            this.BTNKELUAR.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.BTNKELUAR.Id = 4;
            this.BTNKELUAR.Name = "BTNKELUAR";
            // BTNEDIT
            this.BTNEDIT.Caption = "EDIT";
            this.BTNEDIT.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BTNEDIT.Id = 1;
            this.BTNEDIT.Name = "BTNEDIT";
            // BTNTAMBAH
            this.BTNTAMBAH.Caption = "TAMBAH";
            this.BTNTAMBAH.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.BTNTAMBAH.Id = 0;
            this.BTNTAMBAH.Name = "BTNTAMBAH";
            // BTNEXCEL
            this.BTNEXCEL.Caption = "EXCEL";
            this.BTNEXCEL.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.BTNEXCEL.Id = 3;
            this.BTNEXCEL.Name = "BTNEXCEL";
            // BarManager1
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
            // barDockControlTop
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Margin = new System.Windows.Forms.Padding(2);
            this.barDockControlTop.Size = new System.Drawing.Size(1164, 0);
            // barDockControlBottom
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 586);
            this.barDockControlBottom.Margin = new System.Windows.Forms.Padding(2);
            this.barDockControlBottom.Size = new System.Drawing.Size(1164, 0);
            // barDockControlLeft
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            this.barDockControlLeft.Margin = new System.Windows.Forms.Padding(2);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 586);
            // BarDockControl8
            this.BarDockControl8.CausesValidation = false;
            this.BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl8.Location = new System.Drawing.Point(1164, 0);
            this.BarDockControl8.Margin = new System.Windows.Forms.Padding(2);
            this.BarDockControl8.Size = new System.Drawing.Size(0, 586);
            // BTNHAPUS
            this.BTNHAPUS.Caption = "HAPUS";
            this.BTNHAPUS.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.BTNHAPUS.Id = 2;
            this.BTNHAPUS.Name = "BTNHAPUS";
            // BarButtonItem16
            this.BarButtonItem16.Caption = "EDIT";
            this.BarButtonItem16.Id = 1;
            this.BarButtonItem16.Name = "BarButtonItem16";
            // BarButtonItem17
            this.BarButtonItem17.Caption = "KELUAR";
            this.BarButtonItem17.Id = 5;
            this.BarButtonItem17.Name = "BarButtonItem17";
            // BarButtonItem8
            this.BarButtonItem8.Caption = "PRINT";
            this.BarButtonItem8.Id = 4;
            this.BarButtonItem8.Name = "BarButtonItem8";
            // BarButtonItem18
            this.BarButtonItem18.Caption = "PRINT";
            this.BarButtonItem18.Id = 4;
            this.BarButtonItem18.Name = "BarButtonItem18";
            // ContextMenuStrip1
            this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.CETAKPERHITUNGANBUNGAToolStripMenuItem});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(223, 26);
            // CETAKPERHITUNGANBUNGAToolStripMenuItem
            this.CETAKPERHITUNGANBUNGAToolStripMenuItem.Name = "CETAKPERHITUNGANBUNGAToolStripMenuItem";
            this.CETAKPERHITUNGANBUNGAToolStripMenuItem.Size = new System.Drawing.Size(222, 22);
            this.CETAKPERHITUNGANBUNGAToolStripMenuItem.Text = "CETAK PEMBAGIAN BUNGA";
            // FLISTHITUNGBUNGA
            this.AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1164, 586);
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
            this.Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            this.Name = "FLISTHITUNGBUNGA";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "LIST HITUNG BUNGA";
            ((System.ComponentModel.ISupportInitialize)this.GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.BarManager2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.BarManager1).EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        // --- Fields & Properties -------------------------------
        [AccessedThroughProperty("PRINT")]
        private DevExpress.XtraBars.BarButtonItem _PRINT;
        /// <summary>
        /// Each control property follows one shape: a backing field, a plain getter, and a setter
        /// marked Synchronized that locks the form instance while it runs. Items without event
        /// handlers just store the value.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem PRINT
        {
            get => this._PRINT;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._PRINT = value; }
        }

        [AccessedThroughProperty("GridView1")]
        private GridView _GridView1;
        /// <summary>
        /// The grid's main view. Read_only, data_record and the delete handler all reach the
        /// columns and the focused row through it.
        /// </summary>
        internal virtual GridView GridView1
        {
            get => this._GridView1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._GridView1 = value; }
        }

        [AccessedThroughProperty("GridControl1")]
        private GridControl _GridControl1;
        /// <summary>
        /// Fills the client area. data_record replaces its DataSource on every reload, and the Load
        /// handler gives it the context menu.
        /// </summary>
        internal virtual GridControl GridControl1
        {
            get => this._GridControl1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._GridControl1 = value; }
        }

        [AccessedThroughProperty("BarManager2")]
        private BarManager _BarManager2;
        /// <summary>
        /// Owns the two bars that are shown: Bar3 docked at the bottom with the four action
        /// buttons, and Bar1 on the right with the year label and field.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarManager BarManager2
        {
            get => this._BarManager2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarManager2 = value; }
        }

        [AccessedThroughProperty("Bar3")]
        private DevExpress.XtraBars.Bar _Bar3;
        /// <summary>
        /// Registered as BarManager2's status bar and docked at the bottom. It holds the buttons in
        /// the order TAMBAH, HAPUS, EXCEL, KELUAR.
        /// </summary>
        internal virtual DevExpress.XtraBars.Bar Bar3
        {
            get => this._Bar3;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Bar3 = value; }
        }

        [AccessedThroughProperty("brtambah")]
        private DevExpress.XtraBars.BarButtonItem _brtambah;
        internal virtual DevExpress.XtraBars.BarButtonItem brtambah
        {
            get => this._brtambah;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaches the click handler from the old item before storing the new one and
                // attaching it there, so reassigning the property moves the subscription instead
                // of leaving the old button live. A freshly created delegate still removes the
                // earlier one because delegates compare equal on target and method. Assigning null
                // only unsubscribes.
                ItemClickEventHandler eventHandler = new ItemClickEventHandler(this.BarButtonItem12_ItemClick);
                var current = this._brtambah;
                if (current != null)
                {
                    current.ItemClick -= eventHandler;
                }
                this._brtambah = value;
                current = this._brtambah;
                if (current != null)
                {
                    current.ItemClick += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("brhapus")]
        private DevExpress.XtraBars.BarButtonItem _brhapus;
        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get => this._brhapus;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same move-the-handler pattern. Clicks go to BarButtonItem14_ItemClick, the
                // two-step delete.
                ItemClickEventHandler eventHandler = new ItemClickEventHandler(this.BarButtonItem14_ItemClick);
                var current = this._brhapus;
                if (current != null)
                {
                    current.ItemClick -= eventHandler;
                }
                this._brhapus = value;
                current = this._brhapus;
                if (current != null)
                {
                    current.ItemClick += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("brexport")]
        private DevExpress.XtraBars.BarButtonItem _brexport;
        internal virtual DevExpress.XtraBars.BarButtonItem brexport
        {
            get => this._brexport;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same pattern. Clicks on the button captioned EXCEL go to
                // BarButtonItem1_ItemClick, which opens the grid's print preview.
                ItemClickEventHandler eventHandler = new ItemClickEventHandler(this.BarButtonItem1_ItemClick);
                var current = this._brexport;
                if (current != null)
                {
                    current.ItemClick -= eventHandler;
                }
                this._brexport = value;
                current = this._brexport;
                if (current != null)
                {
                    current.ItemClick += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("brkeluar")]
        private DevExpress.XtraBars.BarButtonItem _brkeluar;
        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get => this._brkeluar;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same pattern. Clicks go to BarButtonItem15_ItemClick, which asks before closing
                // the form.
                ItemClickEventHandler eventHandler = new ItemClickEventHandler(this.BarButtonItem15_ItemClick);
                var current = this._brkeluar;
                if (current != null)
                {
                    current.ItemClick -= eventHandler;
                }
                this._brkeluar = value;
                current = this._brkeluar;
                if (current != null)
                {
                    current.ItemClick += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("Bar1")]
        private DevExpress.XtraBars.Bar _Bar1;
        /// <summary>
        /// Docked on the right, showing the TAHUN label followed by the TXTTAHUN field that drives
        /// which year data_record loads.
        /// </summary>
        internal virtual DevExpress.XtraBars.Bar Bar1
        {
            get => this._Bar1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._Bar1 = value; }
        }

        [AccessedThroughProperty("BarStaticItem2")]
        private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem2
        {
            get => this._BarStaticItem2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarStaticItem2 = value; }
        }

        [AccessedThroughProperty("TXTTAHUN")]
        private DevExpress.XtraBars.BarEditItem _TXTTAHUN;
        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            get => this._TXTTAHUN;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This item carries two handlers. Both are detached from the old item and attached
                // to the new one together, so they never end up split across items.
                // EditValueChanged is the one that reloads the grid when the year changes.
                EventHandler eventHandler = new EventHandler(this.TXTTAHUN_EditValueChanged);
                ItemClickEventHandler eventHandler2 = new ItemClickEventHandler(this.TXTTAHUN_ItemClick);
                var current = this._TXTTAHUN;
                if (current != null)
                {
                    current.EditValueChanged -= eventHandler;
                    current.ItemClick -= eventHandler2;
                }
                this._TXTTAHUN = value;
                current = this._TXTTAHUN;
                if (current != null)
                {
                    current.EditValueChanged += eventHandler;
                    current.ItemClick += eventHandler2;
                }
            }
        }

        [AccessedThroughProperty("RepositoryItemTextEdit1")]
        private RepositoryItemTextEdit _RepositoryItemTextEdit1;
        /// <summary>
        /// Plain text editor behind TXTTAHUN with no mask set, so any text can be typed. It is
        /// data_record's integer conversion that turns away values that are not numbers.
        /// </summary>
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
        {
            get => this._RepositoryItemTextEdit1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._RepositoryItemTextEdit1 = value; }
        }

        [AccessedThroughProperty("BarDockControl5")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl5;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl5
        {
            get => this._BarDockControl5;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl5 = value; }
        }

        [AccessedThroughProperty("BarDockControl4")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl4;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4
        {
            get => this._BarDockControl4;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl4 = value; }
        }

        [AccessedThroughProperty("BarDockControl2")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl2;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2
        {
            get => this._BarDockControl2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl2 = value; }
        }

        [AccessedThroughProperty("BarDockControl3")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl3;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3
        {
            get => this._BarDockControl3;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl3 = value; }
        }

        [AccessedThroughProperty("barDockControlLeft")]
        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft
        {
            get => this._barDockControlLeft;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._barDockControlLeft = value; }
        }

        [AccessedThroughProperty("BarDockControl8")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl8;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl8
        {
            get => this._BarDockControl8;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl8 = value; }
        }

        [AccessedThroughProperty("barDockControlBottom")]
        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom
        {
            get => this._barDockControlBottom;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._barDockControlBottom = value; }
        }

        [AccessedThroughProperty("barDockControlTop")]
        private DevExpress.XtraBars.BarDockControl _barDockControlTop;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop
        {
            get => this._barDockControlTop;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._barDockControlTop = value; }
        }

        [AccessedThroughProperty("barDockControlRight")]
        private DevExpress.XtraBars.BarDockControl _barDockControlRight;
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight
        {
            get => this._barDockControlRight;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._barDockControlRight = value; }
        }

        [AccessedThroughProperty("BarDockControl6")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl6;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl6
        {
            get => this._BarDockControl6;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl6 = value; }
        }

        [AccessedThroughProperty("BarDockControl7")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl7;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl7
        {
            get => this._BarDockControl7;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl7 = value; }
        }

        [AccessedThroughProperty("BarDockControl1")]
        private DevExpress.XtraBars.BarDockControl _BarDockControl1;
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1
        {
            get => this._BarDockControl1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarDockControl1 = value; }
        }

        [AccessedThroughProperty("BarButtonItem13")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem13;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem13
        {
            get => this._BarButtonItem13;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem13 = value; }
        }

        [AccessedThroughProperty("BarStaticItem1")]
        private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;
        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem1
        {
            get => this._BarStaticItem1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarStaticItem1 = value; }
        }

        [AccessedThroughProperty("BarEditItem1")]
        private DevExpress.XtraBars.BarEditItem _BarEditItem1;
        internal virtual DevExpress.XtraBars.BarEditItem BarEditItem1
        {
            get => this._BarEditItem1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarEditItem1 = value; }
        }

        [AccessedThroughProperty("RepositoryItemComboBox1")]
        private RepositoryItemComboBox _RepositoryItemComboBox1;
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
        {
            get => this._RepositoryItemComboBox1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._RepositoryItemComboBox1 = value; }
        }

        [AccessedThroughProperty("CBOBULAN")]
        private DevExpress.XtraBars.BarEditItem _CBOBULAN;
        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
        {
            get => this._CBOBULAN;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._CBOBULAN = value; }
        }

        [AccessedThroughProperty("RepositoryItemComboBox2")]
        private RepositoryItemComboBox _RepositoryItemComboBox2;
        /// <summary>
        /// Lists the twelve month abbreviations JAN to DEC in calendar order. It serves as the
        /// editor of CBOBULAN.
        /// </summary>
        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
        {
            get => this._RepositoryItemComboBox2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._RepositoryItemComboBox2 = value; }
        }

        [AccessedThroughProperty("TAMBAH")]
        private DevExpress.XtraBars.BarButtonItem _TAMBAH;
        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH
        {
            get => this._TAMBAH;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._TAMBAH = value; }
        }

        [AccessedThroughProperty("BarButtonItem5")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem5
        {
            get => this._BarButtonItem5;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem5 = value; }
        }

        [AccessedThroughProperty("KELUAR")]
        private DevExpress.XtraBars.BarButtonItem _KELUAR;
        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR
        {
            get => this._KELUAR;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._KELUAR = value; }
        }

        [AccessedThroughProperty("HAPUS")]
        private DevExpress.XtraBars.BarButtonItem _HAPUS;
        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS
        {
            get => this._HAPUS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._HAPUS = value; }
        }

        [AccessedThroughProperty("BarButtonItem6")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem6
        {
            get => this._BarButtonItem6;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem6 = value; }
        }

        [AccessedThroughProperty("BarButtonItem7")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem7
        {
            get => this._BarButtonItem7;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem7 = value; }
        }

        [AccessedThroughProperty("BarButtonItem9")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem9
        {
            get => this._BarButtonItem9;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem9 = value; }
        }

        [AccessedThroughProperty("BarButtonItem20")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem20;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem20
        {
            get => this._BarButtonItem20;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem20 = value; }
        }

        [AccessedThroughProperty("BarButtonItem19")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem19;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem19
        {
            get => this._BarButtonItem19;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem19 = value; }
        }

        [AccessedThroughProperty("BarButtonItem10")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem10
        {
            get => this._BarButtonItem10;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem10 = value; }
        }

        [AccessedThroughProperty("BarButtonItem11")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem11
        {
            get => this._BarButtonItem11;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem11 = value; }
        }

        [AccessedThroughProperty("BarButtonItem2")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem2
        {
            get => this._BarButtonItem2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem2 = value; }
        }

        [AccessedThroughProperty("BarButtonItem3")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem3
        {
            get => this._BarButtonItem3;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem3 = value; }
        }

        [AccessedThroughProperty("BarButtonItem4")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem4
        {
            get => this._BarButtonItem4;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem4 = value; }
        }

        [AccessedThroughProperty("EDIT")]
        private DevExpress.XtraBars.BarButtonItem _EDIT;
        internal virtual DevExpress.XtraBars.BarButtonItem EDIT
        {
            get => this._EDIT;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._EDIT = value; }
        }

        [AccessedThroughProperty("BTNKELUAR")]
        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR
        {
            get => this._BTNKELUAR;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BTNKELUAR = value; }
        }

        [AccessedThroughProperty("BTNEDIT")]
        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT
        {
            get => this._BTNEDIT;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BTNEDIT = value; }
        }

        [AccessedThroughProperty("BTNTAMBAH")]
        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH
        {
            get => this._BTNTAMBAH;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BTNTAMBAH = value; }
        }

        [AccessedThroughProperty("BTNEXCEL")]
        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL
        {
            get => this._BTNEXCEL;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BTNEXCEL = value; }
        }

        [AccessedThroughProperty("BarManager1")]
        private DevExpress.XtraBars.BarManager _BarManager1;
        internal virtual DevExpress.XtraBars.BarManager BarManager1
        {
            get => this._BarManager1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarManager1 = value; }
        }

        [AccessedThroughProperty("BTNHAPUS")]
        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;
        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS
        {
            get => this._BTNHAPUS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BTNHAPUS = value; }
        }

        [AccessedThroughProperty("BarButtonItem16")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem16;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem16
        {
            get => this._BarButtonItem16;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem16 = value; }
        }

        [AccessedThroughProperty("BarButtonItem17")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem17;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem17
        {
            get => this._BarButtonItem17;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem17 = value; }
        }

        [AccessedThroughProperty("BarButtonItem8")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem8
        {
            get => this._BarButtonItem8;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem8 = value; }
        }

        [AccessedThroughProperty("BarButtonItem18")]
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem18;
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem18
        {
            get => this._BarButtonItem18;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._BarButtonItem18 = value; }
        }

        [AccessedThroughProperty("ContextMenuStrip1")]
        private ContextMenuStrip _ContextMenuStrip1;
        /// <summary>
        /// Attached to GridControl1 in FLISTHITUNGBUNGA_Load rather than in InitializeComponent, so
        /// right-clicking the grid opens it. Its single entry is
        /// CETAKPERHITUNGANBUNGAToolStripMenuItem.
        /// </summary>
        internal virtual ContextMenuStrip ContextMenuStrip1
        {
            get => this._ContextMenuStrip1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { this._ContextMenuStrip1 = value; }
        }

        [AccessedThroughProperty("CETAKPERHITUNGANBUNGAToolStripMenuItem")]
        private ToolStripMenuItem _CETAKPERHITUNGANBUNGAToolStripMenuItem;
        internal virtual ToolStripMenuItem CETAKPERHITUNGANBUNGAToolStripMenuItem
        {
            get => this._CETAKPERHITUNGANBUNGAToolStripMenuItem;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Moves the Click subscription to the new menu item the same way the bar buttons
                // do. The handler opens FCETAKPENDAPATANBUNGA modally.
                EventHandler eventHandler = new EventHandler(this.CETAKPERHITUNGANBUNGAToolStripMenuItem_Click);
                var current = this._CETAKPERHITUNGANBUNGAToolStripMenuItem;
                if (current != null)
                {
                    current.Click -= eventHandler;
                }
                this._CETAKPERHITUNGANBUNGAToolStripMenuItem = value;
                current = this._CETAKPERHITUNGANBUNGAToolStripMenuItem;
                if (current != null)
                {
                    current.Click += eventHandler;
                }
            }
        }

        // --- Methods -------------------------------------------
        public void Read_only()
        {
            // With zero columns num is -1, so the loop is skipped instead of indexing an empty
            // collection. With the six columns from data_record's query, it visits indices 0 to 5.
            int num = checked(this.GridView1.Columns.Count - 1);
            for (int index = 0; index <= num; index = checked(index + 1))
            {
                // AllowEdit false stops any cell of that column from opening an editor, so the
                // grid only displays and selects rows.
                this.GridView1.Columns[index].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// Reloads the grid with the headers whose tanggalcreated falls in the year held by
        /// TXTTAHUN, newest first, then locks the columns. Any failure while connecting, converting
        /// the year or querying is shown in a message box, and the grid keeps its previous data
        /// source.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // The year goes through ToInteger and back to a string, so only a number reaches
                // the SQL text. For example, "0042" becomes 42 and then "42", a null EditValue
                // becomes 0 and matches no rows, and text such as "abc" throws
                // InvalidCastException into the catch below. The filter uses the year of
                // tanggalcreated, not the tahun column.
                MySqlDataAdapter mySqlData = new MySqlDataAdapter("select kodebunga, tanggalcreated, bulan, tahun, totalsaldo, totalbunga from trbungaheader where YEAR(tanggalcreated) = '"+ Conversions.ToString(Conversions.ToInteger(this.TXTTAHUN.EditValue)) + "'order by tanggalcreated desc", Koneksi.konek);
                DataTable dataTable = new DataTable();
                // A new DataTable on every call means earlier rows are discarded rather than
                // merged with the new result.
                mySqlData.Fill(dataTable);
                this.GridControl1.DataSource = dataTable;
                // These lookups depend on the column names in the SELECT. If a name changes,
                // Columns[...] returns null, the assignment throws and the catch reports it. N2
                // shows two decimals with group separators, e.g. 1234567.5 as 1,234,567.50 under
                // an English culture.
                this.GridView1.Columns["totalsaldo"].DisplayFormat.FormatType = FormatType.Numeric;
                this.GridView1.Columns["totalsaldo"].DisplayFormat.FormatString = "N2";
                this.GridView1.Columns["totalbunga"].DisplayFormat.FormatType = FormatType.Numeric;
                this.GridView1.Columns["totalbunga"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var exception = ex;
                Interaction.MsgBox(exception.Message);
                ProjectData.ClearProjectError();
            }
            // Runs after the try/catch, so the columns are locked even when the reload failed.
            this.Read_only();
        }

        /// <summary>
        /// Fills the year field, loads the list, and attaches the context menu, in that order.
        /// </summary>
        private void FLISTHITUNGBUNGA_Load(object sender, EventArgs e)
        {
            // Formats the current date as a four-digit year string. The TXTTAHUN setter has
            // already attached TXTTAHUN_EditValueChanged, so this change can itself reload the
            // grid and call CEKTUTUPBUKU before the explicit data_record below.
            this.TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            this.data_record();
            // Assigning the menu to the grid control is what makes a right-click over the grid
            // open it.
            this.GridControl1.ContextMenuStrip = this.ContextMenuStrip1;
        }

        /// <summary>
        /// Wired to brtambah. Opens FHITUNGBUNGASIMPANANSUKARELA through its My.Forms default
        /// instance, so repeated clicks reuse one form. Show is modeless and returns at once, so
        /// this list is not reloaded here, and Focus brings the other form forward when it is
        /// already open.
        /// </summary>
        private void BarButtonItem12_ItemClick(object sender, ItemClickEventArgs e)
        {
            TALDEDOR.My.MyProject.Forms.FHITUNGBUNGASIMPANANSUKARELA.Show();
            TALDEDOR.My.MyProject.Forms.FHITUNGBUNGASIMPANANSUKARELA.Focus();
        }

        /// <summary>
        /// Wired to brhapus. Deletes the focused entry in two steps, first the detail rows in
        /// trbunga and then the header in trbungaheader, both keyed by kodebunga, and then reloads
        /// the grid.
        /// </summary>
        private void BarButtonItem14_ItemClick(object sender, ItemClickEventArgs e)
        {
            // No focused data row, as with an empty grid or focus on the auto filter row, means
            // there is nothing to delete.
            if (this.GridView1.GetFocusedDataRow() == null)
                return;
            // The question shows the focused row's kodebunga. Any answer other than Yes leaves the
            // data untouched.
            if (Interaction.MsgBox(Operators.ConcatenateObject(Operators.ConcatenateObject("Apakah kode bunga ", this.GridView1.GetFocusedDataRow()["kodebunga"]), " Akan dihapus?"), MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // The shared reader is closed before each command because a MySqlConnection allows
                // only one open data reader at a time.
                Koneksi.sqlReader.Close();
                try
                {
                    // The code travels in the @kodebunga parameter, separate from the SQL text.
                    // The detail rows go first so the header is removed only after its rows are
                    // gone.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trbunga where kodebunga = @kodebunga", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebunga", this.GridView1.GetFocusedDataRow()["kodebunga"]);
                    // The DELETE runs through ExecuteReader and the reader is stored in
                    // Koneksi.sqlReader. Read finds no result rows, and keeping the reader in the
                    // shared field lets the next step close it.
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var exception = ex;
                    Interaction.MsgBox(exception.ToString());
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    // Returning here skips the header delete and the reload, so a failed detail
                    // delete leaves the header in place and in the list.
                    return;
                }
                Koneksi.sqlReader.Close();
                try
                {
                    // The code is read again from the focused row, which is still the same row
                    // because the grid is reloaded only at the end.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trbungaheader where kodebunga = @kodebunga", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebunga", this.GridView1.GetFocusedDataRow()["kodebunga"]);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    // A failed header delete is reported, but the reader close and the reload
                    // below still run, so the list then shows whatever remains in the table.
                    ProjectData.SetProjectError(ex);
                    var exception = ex;
                    Interaction.MsgBox(exception.ToString());
                    ProjectData.ClearProjectError();
                }
                Koneksi.sqlReader.Close();
                // Reloads so the removed entry disappears from the grid for the current year.
                this.data_record();
            }
        }

        /// <summary>
        /// Wired to brexport. Opens GridControl1 in the DevExpress ribbon print preview, which
        /// renders the rows the grid currently holds.
        /// </summary>
        private void BarButtonItem1_ItemClick(object sender, ItemClickEventArgs e) => this.GridControl1.ShowRibbonPrintPreview();

        /// <summary>
        /// Wired to brkeluar. The form closes only after Yes in the confirmation box, and No leaves
        /// it open with its data.
        /// </summary>
        private void BarButtonItem15_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Bunga?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
                this.Close();
        }

        /// <summary>
        /// Runs for each new year value from TXTTAHUN. The grid is reloaded first, then
        /// CEKTUTUPBUKU is called, so that call runs after the list for the new year is in place.
        /// </summary>
        private void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
        {
            this.data_record();
            this.CEKTUTUPBUKU();
        }

        /// <summary>
        /// Opens FCETAKPENDAPATANBUNGA modally through its My.Forms default instance, so this form
        /// stays blocked until that one closes.
        /// </summary>
        private void CETAKPERHITUNGANBUNGAToolStripMenuItem_Click(object sender, EventArgs e) => TALDEDOR.My.MyProject.Forms.FCETAKPENDAPATANBUNGA.ShowDialog();

        private void TXTTAHUN_ItemClick(object sender, ItemClickEventArgs e)
        {
        }
    }
}
