/*
 * Lists the rows of the MySQL table msvoucher for one chosen month and year, and offers add, edit,
 * delete, preview and close from a bottom button bar. The month combo and year text box in the top
 * bar feed data_record. It calls bulan to turn the month abbreviation into int_bulan, fills a new
 * DataTable, binds it to the grid and makes every column read-only through Read_only. Changing
 * either editor reloads through the EditValueChanged handlers that the property setters attach,
 * and Load seeds both editors before reloading once more. Edit copies the focused row into the
 * FEDITVOUCHER form, and delete runs a check query before removing the row and reloading.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraPrinting;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated]
    public partial class FLISTVOUCHER : XtraForm
    {
        /// <summary>
        /// Container passed to both BarManagers in InitializeComponent; Dispose releases it and,
        /// through it, the components registered there.
        /// </summary>
        private IContainer components;
        /// <summary>
        /// Each field marked AccessedThroughProperty is assigned in InitializeComponent through the
        /// like-named property further down, so any setter logic there, such as moving event
        /// handlers, runs when the control is created.
        /// </summary>
        [AccessedThroughProperty("BarStaticItem2")]
        private BarStaticItem _BarStaticItem2;

        /// <summary>
        /// Month combo in the top bar, using RepositoryItemComboBox2 whose items are the uppercase
        /// abbreviations JAN to DEC; its property setter hooks CBOBULAN_EditValueChanged, so each
        /// month change reloads the grid.
        /// </summary>
        [AccessedThroughProperty("CBOBULAN")]
        private BarEditItem _CBOBULAN;

        [AccessedThroughProperty("RepositoryItemComboBox2")]
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;

        [AccessedThroughProperty("BarStaticItem1")]
        private BarStaticItem _BarStaticItem1;

        [AccessedThroughProperty("Bar1")]
        private Bar _Bar1;

        /// <summary>
        /// Year editor in the top bar; its text is converted with Conversions.ToInteger in
        /// data_record, and its setter hooks TXTTAHUN_EditValueChanged to reload on change.
        /// </summary>
        [AccessedThroughProperty("TXTTAHUN")]
        private BarEditItem _TXTTAHUN;

        [AccessedThroughProperty("RepositoryItemTextEdit1")]
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;

        [AccessedThroughProperty("barDockControlRight")]
        private BarDockControl _barDockControlRight;

        /// <summary>
        /// Captioned EXCEL on the status bar; its setter wires it to BarButtonItem1_ItemClick,
        /// which opens the grid's ribbon print preview.
        /// </summary>
        [AccessedThroughProperty("brexport")]
        private BarButtonItem _brexport;

        [AccessedThroughProperty("BarButtonItem6")]
        private BarButtonItem _BarButtonItem6;

        [AccessedThroughProperty("BarButtonItem7")]
        private BarButtonItem _BarButtonItem7;

        [AccessedThroughProperty("BarButtonItem8")]
        private BarButtonItem _BarButtonItem8;

        [AccessedThroughProperty("BarButtonItem9")]
        private BarButtonItem _BarButtonItem9;

        /// <summary>
        /// Grid that shows the DataTable bound by data_record; it fills the form between the docked
        /// bars.
        /// </summary>
        [AccessedThroughProperty("GridControl1")]
        private DevExpress.XtraGrid.GridControl _GridControl1;

        /// <summary>
        /// Main view of GridControl1 with the auto filter row shown; edit and delete read the
        /// focused data row from it.
        /// </summary>
        [AccessedThroughProperty("GridView1")]
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

        /// <summary>
        /// Manager whose bars sit on the form: Bar1 docked at the top with the month and year
        /// editors, and Bar3 as status bar with the five action buttons; the grid also uses it as
        /// its menu manager.
        /// </summary>
        [AccessedThroughProperty("BarManager2")]
        private BarManager _BarManager2;

        [AccessedThroughProperty("Bar3")]
        private Bar _Bar3;

        /// <summary>
        /// TAMBAH button on the status bar; its setter wires it to BarButtonItem12_ItemClick, which
        /// opens the voucher editor for a new entry.
        /// </summary>
        [AccessedThroughProperty("brtambah")]
        private BarButtonItem _brtambah;

        /// <summary>
        /// EDIT button on the status bar, wired by its setter to BarButtonItem13_ItemClick, which
        /// loads the focused row into the editor form.
        /// </summary>
        [AccessedThroughProperty("bredit")]
        private BarButtonItem _bredit;

        /// <summary>
        /// HAPUS button on the status bar, wired by its setter to BarButtonItem14_ItemClick, which
        /// confirms, checks and deletes the focused voucher.
        /// </summary>
        [AccessedThroughProperty("brhapus")]
        private BarButtonItem _brhapus;

        /// <summary>
        /// KELUAR button on the status bar, wired by its setter to BarButtonItem15_ItemClick, which
        /// closes the form after a yes/no prompt.
        /// </summary>
        [AccessedThroughProperty("brkeluar")]
        private BarButtonItem _brkeluar;

        [AccessedThroughProperty("BarDockControl5")]
        private BarDockControl _BarDockControl5;

        [AccessedThroughProperty("BarDockControl4")]
        private BarDockControl _BarDockControl4;

        [AccessedThroughProperty("BarDockControl2")]
        private BarDockControl _BarDockControl2;

        [AccessedThroughProperty("BarDockControl3")]
        private BarDockControl _BarDockControl3;

        [AccessedThroughProperty("barDockControlLeft")]
        private BarDockControl _barDockControlLeft;

        [AccessedThroughProperty("BarDockControl1")]
        private BarDockControl _BarDockControl1;

        [AccessedThroughProperty("barDockControlBottom")]
        private BarDockControl _barDockControlBottom;

        [AccessedThroughProperty("barDockControlTop")]
        private BarDockControl _barDockControlTop;

        [AccessedThroughProperty("BarDockControl6")]
        private BarDockControl _BarDockControl6;

        [AccessedThroughProperty("BarDockControl7")]
        private BarDockControl _BarDockControl7;

        [AccessedThroughProperty("BarEditItem1")]
        private BarEditItem _BarEditItem1;

        [AccessedThroughProperty("RepositoryItemComboBox1")]
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;

        [AccessedThroughProperty("BarButtonItem10")]
        private BarButtonItem _BarButtonItem10;

        [AccessedThroughProperty("BarButtonItem11")]
        private BarButtonItem _BarButtonItem11;

        [AccessedThroughProperty("EDIT")]
        private BarButtonItem _EDIT;

        [AccessedThroughProperty("KELUAR")]
        private BarButtonItem _KELUAR;

        [AccessedThroughProperty("PRINT")]
        private BarButtonItem _PRINT;

        [AccessedThroughProperty("HAPUS")]
        private BarButtonItem _HAPUS;

        [AccessedThroughProperty("BTNKELUAR")]
        private BarButtonItem _BTNKELUAR;

        [AccessedThroughProperty("BTNHAPUS")]
        private BarButtonItem _BTNHAPUS;

        [AccessedThroughProperty("BTNEDIT")]
        private BarButtonItem _BTNEDIT;

        [AccessedThroughProperty("BTNTAMBAH")]
        private BarButtonItem _BTNTAMBAH;

        [AccessedThroughProperty("BTNEXCEL")]
        private BarButtonItem _BTNEXCEL;

        /// <summary>
        /// Second manager, holding the BTN items; the click handlers in this form are attached to
        /// the br items of BarManager2 instead.
        /// </summary>
        [AccessedThroughProperty("BarManager1")]
        private BarManager _BarManager1;

        [AccessedThroughProperty("BarButtonItem5")]
        private BarButtonItem _BarButtonItem5;

        [AccessedThroughProperty("BarButtonItem4")]
        private BarButtonItem _BarButtonItem4;

        [AccessedThroughProperty("BarButtonItem3")]
        private BarButtonItem _BarButtonItem3;

        [AccessedThroughProperty("BarButtonItem2")]
        private BarButtonItem _BarButtonItem2;

        [AccessedThroughProperty("TAMBAH")]
        private BarButtonItem _TAMBAH;

        private int HAKTAMBAH;
        private int HAKEDIT;
        private int HAKHAPUS;
        private DataTable dttable;
        /// <summary>
        /// Month number 1 to 12 written by bulan and read by data_record; it starts at 0 and keeps
        /// its last value when the combo text matches no abbreviation.
        /// </summary>
        private int int_bulan;

        /// <summary>
        /// Load is subscribed before InitializeComponent, but FLISTVOUCHER_Load only runs later,
        /// when the form is first shown, after every control and handler exists.
        /// </summary>
        public FLISTVOUCHER()
        {
            Load += FLISTVOUCHER_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Standard designer cleanup: releases the component container only on an explicit dispose,
        /// then lets the form release its own resources.
        /// </summary>
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // components is null if InitializeComponent never ran, so the check avoids a
            // NullReferenceException in that case.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            components = new Container();
            BarStaticItem2 = new BarStaticItem();
            CBOBULAN = new BarEditItem();
            RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarStaticItem1 = new BarStaticItem();
            Bar1 = new Bar();
            TXTTAHUN = new BarEditItem();
            RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            barDockControlRight = new BarDockControl();
            brexport = new BarButtonItem();
            BarButtonItem6 = new BarButtonItem();
            BarButtonItem7 = new BarButtonItem();
            BarButtonItem8 = new BarButtonItem();
            BarButtonItem9 = new BarButtonItem();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            BarManager2 = new BarManager(components);
            Bar3 = new Bar();
            brtambah = new BarButtonItem();
            bredit = new BarButtonItem();
            brhapus = new BarButtonItem();
            brkeluar = new BarButtonItem();
            BarDockControl5 = new BarDockControl();
            BarDockControl4 = new BarDockControl();
            BarDockControl2 = new BarDockControl();
            BarDockControl3 = new BarDockControl();
            BarEditItem1 = new BarEditItem();
            RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarDockControl6 = new BarDockControl();
            BarButtonItem10 = new BarButtonItem();
            BarDockControl7 = new BarDockControl();
            BarButtonItem11 = new BarButtonItem();
            barDockControlLeft = new BarDockControl();
            BarManager1 = new BarManager(components);
            barDockControlTop = new BarDockControl();
            barDockControlBottom = new BarDockControl();
            BarDockControl1 = new BarDockControl();
            BTNTAMBAH = new BarButtonItem();
            BTNEDIT = new BarButtonItem();
            BTNHAPUS = new BarButtonItem();
            BTNEXCEL = new BarButtonItem();
            BTNKELUAR = new BarButtonItem();
            EDIT = new BarButtonItem();
            KELUAR = new BarButtonItem();
            PRINT = new BarButtonItem();
            HAPUS = new BarButtonItem();
            BarButtonItem5 = new BarButtonItem();
            BarButtonItem4 = new BarButtonItem();
            BarButtonItem3 = new BarButtonItem();
            BarButtonItem2 = new BarButtonItem();
            TAMBAH = new BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            SuspendLayout();
            // 
            // BarStaticItem2
            // 
            BarStaticItem2.Caption = "TAHUN:";
            BarStaticItem2.Id = 7;
            BarStaticItem2.Name = "BarStaticItem2";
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
            // BarStaticItem1
            // 
            BarStaticItem1.Caption = "BULAN:";
            BarStaticItem1.Id = 5;
            BarStaticItem1.Name = "BarStaticItem1";
            // 
            // Bar1
            // 
            Bar1.BarName = "Custom 3";
            Bar1.DockCol = 0;
            Bar1.DockRow = 0;
            Bar1.DockStyle = BarDockStyle.Top;
            Bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(BarStaticItem1), new LinkPersistInfo(CBOBULAN), new LinkPersistInfo(BarStaticItem2), new LinkPersistInfo(TXTTAHUN) });
            Bar1.Text = "Custom 3";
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
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(1053, 38);
            barDockControlRight.Manager = null;
            barDockControlRight.Margin = new Padding(2);
            barDockControlRight.Size = new Size(0, 485);
            // 
            // brexport
            // 
            brexport.Caption = "EXCEL";
            brexport.Id = 3;
            brexport.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            brexport.Name = "brexport";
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
            // BarButtonItem8
            // 
            BarButtonItem8.Caption = "PRINT";
            BarButtonItem8.Id = 4;
            BarButtonItem8.Name = "BarButtonItem8";
            // 
            // BarButtonItem9
            // 
            BarButtonItem9.Caption = "HAPUS";
            BarButtonItem9.Id = 2;
            BarButtonItem9.Name = "BarButtonItem9";
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(2, 3, 2, 3);
            GridControl1.Location = new Point(0, 38);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(2, 3, 2, 3);
            GridControl1.MenuManager = BarManager2;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(1053, 485);
            GridControl1.TabIndex = 32;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // GridView1
            // 
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // BarManager2
            // 
            BarManager2.Bars.AddRange(new Bar[] { Bar3, Bar1 });
            BarManager2.DockControls.Add(BarDockControl5);
            BarManager2.DockControls.Add(BarDockControl4);
            BarManager2.DockControls.Add(BarDockControl2);
            BarManager2.DockControls.Add(BarDockControl3);
            BarManager2.Form = this;
            BarManager2.Items.AddRange(new BarItem[] { brtambah, bredit, brhapus, brexport, brkeluar, BarStaticItem1, BarEditItem1, BarStaticItem2, TXTTAHUN, CBOBULAN });
            BarManager2.MaxItemId = 10;
            BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { RepositoryItemComboBox1, RepositoryItemTextEdit1, RepositoryItemComboBox2 });
            BarManager2.StatusBar = Bar3;
            // 
            // Bar3
            // 
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(brtambah), new LinkPersistInfo(bredit), new LinkPersistInfo(brhapus), new LinkPersistInfo(brexport), new LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            brtambah.Caption = "TAMBAH";
            brtambah.Id = 0;
            brtambah.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            brtambah.Name = "brtambah";
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            // 
            // brkeluar
            // 
            brkeluar.Caption = "KELUAR";
            brkeluar.Id = 4;
            brkeluar.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            brkeluar.Name = "brkeluar";
            // 
            // BarDockControl5
            // 
            BarDockControl5.CausesValidation = false;
            BarDockControl5.Dock = DockStyle.Top;
            BarDockControl5.Location = new Point(0, 0);
            BarDockControl5.Manager = BarManager2;
            BarDockControl5.Margin = new Padding(2, 3, 2, 3);
            BarDockControl5.Size = new Size(1053, 38);
            // 
            // BarDockControl4
            // 
            BarDockControl4.CausesValidation = false;
            BarDockControl4.Dock = DockStyle.Bottom;
            BarDockControl4.Location = new Point(0, 523);
            BarDockControl4.Manager = BarManager2;
            BarDockControl4.Margin = new Padding(2, 3, 2, 3);
            BarDockControl4.Size = new Size(1053, 77);
            // 
            // BarDockControl2
            // 
            BarDockControl2.CausesValidation = false;
            BarDockControl2.Dock = DockStyle.Left;
            BarDockControl2.Location = new Point(0, 38);
            BarDockControl2.Manager = BarManager2;
            BarDockControl2.Margin = new Padding(2, 3, 2, 3);
            BarDockControl2.Size = new Size(0, 485);
            // 
            // BarDockControl3
            // 
            BarDockControl3.CausesValidation = false;
            BarDockControl3.Dock = DockStyle.Right;
            BarDockControl3.Location = new Point(1053, 38);
            BarDockControl3.Manager = BarManager2;
            BarDockControl3.Margin = new Padding(2, 3, 2, 3);
            BarDockControl3.Size = new Size(0, 485);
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
            // BarDockControl6
            // 
            BarDockControl6.CausesValidation = false;
            BarDockControl6.Dock = DockStyle.Right;
            BarDockControl6.Location = new Point(1053, 38);
            BarDockControl6.Manager = null;
            BarDockControl6.Margin = new Padding(2);
            BarDockControl6.Size = new Size(0, 485);
            // 
            // BarButtonItem10
            // 
            BarButtonItem10.Caption = "TAMBAH";
            BarButtonItem10.Id = 0;
            BarButtonItem10.Name = "BarButtonItem10";
            // 
            // BarDockControl7
            // 
            BarDockControl7.CausesValidation = false;
            BarDockControl7.Dock = DockStyle.Right;
            BarDockControl7.Location = new Point(1053, 38);
            BarDockControl7.Manager = null;
            BarDockControl7.Margin = new Padding(2);
            BarDockControl7.Size = new Size(0, 485);
            // 
            // BarButtonItem11
            // 
            BarButtonItem11.Caption = "TAMBAH";
            BarButtonItem11.Id = 0;
            BarButtonItem11.Name = "BarButtonItem11";
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(2, 3, 2, 3);
            barDockControlLeft.Size = new Size(0, 600);
            // 
            // BarManager1
            // 
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
            BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(2, 3, 2, 3);
            barDockControlTop.Size = new Size(1053, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 600);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(2, 3, 2, 3);
            barDockControlBottom.Size = new Size(1053, 0);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new Point(1053, 0);
            BarDockControl1.Manager = BarManager1;
            BarDockControl1.Margin = new Padding(2, 3, 2, 3);
            BarDockControl1.Size = new Size(0, 600);
            // 
            // BTNTAMBAH
            // 
            BTNTAMBAH.Caption = "TAMBAH";
            BTNTAMBAH.Id = 0;
            BTNTAMBAH.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEDIT
            // 
            BTNEDIT.Caption = "EDIT";
            BTNEDIT.Id = 1;
            BTNEDIT.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNHAPUS
            // 
            BTNHAPUS.Caption = "HAPUS";
            BTNHAPUS.Id = 2;
            BTNHAPUS.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BTNEXCEL
            // 
            BTNEXCEL.Caption = "EXCEL";
            BTNEXCEL.Id = 3;
            BTNEXCEL.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BTNKELUAR
            // 
            BTNKELUAR.Caption = "KELUAR";
            BTNKELUAR.Id = 4;
            BTNKELUAR.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            BTNKELUAR.Name = "BTNKELUAR";
            // 
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // KELUAR
            // 
            KELUAR.Caption = "KELUAR";
            KELUAR.Id = 5;
            KELUAR.Name = "KELUAR";
            // 
            // PRINT
            // 
            PRINT.Caption = "PRINT";
            PRINT.Id = 4;
            PRINT.Name = "PRINT";
            // 
            // HAPUS
            // 
            HAPUS.Caption = "HAPUS";
            HAPUS.Id = 2;
            HAPUS.Name = "HAPUS";
            // 
            // BarButtonItem5
            // 
            BarButtonItem5.Caption = "EDIT";
            BarButtonItem5.Id = 1;
            BarButtonItem5.Name = "BarButtonItem5";
            // 
            // BarButtonItem4
            // 
            BarButtonItem4.Caption = "KELUAR";
            BarButtonItem4.Id = 5;
            BarButtonItem4.Name = "BarButtonItem4";
            // 
            // BarButtonItem3
            // 
            BarButtonItem3.Caption = "PRINT";
            BarButtonItem3.Id = 4;
            BarButtonItem3.Name = "BarButtonItem3";
            // 
            // BarButtonItem2
            // 
            BarButtonItem2.Caption = "HAPUS";
            BarButtonItem2.Id = 2;
            BarButtonItem2.Name = "BarButtonItem2";
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // FLISTVOUCHER
            // 
            AutoScaleDimensions = new SizeF(7F, 16F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1053, 600);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(BarDockControl6);
            Controls.Add(BarDockControl7);
            Controls.Add(BarDockControl2);
            Controls.Add(BarDockControl3);
            Controls.Add(BarDockControl4);
            Controls.Add(BarDockControl5);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Margin = new Padding(2, 3, 2, 3);
            Name = "FLISTVOUCHER";
            Text = "LIST VOUCHER";
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual BarStaticItem BarStaticItem2
        {
            get
            {
                return _BarStaticItem2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem2 = value;
            }
        }

        /// <summary>
        /// Property used instead of the raw field so that handler wiring follows the item: the
        /// setter removes CBOBULAN_EditValueChanged from the old item and adds it to the new one,
        /// and assigning null only detaches.
        /// </summary>
        internal virtual BarEditItem CBOBULAN
        {
            get
            {
                return _CBOBULAN;
            }

            // Synchronized locks on the form instance, so two assignments cannot interleave
            // between detaching from the old item and attaching to the new one.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = CBOBULAN_EditValueChanged;
                var cBOBULAN = _CBOBULAN;
                if (cBOBULAN != null)
                {
                    if (cBOBULAN != null)
                    {
                        cBOBULAN.EditValueChanged -= value2;
                    }
                }

                _CBOBULAN = value;
                cBOBULAN = _CBOBULAN;
                if (cBOBULAN != null)
                {
                    if (cBOBULAN != null)
                    {
                        cBOBULAN.EditValueChanged += value2;
                    }
                }
            }
        }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
        {
            get
            {
                return _RepositoryItemComboBox2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox2 = value;
            }
        }

        internal virtual BarStaticItem BarStaticItem1
        {
            get
            {
                return _BarStaticItem1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem1 = value;
            }
        }

        internal virtual Bar Bar1
        {
            get
            {
                return _Bar1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Bar1 = value;
            }
        }

        /// <summary>
        /// Same wiring pattern as CBOBULAN, moving TXTTAHUN_EditValueChanged to whichever item is
        /// assigned, so edits to the year reload the grid.
        /// </summary>
        internal virtual BarEditItem TXTTAHUN
        {
            get
            {
                return _TXTTAHUN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = TXTTAHUN_EditValueChanged;
                var tXTTAHUN = _TXTTAHUN;
                if (tXTTAHUN != null)
                {
                    if (tXTTAHUN != null)
                    {
                        tXTTAHUN.EditValueChanged -= value2;
                    }
                }

                _TXTTAHUN = value;
                tXTTAHUN = _TXTTAHUN;
                if (tXTTAHUN != null)
                {
                    if (tXTTAHUN != null)
                    {
                        tXTTAHUN.EditValueChanged += value2;
                    }
                }
            }
        }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
        {
            get
            {
                return _RepositoryItemTextEdit1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemTextEdit1 = value;
            }
        }

        internal virtual BarDockControl barDockControlRight
        {
            get
            {
                return _barDockControlRight;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlRight = value;
            }
        }

        /// <summary>
        /// The setter moves BarButtonItem1_ItemClick from the previous item to the new one; unlike
        /// the editor properties, a single null check guards each step.
        /// </summary>
        internal virtual BarButtonItem brexport
        {
            get
            {
                return _brexport;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BarButtonItem1_ItemClick;
                var brexport = _brexport;
                if (brexport != null)
                {
                    brexport.ItemClick -= value2;
                }

                _brexport = value;
                brexport = _brexport;
                if (brexport != null)
                {
                    brexport.ItemClick += value2;
                }
            }
        }

        internal virtual BarButtonItem BarButtonItem6
        {
            get
            {
                return _BarButtonItem6;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem6 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem7
        {
            get
            {
                return _BarButtonItem7;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem7 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem8
        {
            get
            {
                return _BarButtonItem8;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem8 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem9
        {
            get
            {
                return _BarButtonItem9;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem9 = value;
            }
        }

        internal virtual DevExpress.XtraGrid.GridControl GridControl1
        {
            get
            {
                return _GridControl1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GridControl1 = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
        {
            get
            {
                return _GridView1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

        internal virtual BarManager BarManager2
        {
            get
            {
                return _BarManager2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarManager2 = value;
            }
        }

        internal virtual Bar Bar3
        {
            get
            {
                return _Bar3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Bar3 = value;
            }
        }

        /// <summary>
        /// Moves BarButtonItem12_ItemClick to the assigned item, the add action; the local variable
        /// shadows the property name only inside the setter.
        /// </summary>
        internal virtual BarButtonItem brtambah
        {
            get
            {
                return _brtambah;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BarButtonItem12_ItemClick;
                var brtambah = _brtambah;
                if (brtambah != null)
                {
                    brtambah.ItemClick -= value2;
                }

                _brtambah = value;
                brtambah = _brtambah;
                if (brtambah != null)
                {
                    brtambah.ItemClick += value2;
                }
            }
        }

        /// <summary>
        /// Moves BarButtonItem13_ItemClick to the assigned item, the edit action.
        /// </summary>
        internal virtual BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BarButtonItem13_ItemClick;
                var bredit = _bredit;
                if (bredit != null)
                {
                    bredit.ItemClick -= value2;
                }

                _bredit = value;
                bredit = _bredit;
                if (bredit != null)
                {
                    bredit.ItemClick += value2;
                }
            }
        }

        /// <summary>
        /// Moves BarButtonItem14_ItemClick to the assigned item, the delete action.
        /// </summary>
        internal virtual BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BarButtonItem14_ItemClick;
                var brhapus = _brhapus;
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

        /// <summary>
        /// Moves BarButtonItem15_ItemClick to the assigned item, the close action.
        /// </summary>
        internal virtual BarButtonItem brkeluar
        {
            get
            {
                return _brkeluar;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BarButtonItem15_ItemClick;
                var brkeluar = _brkeluar;
                if (brkeluar != null)
                {
                    brkeluar.ItemClick -= value2;
                }

                _brkeluar = value;
                brkeluar = _brkeluar;
                if (brkeluar != null)
                {
                    brkeluar.ItemClick += value2;
                }
            }
        }

        internal virtual BarDockControl BarDockControl5
        {
            get
            {
                return _BarDockControl5;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl5 = value;
            }
        }

        internal virtual BarDockControl BarDockControl4
        {
            get
            {
                return _BarDockControl4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl4 = value;
            }
        }

        internal virtual BarDockControl BarDockControl2
        {
            get
            {
                return _BarDockControl2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl2 = value;
            }
        }

        internal virtual BarDockControl BarDockControl3
        {
            get
            {
                return _BarDockControl3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl3 = value;
            }
        }

        internal virtual BarDockControl barDockControlLeft
        {
            get
            {
                return _barDockControlLeft;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlLeft = value;
            }
        }

        internal virtual BarDockControl BarDockControl1
        {
            get
            {
                return _BarDockControl1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl1 = value;
            }
        }

        internal virtual BarDockControl barDockControlBottom
        {
            get
            {
                return _barDockControlBottom;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlBottom = value;
            }
        }

        internal virtual BarDockControl barDockControlTop
        {
            get
            {
                return _barDockControlTop;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlTop = value;
            }
        }

        internal virtual BarDockControl BarDockControl6
        {
            get
            {
                return _BarDockControl6;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl6 = value;
            }
        }

        internal virtual BarDockControl BarDockControl7
        {
            get
            {
                return _BarDockControl7;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl7 = value;
            }
        }

        internal virtual BarEditItem BarEditItem1
        {
            get
            {
                return _BarEditItem1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarEditItem1 = value;
            }
        }

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
        {
            get
            {
                return _RepositoryItemComboBox1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox1 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem10
        {
            get
            {
                return _BarButtonItem10;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem10 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem11
        {
            get
            {
                return _BarButtonItem11;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem11 = value;
            }
        }

        internal virtual BarButtonItem EDIT
        {
            get
            {
                return _EDIT;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _EDIT = value;
            }
        }

        internal virtual BarButtonItem KELUAR
        {
            get
            {
                return _KELUAR;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _KELUAR = value;
            }
        }

        internal virtual BarButtonItem PRINT
        {
            get
            {
                return _PRINT;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _PRINT = value;
            }
        }

        internal virtual BarButtonItem HAPUS
        {
            get
            {
                return _HAPUS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _HAPUS = value;
            }
        }

        internal virtual BarButtonItem BTNKELUAR
        {
            get
            {
                return _BTNKELUAR;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNKELUAR = value;
            }
        }

        internal virtual BarButtonItem BTNHAPUS
        {
            get
            {
                return _BTNHAPUS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNHAPUS = value;
            }
        }

        internal virtual BarButtonItem BTNEDIT
        {
            get
            {
                return _BTNEDIT;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNEDIT = value;
            }
        }

        internal virtual BarButtonItem BTNTAMBAH
        {
            get
            {
                return _BTNTAMBAH;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNTAMBAH = value;
            }
        }

        internal virtual BarButtonItem BTNEXCEL
        {
            get
            {
                return _BTNEXCEL;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNEXCEL = value;
            }
        }

        internal virtual BarManager BarManager1
        {
            get
            {
                return _BarManager1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarManager1 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem5
        {
            get
            {
                return _BarButtonItem5;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem5 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem4
        {
            get
            {
                return _BarButtonItem4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem4 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem3
        {
            get
            {
                return _BarButtonItem3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem3 = value;
            }
        }

        internal virtual BarButtonItem BarButtonItem2
        {
            get
            {
                return _BarButtonItem2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem2 = value;
            }
        }

        internal virtual BarButtonItem TAMBAH
        {
            get
            {
                return _TAMBAH;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TAMBAH = value;
            }
        }

        /// <summary>
        /// Converts the month combo's text into int_bulan by testing the twelve abbreviations in
        /// order; for example, EditValue "MAR" fails the JAN and FEB tests and sets int_bulan to 3.
        /// </summary>
        public void bulan()
        {
            try
            {
                // EditValue is an object, so the comparisons go through the Visual Basic runtime
                // operators rather than string equality.
                object eV;
                eV = CBOBULAN.EditValue;

                // The last argument false selects binary comparison, so case matters: "Mar" would
                // match nothing, which is why Load uppercases the value it puts in the combo.
                if (Operators.ConditionalCompareObjectEqual(eV, "JAN", false))
                {
                    int_bulan = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "FEB", false))
                {
                    int_bulan = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "MAR", false))
                {
                    int_bulan = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "APR", false))
                {
                    int_bulan = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "MAY", false))
                {
                    int_bulan = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "JUN", false))
                {
                    int_bulan = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "JUL", false))
                {
                    int_bulan = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "AUG", false))
                {
                    int_bulan = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "SEP", false))
                {
                    int_bulan = 9;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "OCT", false))
                {
                    int_bulan = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "NOV", false))
                {
                    int_bulan = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(eV, "DEC", false))
                {
                    int_bulan = 12;
                }
            }
            catch (Exception ex)
            {
                // Any exception here is reported in a message box and swallowed, so data_record
                // still goes on to query with whatever int_bulan held before.
                ProjectData.SetProjectError(ex);
                Exception e = ex;
                _ = MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Turns off editing on every grid column, index 0 through Count - 1; with no columns num
        /// is -1 and the loop body never runs.
        /// </summary>
        public void Read_only()
        {
            int num = GridView1.Columns.Count - 1;
            int index = 0;
            while (index <= num)
            {
                GridView1.Columns[index].OptionsColumn.AllowEdit = false;
                // The checked block makes an overflow in the counter throw instead of wrapping.
                checked { ++index; }
            }
        }

        /// <summary>
        /// Reloads the grid for the selected month and year; bulan runs first so int_bulan reflects
        /// the current combo value before the query is built.
        /// </summary>
        public void data_record()
        {
            bulan();
            try
            {
                Koneksi.bukaDB();
                // Both filters are spliced into the SQL as quoted numbers; for example int_bulan 3
                // gives MONTH(tanggal) = '3'. Rows whose dlt is not '0' are left out, and the
                // newest tanggal comes first. Year text that is not a whole number makes ToInteger
                // throw, which the catch reports, leaving the grid on its previous data.
                MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select * FROM msvoucher WHERE MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' and dlt = '0' order by tanggal desc", Koneksi.konek);
                DataTable dataTable = new DataTable();
                // The adapter opens and closes the connection itself if it is closed, and leaves
                // an already open one open.
                _ = mySqlDataAdapter.Fill(dataTable);
                // A new DataTable is bound on every reload, replacing the previous source rather
                // than merging into it.
                GridControl1.DataSource = dataTable;
                // The indexer returns null when no column named nominal exists, and the resulting
                // NullReferenceException lands in the catch after the new data is already bound.
                GridView1.Columns["nominal"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                // N2 shows two decimals with group separators in the current culture, for example
                // 1500000.5 as 1,500,000.50 under an English culture.
                GridView1.Columns["nominal"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception e = ex;
                // Only the exception message is shown; the form stays open and the grid keeps
                // whatever source it had when the failure happened.
                _ = Interaction.MsgBox(e.Message);
                ProjectData.ClearProjectError();
            }
            // Runs after the try block, so columns are locked even when the query or the
            // formatting step failed.
            Read_only();
        }

        /// <summary>
        /// Sets the editors to the current month and year, loads the grid, runs button, and then
        /// adds total rows for the nominal column.
        /// </summary>
        private void FLISTVOUCHER_Load(object sender, EventArgs e)
        {
            // InvariantCulture makes "MMM" yield the English abbreviation whatever the system
            // culture, and UCase turns for example "Mar" into "MAR" to match the combo items.
            // Setting EditValue can already fire CBOBULAN_EditValueChanged, and at that moment the
            // year editor has not been filled yet.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            // Gives the year editor a four-digit year string, which data_record later converts
            // with Conversions.ToInteger.
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            // Explicit reload, so the grid reflects both seeded values regardless of what the
            // change handlers loaded during the two assignments above.
            data_record();
            button();
            DevExpress.XtraGrid.Views.Grid.GridView gridView1 = GridView1;
            // The footer row has to be visible for the column summary added below to appear.
            gridView1.OptionsView.ShowFooter = true;
            // The nominal column exists only if the last reload bound a table containing it, so
            // the summaries are skipped rather than throwing.
            if (gridView1.Columns["nominal"] != null)
            {
                // Footer sum of nominal over the rows the view shows, formatted with two decimals,
                // for example 250 and 100.5 give 350.50.
                gridView1.Columns["nominal"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "nominal", "{0:n2}");
                // Also sums nominal in each group row, shown under the nominal column when the
                // user groups the view by any column.
                gridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "nominal", gridView1.Columns["nominal"], "{0:n2}");
            }
            // Clears the local alias only; GridView1 itself is unaffected.
            gridView1 = null;
        }

        /// <summary>
        /// Each month change reruns the whole query for the newly selected month and the current
        /// year.
        /// </summary>
        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
        }

        /// <summary>
        /// Each change to the year reruns the query; text that does not convert to an integer ends
        /// in the error message from data_record.
        /// </summary>
        private void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
        }

        /// <summary>
        /// Opens the shared FEDITVOUCHER instance without blocking, brings it forward and calls its
        /// kodeotomatis; the list here is not reloaded by this handler.
        /// </summary>
        private void BarButtonItem12_ItemClick(object sender, ItemClickEventArgs e)
        {
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.Show();
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.Focus();
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.kodeotomatis();
        }

        /// <summary>
        /// Copies the focused voucher into the FEDITVOUCHER controls and shows that form modally;
        /// the focused row is fetched again for each field.
        /// </summary>
        private void BarButtonItem13_ItemClick(object sender, ItemClickEventArgs e)
        {
            // GetFocusedDataRow is null when no data row is focused, for example on an empty grid
            // or when the auto filter row has focus, so nothing opens.
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.TextBox1.Text = Conversions.ToString(GridView1.GetFocusedDataRow()["kodevoucher"]);
            // Conversions.ToDate turns the tanggal and exp column values into DateTime values for
            // the two pickers.
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.DateTimePicker1.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()["tanggal"]);
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.DateTimePicker2.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()["exp"]);
            // nominal goes through ToString, so its text follows the current culture's number
            // format rather than the N2 grid display.
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.TextBox2.Text = GridView1.GetFocusedDataRow()["nominal"].ToString();
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.TextBox3.Text = GridView1.GetFocusedDataRow()["keterangan"].ToString();
            // ShowDialog blocks until the editor closes; this handler does not reload the grid
            // afterwards.
            TALDEDOR.My.MyProject.Forms.FEDITVOUCHER.ShowDialog();
        }

        /// <summary>
        /// Deletes the focused voucher after a yes/no prompt, but first queries for a row with the
        /// same code and status 'N' and refuses when one exists.
        /// </summary>
        private void BarButtonItem14_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            // The prompt text is built by object concatenation around the row's kodevoucher value,
            // so a DBNull value simply adds nothing.
            if (Interaction.MsgBox(Operators.ConcatenateObject(Operators.ConcatenateObject("Apakah Voucher ", GridView1.GetFocusedDataRow()["kodevoucher"]), " Akan dihapus?"), MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // The check and the delete use the Koneksi members sqlConnection, sqlCommand and
                // sqlReader, replacing their command and reader objects.
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("Select * from msvoucher where kodevoucher = @kodevoucher and status = 'N'", Koneksi.sqlConnection);
                // The code is bound as a parameter here, taken from the first column of the
                // focused row.
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodevoucher", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                // Read advances to the first match if one exists; HasRows is what decides the
                // branch, true when the query returned at least one row.
                Koneksi.sqlReader.Read();
                if (Koneksi.sqlReader.HasRows)
                {
                    // The reader is closed in both branches before any further command, because a
                    // MySqlConnection cannot run another command while a reader on it is still
                    // open.
                    Koneksi.sqlReader.Close();
                    // A matching row with status 'N' stops the deletion, and the grid is not
                    // reloaded.
                    _ = Interaction.MsgBox("VOUCHER SUDAH PERNAH DIPAKAI!", MsgBoxStyle.Information);
                }
                else if (!Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        // Deletes every msvoucher row with that kodevoucher, binding the value as
                        // a parameter.
                        Koneksi.sqlCommand = new MySqlCommand("delete from msvoucher where kodevoucher = @kodevoucher", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodevoucher", GridView1.GetFocusedDataRow()["kodevoucher"]);
                        // The delete runs through ExecuteReader, and the reader it returns is
                        // closed below.
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        Exception e3 = ex;
                        // Shows the full exception text, including the stack trace, and then lets
                        // the handler go on to close the reader and reload.
                        _ = Interaction.MsgBox(e3.ToString());
                        ProjectData.ClearProjectError();
                    }
                    // Runs whether or not the delete threw; after a throw sqlReader still refers
                    // to the check reader, which is already closed, and closing it again is
                    // harmless.
                    Koneksi.sqlReader.Close();
                    // Reloads the current month and year, so the deleted row leaves the grid.
                    data_record();
                }
            }
        }

        /// <summary>
        /// Opens the ribbon print preview of the grid's current view.
        /// </summary>
        private void BarButtonItem1_ItemClick(object sender, ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// Closes the list only when the user answers Yes to the exit prompt; No leaves the form as
        /// it was.
        /// </summary>
        private void BarButtonItem15_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Voucher?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
