using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TALDEDOR
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class LISTRTP : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        private System.Windows.Forms.ToolStripMenuItem _CETAKULANGSALESINVOICESToolStripMenuItem;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;
        private DevExpress.XtraBars.BarDockControl _BarDockControl7;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;
        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;
        private DevExpress.XtraBars.BarManager _BarManager1;
        private DevExpress.XtraBars.BarDockControl _barDockControlTop;
        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl _BarDockControl1;
        private DevExpress.XtraGrid.GridControl _GridControl1;
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
        private DevExpress.XtraBars.BarManager _BarManager2;
        private DevExpress.XtraBars.Bar _Bar3;
        private DevExpress.XtraBars.BarButtonItem _BRTAMBAH;
        private DevExpress.XtraBars.BarButtonItem _bredit;
        private DevExpress.XtraBars.BarButtonItem _brhapus;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem1;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem15;
        private DevExpress.XtraBars.Bar _Bar1;
        private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;
        private DevExpress.XtraBars.BarEditItem _CBOBULAN;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;
        private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;
        private DevExpress.XtraBars.BarEditItem _TXTTAHUN;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;
        private DevExpress.XtraBars.BarDockControl _BarDockControl5;
        private DevExpress.XtraBars.BarDockControl _BarDockControl4;
        private DevExpress.XtraBars.BarDockControl _BarDockControl2;
        private DevExpress.XtraBars.BarDockControl _BarDockControl3;
        private DevExpress.XtraBars.BarEditItem _BarEditItem1;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;
        private DevExpress.XtraBars.BarDockControl _BarDockControl6;
        private DevExpress.XtraBars.BarDockControl _barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;
        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;
        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;
        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;
        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;
        private DevExpress.XtraBars.BarButtonItem _EDIT;
        private DevExpress.XtraBars.BarButtonItem _KELUAR;
        private DevExpress.XtraBars.BarButtonItem _PRINT;
        private DevExpress.XtraBars.BarButtonItem _HAPUS;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;
        private DevExpress.XtraBars.BarButtonItem _TAMBAH;
        private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;
        private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            CETAKULANGSALESINVOICESToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            BarButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
            BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            BarButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
            BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
            BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
            BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem3 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarStaticItem2 = new DevExpress.XtraBars.BarStaticItem();
            CBOBULAN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
            Bar1 = new DevExpress.XtraBars.Bar();
            TXTTAHUN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            BarButtonItem1 = new DevExpress.XtraBars.BarButtonItem();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            BarButtonItem6 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem7 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem9 = new DevExpress.XtraBars.BarButtonItem();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            BarManager2 = new DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            BRTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            brhapus = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem15 = new DevExpress.XtraBars.BarButtonItem();
            BarDockControl5 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            bredit = new DevExpress.XtraBars.BarButtonItem();
            BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).BeginInit();
            SuspendLayout();
            // 
            // CETAKULANGSALESINVOICESToolStripMenuItem
            // 
            CETAKULANGSALESINVOICESToolStripMenuItem.Name = "CETAKULANGSALESINVOICESToolStripMenuItem";
            CETAKULANGSALESINVOICESToolStripMenuItem.Size = new System.Drawing.Size(149, 24);
            CETAKULANGSALESINVOICESToolStripMenuItem.Text = "CETAK RTP";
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
            BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl7.Location = new System.Drawing.Point(1358, 36);
            BarDockControl7.Manager = null;
            BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl7.Size = new System.Drawing.Size(0, 593);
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
            barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 36);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlLeft.Size = new System.Drawing.Size(0, 593);
            // 
            // BarManager1
            // 
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
            BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 36);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlTop.Size = new System.Drawing.Size(1358, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 629);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlBottom.Size = new System.Drawing.Size(1358, 0);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl1.Location = new System.Drawing.Point(1358, 36);
            BarDockControl1.Manager = BarManager1;
            BarDockControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl1.Size = new System.Drawing.Size(0, 593);
            // 
            // BTNTAMBAH
            // 
            BTNTAMBAH.Caption = "TAMBAH";
            BTNTAMBAH.Id = 0;
            BTNTAMBAH.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Add_50;
            BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEDIT
            // 
            BTNEDIT.Caption = "EDIT";
            BTNEDIT.Id = 1;
            BTNEDIT.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNHAPUS
            // 
            BTNHAPUS.Caption = "HAPUS";
            BTNHAPUS.Id = 2;
            BTNHAPUS.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BTNEXCEL
            // 
            BTNEXCEL.Caption = "EXCEL";
            BTNEXCEL.Id = 3;
            BTNEXCEL.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BTNKELUAR
            // 
            BTNKELUAR.Caption = "KELUAR";
            BTNKELUAR.Id = 4;
            BTNKELUAR.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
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
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { CETAKULANGSALESINVOICESToolStripMenuItem });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new System.Drawing.Size(150, 28);
            // 
            // BarDockControl6
            // 
            BarDockControl6.CausesValidation = false;
            BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl6.Location = new System.Drawing.Point(1358, 36);
            BarDockControl6.Manager = null;
            BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl6.Size = new System.Drawing.Size(0, 593);
            // 
            // RepositoryItemComboBox1
            // 
            RepositoryItemComboBox1.AutoHeight = false;
            RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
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
            Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem1), new DevExpress.XtraBars.LinkPersistInfo(CBOBULAN), new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem2), new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, TXTTAHUN, "", false, true, true, 62) });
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
            // BarButtonItem1
            // 
            BarButtonItem1.Caption = "EXCEL";
            BarButtonItem1.Id = 3;
            BarButtonItem1.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            BarButtonItem1.Name = "BarButtonItem1";
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1358, 36);
            barDockControlRight.Manager = null;
            barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
            barDockControlRight.Size = new System.Drawing.Size(0, 593);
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
            GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            GridControl1.Location = new System.Drawing.Point(0, 36);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            GridControl1.MenuManager = BarManager2;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1358, 593);
            GridControl1.TabIndex = 36;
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
            BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3, Bar1 });
            BarManager2.DockControls.Add(BarDockControl5);
            BarManager2.DockControls.Add(BarDockControl4);
            BarManager2.DockControls.Add(BarDockControl2);
            BarManager2.DockControls.Add(BarDockControl3);
            BarManager2.Form = this;
            BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BRTAMBAH, bredit, brhapus, BarButtonItem1, BarButtonItem15, BarStaticItem1, BarEditItem1, BarStaticItem2, TXTTAHUN, CBOBULAN });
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
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(BRTAMBAH), new DevExpress.XtraBars.LinkPersistInfo(brhapus), new DevExpress.XtraBars.LinkPersistInfo(BarButtonItem1), new DevExpress.XtraBars.LinkPersistInfo(BarButtonItem15) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // BRTAMBAH
            // 
            BRTAMBAH.Caption = "TAMBAH";
            BRTAMBAH.Id = 0;
            BRTAMBAH.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Add_50;
            BRTAMBAH.Name = "BRTAMBAH";
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            // 
            // BarButtonItem15
            // 
            BarButtonItem15.Caption = "KELUAR";
            BarButtonItem15.Id = 4;
            BarButtonItem15.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            BarButtonItem15.Name = "BarButtonItem15";
            // 
            // BarDockControl5
            // 
            BarDockControl5.CausesValidation = false;
            BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
            BarDockControl5.Location = new System.Drawing.Point(0, 0);
            BarDockControl5.Manager = BarManager2;
            BarDockControl5.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl5.Size = new System.Drawing.Size(1358, 36);
            // 
            // BarDockControl4
            // 
            BarDockControl4.CausesValidation = false;
            BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            BarDockControl4.Location = new System.Drawing.Point(0, 629);
            BarDockControl4.Manager = BarManager2;
            BarDockControl4.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl4.Size = new System.Drawing.Size(1358, 74);
            // 
            // BarDockControl2
            // 
            BarDockControl2.CausesValidation = false;
            BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
            BarDockControl2.Location = new System.Drawing.Point(0, 36);
            BarDockControl2.Manager = BarManager2;
            BarDockControl2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl2.Size = new System.Drawing.Size(0, 593);
            // 
            // BarDockControl3
            // 
            BarDockControl3.CausesValidation = false;
            BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl3.Location = new System.Drawing.Point(1358, 36);
            BarDockControl3.Manager = BarManager2;
            BarDockControl3.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl3.Size = new System.Drawing.Size(0, 593);
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            // 
            // BarEditItem1
            // 
            BarEditItem1.Edit = RepositoryItemComboBox1;
            BarEditItem1.Id = 6;
            BarEditItem1.Name = "BarEditItem1";
            // 
            // LISTRTP
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(8F, 16F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1358, 703);
            Controls.Add(GridControl1);
            Controls.Add(BarDockControl7);
            Controls.Add(BarDockControl6);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Controls.Add(BarDockControl2);
            Controls.Add(BarDockControl3);
            Controls.Add(BarDockControl4);
            Controls.Add(BarDockControl5);
            Name = "LISTRTP";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "LIST RTP";
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem CETAKULANGSALESINVOICESToolStripMenuItem
        {
            get
            {
                return _CETAKULANGSALESINVOICESToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = CETAKULANGSALESINVOICESToolStripMenuItem_Click;
                if (_CETAKULANGSALESINVOICESToolStripMenuItem is not null)
                {
                    _CETAKULANGSALESINVOICESToolStripMenuItem.Click -= eventHandler;
                }

                _CETAKULANGSALESINVOICESToolStripMenuItem = value;
                if (_CETAKULANGSALESINVOICESToolStripMenuItem is not null)
                {
                    _CETAKULANGSALESINVOICESToolStripMenuItem.Click += eventHandler;
                }
            }
        }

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

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
        {
            get
            {
                return _GridView1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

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

        internal virtual DevExpress.XtraBars.BarButtonItem BRTAMBAH
        {
            get
            {
                return _BRTAMBAH;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler eventHandler = BRTAMBAH_ItemClick;
                if (_BRTAMBAH is not null)
                {
                    _BRTAMBAH.ItemClick -= eventHandler;
                }

                _BRTAMBAH = value;
                if (_BRTAMBAH is not null)
                {
                    _BRTAMBAH.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _bredit = value;
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler eventHandler = brhapus_ItemClick;
                if (_brhapus is not null)
                {
                    _brhapus.ItemClick -= eventHandler;
                }

                _brhapus = value;
                if (_brhapus is not null)
                {
                    _brhapus.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem1
        {
            get
            {
                return _BarButtonItem1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler eventHandler = BarButtonItem1_ItemClick;
                if (_BarButtonItem1 is not null)
                {
                    _BarButtonItem1.ItemClick -= eventHandler;
                }

                _BarButtonItem1 = value;
                if (_BarButtonItem1 is not null)
                {
                    _BarButtonItem1.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem15
        {
            get
            {
                return _BarButtonItem15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler eventHandler = BarButtonItem15_ItemClick;
                if (_BarButtonItem15 is not null)
                {
                    _BarButtonItem15.ItemClick -= eventHandler;
                }

                _BarButtonItem15 = value;
                if (_BarButtonItem15 is not null)
                {
                    _BarButtonItem15.ItemClick += eventHandler;
                }
            }
        }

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

        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
        {
            get
            {
                return _CBOBULAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _CBOBULAN = value;
            }
        }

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

        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            get
            {
                return _TXTTAHUN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TXTTAHUN = value;
            }
        }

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

        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
        {
            get
            {
                return _ContextMenuStrip1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = ContextMenuStrip1_Click;
                if (_ContextMenuStrip1 is not null)
                {
                    _ContextMenuStrip1.Click -= eventHandler;
                }

                _ContextMenuStrip1 = value;
                if (_ContextMenuStrip1 is not null)
                {
                    _ContextMenuStrip1.Click += eventHandler;
                }
            }
        }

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
    }
}
