using DevExpress.Utils;
using DevExpress.Data;
using DevExpress.XtraGrid.Columns;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.BandedGrid;

namespace TALDEDOR
{
	
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class FLISTPEMBAYARANDENDA : DevExpress.XtraEditors.XtraForm
	{
		private System.Data.DataTable dttable;

		public FLISTPEMBAYARANDENDA() : base()
		{
			this.Load += new System.EventHandler(this.FLISTPEMBAYARANDENDA_Load);
			
			//This call is required by the Windows Form Designer.
			InitializeComponent();
		}
		
		// Form overrides dispose to clean up the component list.
		[System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		
		// Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;

		[AccessedThroughProperty("RepositoryItemComboBox2")]
		private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;
		[AccessedThroughProperty("BarStaticItem1")]
		private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;
		[AccessedThroughProperty("GridControl1")]
		private DevExpress.XtraGrid.GridControl _GridControl1;
		[AccessedThroughProperty("GridView1")]
		private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
		[AccessedThroughProperty("BarManager2")]
		private DevExpress.XtraBars.BarManager _BarManager2;
		[AccessedThroughProperty("Bar3")]
		private DevExpress.XtraBars.Bar _Bar3;
		[AccessedThroughProperty("brexport")]
		private DevExpress.XtraBars.BarButtonItem _brexport;
		[AccessedThroughProperty("brkeluar")]
		private DevExpress.XtraBars.BarButtonItem _brkeluar;
		[AccessedThroughProperty("Bar1")]
		private DevExpress.XtraBars.Bar _Bar1;
		[AccessedThroughProperty("CBOBULAN")]
		private DevExpress.XtraBars.BarEditItem _CBOBULAN;
		[AccessedThroughProperty("BarStaticItem2")]
		private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;
		[AccessedThroughProperty("TXTTAHUN")]
		private DevExpress.XtraBars.BarEditItem _TXTTAHUN;
		[AccessedThroughProperty("RepositoryItemTextEdit1")]
		private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;
		[AccessedThroughProperty("BarDockControl5")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl5;
		[AccessedThroughProperty("BarDockControl4")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl4;
		[AccessedThroughProperty("BarDockControl2")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl2;
		[AccessedThroughProperty("BarDockControl3")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl3;
		[AccessedThroughProperty("barDockControlLeft")]
		private DevExpress.XtraBars.BarDockControl _barDockControlLeft;
		[AccessedThroughProperty("BarDockControl8")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl8;
		[AccessedThroughProperty("barDockControlBottom")]
		private DevExpress.XtraBars.BarDockControl _barDockControlBottom;
		[AccessedThroughProperty("barDockControlTop")]
		private DevExpress.XtraBars.BarDockControl _barDockControlTop;
		[AccessedThroughProperty("barDockControlRight")]
		private DevExpress.XtraBars.BarDockControl _barDockControlRight;
		[AccessedThroughProperty("BarDockControl6")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl6;
		[AccessedThroughProperty("BarDockControl7")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl7;
		[AccessedThroughProperty("BarDockControl1")]
		private DevExpress.XtraBars.BarDockControl _BarDockControl1;
		[AccessedThroughProperty("brtambah")]
		private DevExpress.XtraBars.BarButtonItem _brtambah;
		[AccessedThroughProperty("BarButtonItem13")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem13;
		[AccessedThroughProperty("brhapus")]
		private DevExpress.XtraBars.BarButtonItem _brhapus;
		[AccessedThroughProperty("BarEditItem1")]
		private DevExpress.XtraBars.BarEditItem _BarEditItem1;
		[AccessedThroughProperty("RepositoryItemComboBox1")]
		private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;
		[AccessedThroughProperty("TAMBAH")]
		private DevExpress.XtraBars.BarButtonItem _TAMBAH;
		[AccessedThroughProperty("PRINT")]
		private DevExpress.XtraBars.BarButtonItem _PRINT;
		[AccessedThroughProperty("KELUAR")]
		private DevExpress.XtraBars.BarButtonItem _KELUAR;
		[AccessedThroughProperty("BarButtonItem6")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;
		[AccessedThroughProperty("BarButtonItem7")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;
		[AccessedThroughProperty("BarButtonItem9")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;
		[AccessedThroughProperty("BarButtonItem20")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem20;
		[AccessedThroughProperty("BarButtonItem19")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem19;
		[AccessedThroughProperty("BarButtonItem10")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;
		[AccessedThroughProperty("BarButtonItem11")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;
		[AccessedThroughProperty("BarButtonItem2")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;
		[AccessedThroughProperty("BarButtonItem3")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;
		[AccessedThroughProperty("BarButtonItem4")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;
		[AccessedThroughProperty("EDIT")]
		private DevExpress.XtraBars.BarButtonItem _EDIT;
		[AccessedThroughProperty("HAPUS")]
		private DevExpress.XtraBars.BarButtonItem _HAPUS;
		[AccessedThroughProperty("BTNKELUAR")]
		private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;
		[AccessedThroughProperty("BTNTAMBAH")]
		private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;
		[AccessedThroughProperty("BTNEXCEL")]
		private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;
		[AccessedThroughProperty("BarManager1")]
		private DevExpress.XtraBars.BarManager _BarManager1;
		[AccessedThroughProperty("BTNEDIT")]
		private DevExpress.XtraBars.BarButtonItem _BTNEDIT;
		[AccessedThroughProperty("BTNHAPUS")]
		private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;
		[AccessedThroughProperty("BarButtonItem16")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem16;
		[AccessedThroughProperty("BarButtonItem17")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem17;
		[AccessedThroughProperty("BarButtonItem18")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem18;
		[AccessedThroughProperty("BarButtonItem8")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;
		[AccessedThroughProperty("BarButtonItem5")]
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;
		[AccessedThroughProperty("ContextMenuStrip1")]
		private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;
		[AccessedThroughProperty("CETAKPEMBAYARANDENDAToolStripMenuItem")]
		private System.Windows.Forms.ToolStripMenuItem _CETAKPEMBAYARANDENDAToolStripMenuItem;
		
		[System.Diagnostics.DebuggerStepThrough()]private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			DevExpress.XtraGrid.GridLevelNode GridLevelNode1 = new DevExpress.XtraGrid.GridLevelNode();
			this.RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
			this.BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
			this.GridControl1 = new DevExpress.XtraGrid.GridControl();
			this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.BarManager2 = new DevExpress.XtraBars.BarManager(this.components);
			this.Bar3 = new DevExpress.XtraBars.Bar();
			this.brtambah = new DevExpress.XtraBars.BarButtonItem();
			this.brhapus = new DevExpress.XtraBars.BarButtonItem();
			this.brexport = new DevExpress.XtraBars.BarButtonItem();
			this.brkeluar = new DevExpress.XtraBars.BarButtonItem();
			this.Bar1 = new DevExpress.XtraBars.Bar();
			this.CBOBULAN = new DevExpress.XtraBars.BarEditItem();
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
			this.HAPUS = new DevExpress.XtraBars.BarButtonItem();
			this.BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
			this.BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
			this.BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
			this.BarManager1 = new DevExpress.XtraBars.BarManager(this.components);
			this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
			this.BarDockControl8 = new DevExpress.XtraBars.BarDockControl();
			this.BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
			this.BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem16 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem17 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem18 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
			this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
			this.CETAKPEMBAYARANDENDAToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.GridControl1).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.GridView1).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.BarManager2).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.BarManager1).BeginInit();
			this.ContextMenuStrip1.SuspendLayout();
			this.SuspendLayout();
			//
			//RepositoryItemComboBox2
			//
			this.RepositoryItemComboBox2.AutoHeight = false;
			this.RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.RepositoryItemComboBox2.Items.AddRange(new object[] {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"});
			this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
			//
			//BarStaticItem1
			//
			this.BarStaticItem1.Caption = "BULAN:";
			this.BarStaticItem1.Id = 5;
			this.BarStaticItem1.Name = "BarStaticItem1";
			this.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near;
			//
			//GridControl1
			//
			this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			//
			//GridControl1.EmbeddedNavigator
			//
			this.GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2);
			GridLevelNode1.RelationName = "Level1";
			this.GridControl1.LevelTree.Nodes.AddRange(new DevExpress.XtraGrid.GridLevelNode[] {GridLevelNode1});
			this.GridControl1.Location = new System.Drawing.Point(0, 29);
			this.GridControl1.MainView = this.GridView1;
			this.GridControl1.Margin = new System.Windows.Forms.Padding(2);
			this.GridControl1.MenuManager = this.BarManager2;
			this.GridControl1.Name = "GridControl1";
			this.GridControl1.Size = new System.Drawing.Size(1164, 496);
			this.GridControl1.TabIndex = 62;
			this.GridControl1.UseEmbeddedNavigator = true;
			this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {this.GridView1});
			//
			//GridView1
			//
			this.GridView1.GridControl = this.GridControl1;
			this.GridView1.Name = "GridView1";
			this.GridView1.OptionsView.ShowAutoFilterRow = true;
			//
			//BarManager2
			//
			this.BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] {this.Bar3, this.Bar1});
			this.BarManager2.DockControls.Add(this.BarDockControl5);
			this.BarManager2.DockControls.Add(this.BarDockControl4);
			this.BarManager2.DockControls.Add(this.BarDockControl2);
			this.BarManager2.DockControls.Add(this.BarDockControl3);
			this.BarManager2.Form = this;
			this.BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] {this.brtambah, this.BarButtonItem13, this.brhapus, this.brexport, this.brkeluar, this.BarStaticItem1, this.BarEditItem1, this.BarStaticItem2, this.TXTTAHUN, this.CBOBULAN});
			this.BarManager2.MaxItemId = 10;
			this.BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {this.RepositoryItemComboBox1, this.RepositoryItemTextEdit1, this.RepositoryItemComboBox2});
			this.BarManager2.StatusBar = this.Bar3;
			//
			//Bar3
			//
			this.Bar3.BarName = "Status bar";
			this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
			this.Bar3.DockCol = 0;
			this.Bar3.DockRow = 0;
			this.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
			this.Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {new DevExpress.XtraBars.LinkPersistInfo(this.brtambah), new DevExpress.XtraBars.LinkPersistInfo(this.brhapus), new DevExpress.XtraBars.LinkPersistInfo(this.brexport), new DevExpress.XtraBars.LinkPersistInfo(this.brkeluar)});
			this.Bar3.OptionsBar.AllowQuickCustomization = false;
			this.Bar3.OptionsBar.DrawDragBorder = false;
			this.Bar3.OptionsBar.UseWholeRow = true;
			this.Bar3.Text = "Status bar";
			//
			//brtambah
			//
			this.brtambah.Caption = "TAMBAH";
			this.brtambah.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
			this.brtambah.Id = 0;
			this.brtambah.Name = "brtambah";
			//
			//brhapus
			//
			this.brhapus.Caption = "HAPUS";
			this.brhapus.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
			this.brhapus.Id = 2;
			this.brhapus.Name = "brhapus";
			//
			//brexport
			//
			this.brexport.Caption = "EXCEL";
			this.brexport.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
			this.brexport.Id = 3;
			this.brexport.Name = "brexport";
			//
			//brkeluar
			//
			this.brkeluar.Caption = "KELUAR";
			this.brkeluar.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
			this.brkeluar.Id = 4;
			this.brkeluar.Name = "brkeluar";
			//
			//Bar1
			//
			this.Bar1.BarName = "Custom 3";
			this.Bar1.DockCol = 0;
			this.Bar1.DockRow = 0;
			this.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
			this.Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem1), new DevExpress.XtraBars.LinkPersistInfo(this.CBOBULAN), new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2), new DevExpress.XtraBars.LinkPersistInfo(this.TXTTAHUN)});
			this.Bar1.Text = "Custom 3";
			//
			//CBOBULAN
			//
			this.CBOBULAN.Caption = "BarEditItem3";
			this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
			this.CBOBULAN.Id = 9;
			this.CBOBULAN.Name = "CBOBULAN";
			//
			//BarStaticItem2
			//
			this.BarStaticItem2.Caption = "TAHUN:";
			this.BarStaticItem2.Id = 7;
			this.BarStaticItem2.Name = "BarStaticItem2";
			this.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near;
			//
			//TXTTAHUN
			//
			this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
			this.TXTTAHUN.Id = 8;
			this.TXTTAHUN.Name = "TXTTAHUN";
			//
			//RepositoryItemTextEdit1
			//
			this.RepositoryItemTextEdit1.AutoHeight = false;
			this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
			//
			//BarDockControl5
			//
			this.BarDockControl5.CausesValidation = false;
			this.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
			this.BarDockControl5.Location = new System.Drawing.Point(0, 0);
			this.BarDockControl5.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl5.Size = new System.Drawing.Size(1164, 29);
			//
			//BarDockControl4
			//
			this.BarDockControl4.CausesValidation = false;
			this.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.BarDockControl4.Location = new System.Drawing.Point(0, 525);
			this.BarDockControl4.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl4.Size = new System.Drawing.Size(1164, 61);
			//
			//BarDockControl2
			//
			this.BarDockControl2.CausesValidation = false;
			this.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
			this.BarDockControl2.Location = new System.Drawing.Point(0, 29);
			this.BarDockControl2.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl2.Size = new System.Drawing.Size(0, 496);
			//
			//BarDockControl3
			//
			this.BarDockControl3.CausesValidation = false;
			this.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl3.Location = new System.Drawing.Point(1164, 29);
			this.BarDockControl3.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl3.Size = new System.Drawing.Size(0, 496);
			//
			//BarButtonItem13
			//
			this.BarButtonItem13.Caption = "EDIT";
			this.BarButtonItem13.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
			this.BarButtonItem13.Id = 1;
			this.BarButtonItem13.Name = "BarButtonItem13";
			//
			//BarEditItem1
			//
			this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
			this.BarEditItem1.Id = 6;
			this.BarEditItem1.Name = "BarEditItem1";
			//
			//RepositoryItemComboBox1
			//
			this.RepositoryItemComboBox1.AutoHeight = false;
			this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
			//
			//barDockControlRight
			//
			this.barDockControlRight.CausesValidation = false;
			this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
			this.barDockControlRight.Location = new System.Drawing.Point(1164, 29);
			this.barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
			this.barDockControlRight.Size = new System.Drawing.Size(0, 496);
			//
			//BarDockControl6
			//
			this.BarDockControl6.CausesValidation = false;
			this.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl6.Location = new System.Drawing.Point(1164, 29);
			this.BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl6.Size = new System.Drawing.Size(0, 496);
			//
			//BarDockControl7
			//
			this.BarDockControl7.CausesValidation = false;
			this.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl7.Location = new System.Drawing.Point(1164, 29);
			this.BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl7.Size = new System.Drawing.Size(0, 496);
			//
			//BarDockControl1
			//
			this.BarDockControl1.CausesValidation = false;
			this.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl1.Location = new System.Drawing.Point(1164, 29);
			this.BarDockControl1.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl1.Size = new System.Drawing.Size(0, 496);
			//
			//TAMBAH
			//
			this.TAMBAH.Caption = "TAMBAH";
			this.TAMBAH.Id = 0;
			this.TAMBAH.Name = "TAMBAH";
			//
			//PRINT
			//
			this.PRINT.Caption = "PRINT";
			this.PRINT.Id = 4;
			this.PRINT.Name = "PRINT";
			//
			//KELUAR
			//
			this.KELUAR.Caption = "KELUAR";
			this.KELUAR.Id = 5;
			this.KELUAR.Name = "KELUAR";
			//
			//BarButtonItem6
			//
			this.BarButtonItem6.Caption = "EDIT";
			this.BarButtonItem6.Id = 1;
			this.BarButtonItem6.Name = "BarButtonItem6";
			//
			//BarButtonItem7
			//
			this.BarButtonItem7.Caption = "KELUAR";
			this.BarButtonItem7.Id = 5;
			this.BarButtonItem7.Name = "BarButtonItem7";
			//
			//BarButtonItem9
			//
			this.BarButtonItem9.Caption = "HAPUS";
			this.BarButtonItem9.Id = 2;
			this.BarButtonItem9.Name = "BarButtonItem9";
			//
			//BarButtonItem20
			//
			this.BarButtonItem20.Caption = "TAMBAH";
			this.BarButtonItem20.Id = 0;
			this.BarButtonItem20.Name = "BarButtonItem20";
			//
			//BarButtonItem19
			//
			this.BarButtonItem19.Caption = "HAPUS";
			this.BarButtonItem19.Id = 2;
			this.BarButtonItem19.Name = "BarButtonItem19";
			//
			//BarButtonItem10
			//
			this.BarButtonItem10.Caption = "TAMBAH";
			this.BarButtonItem10.Id = 0;
			this.BarButtonItem10.Name = "BarButtonItem10";
			//
			//BarButtonItem11
			//
			this.BarButtonItem11.Caption = "TAMBAH";
			this.BarButtonItem11.Id = 0;
			this.BarButtonItem11.Name = "BarButtonItem11";
			//
			//BarButtonItem2
			//
			this.BarButtonItem2.Caption = "EDIT";
			this.BarButtonItem2.Id = 1;
			this.BarButtonItem2.Name = "BarButtonItem2";
			//
			//BarButtonItem3
			//
			this.BarButtonItem3.Caption = "KELUAR";
			this.BarButtonItem3.Id = 5;
			this.BarButtonItem3.Name = "BarButtonItem3";
			//
			//BarButtonItem4
			//
			this.BarButtonItem4.Caption = "PRINT";
			this.BarButtonItem4.Id = 4;
			this.BarButtonItem4.Name = "BarButtonItem4";
			//
			//EDIT
			//
			this.EDIT.Caption = "EDIT";
			this.EDIT.Id = 1;
			this.EDIT.Name = "EDIT";
			//
			//HAPUS
			//
			this.HAPUS.Caption = "HAPUS";
			this.HAPUS.Id = 2;
			this.HAPUS.Name = "HAPUS";
			//
			//BTNKELUAR
			//
			this.BTNKELUAR.Caption = "KELUAR";
			this.BTNKELUAR.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
			this.BTNKELUAR.Id = 4;
			this.BTNKELUAR.Name = "BTNKELUAR";
			//
			//BTNTAMBAH
			//
			this.BTNTAMBAH.Caption = "TAMBAH";
			this.BTNTAMBAH.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
			this.BTNTAMBAH.Id = 0;
			this.BTNTAMBAH.Name = "BTNTAMBAH";
			//
			//BTNEXCEL
			//
			this.BTNEXCEL.Caption = "EXCEL";
			this.BTNEXCEL.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
			this.BTNEXCEL.Id = 3;
			this.BTNEXCEL.Name = "BTNEXCEL";
			//
			//BarManager1
			//
			this.BarManager1.DockControls.Add(this.barDockControlTop);
			this.BarManager1.DockControls.Add(this.barDockControlBottom);
			this.BarManager1.DockControls.Add(this.barDockControlLeft);
			this.BarManager1.DockControls.Add(this.BarDockControl8);
			this.BarManager1.Form = this;
			this.BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {this.BTNTAMBAH, this.BTNEDIT, this.BTNHAPUS, this.BTNEXCEL, this.BTNKELUAR});
			this.BarManager1.MaxItemId = 5;
			//
			//barDockControlTop
			//
			this.barDockControlTop.CausesValidation = false;
			this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
			this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
			this.barDockControlTop.Margin = new System.Windows.Forms.Padding(2);
			this.barDockControlTop.Size = new System.Drawing.Size(1164, 0);
			//
			//barDockControlBottom
			//
			this.barDockControlBottom.CausesValidation = false;
			this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.barDockControlBottom.Location = new System.Drawing.Point(0, 586);
			this.barDockControlBottom.Margin = new System.Windows.Forms.Padding(2);
			this.barDockControlBottom.Size = new System.Drawing.Size(1164, 0);
			//
			//barDockControlLeft
			//
			this.barDockControlLeft.CausesValidation = false;
			this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
			this.barDockControlLeft.Location = new System.Drawing.Point(0, 0);
			this.barDockControlLeft.Margin = new System.Windows.Forms.Padding(2);
			this.barDockControlLeft.Size = new System.Drawing.Size(0, 586);
			//
			//BarDockControl8
			//
			this.BarDockControl8.CausesValidation = false;
			this.BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl8.Location = new System.Drawing.Point(1164, 0);
			this.BarDockControl8.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl8.Size = new System.Drawing.Size(0, 586);
			//
			//BTNEDIT
			//
			this.BTNEDIT.Caption = "EDIT";
			this.BTNEDIT.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
			this.BTNEDIT.Id = 1;
			this.BTNEDIT.Name = "BTNEDIT";
			//
			//BTNHAPUS
			//
			this.BTNHAPUS.Caption = "HAPUS";
			this.BTNHAPUS.Glyph = (System.Drawing.Image)global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
			this.BTNHAPUS.Id = 2;
			this.BTNHAPUS.Name = "BTNHAPUS";
			//
			//BarButtonItem16
			//
			this.BarButtonItem16.Caption = "EDIT";
			this.BarButtonItem16.Id = 1;
			this.BarButtonItem16.Name = "BarButtonItem16";
			//
			//BarButtonItem17
			//
			this.BarButtonItem17.Caption = "KELUAR";
			this.BarButtonItem17.Id = 5;
			this.BarButtonItem17.Name = "BarButtonItem17";
			//
			//BarButtonItem18
			//
			this.BarButtonItem18.Caption = "PRINT";
			this.BarButtonItem18.Id = 4;
			this.BarButtonItem18.Name = "BarButtonItem18";
			//
			//BarButtonItem8
			//
			this.BarButtonItem8.Caption = "PRINT";
			this.BarButtonItem8.Id = 4;
			this.BarButtonItem8.Name = "BarButtonItem8";
			//
			//BarButtonItem5
			//
			this.BarButtonItem5.Caption = "HAPUS";
			this.BarButtonItem5.Id = 2;
			this.BarButtonItem5.Name = "BarButtonItem5";
			//
			//ContextMenuStrip1
			//
			this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(20, 20);
			this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {this.CETAKPEMBAYARANDENDAToolStripMenuItem});
			this.ContextMenuStrip1.Name = "ContextMenuStrip1";
			this.ContextMenuStrip1.Size = new System.Drawing.Size(231, 26);
			//
			//CETAKPEMBAYARANDENDAToolStripMenuItem
			//
			this.CETAKPEMBAYARANDENDAToolStripMenuItem.Name = "CETAKPEMBAYARANDENDAToolStripMenuItem";
			this.CETAKPEMBAYARANDENDAToolStripMenuItem.Size = new System.Drawing.Size(230, 22);
			this.CETAKPEMBAYARANDENDAToolStripMenuItem.Text = "CETAK PEMBAYARAN DENDA";
			//
			//FLISTPEMBAYARANDENDA
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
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
			this.Name = "FLISTPEMBAYARANDENDA";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "LIST PEMBAYARAN DENDA";
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).EndInit();
			((System.ComponentModel.ISupportInitialize)this.GridControl1).EndInit();
			((System.ComponentModel.ISupportInitialize)this.GridView1).EndInit();
			((System.ComponentModel.ISupportInitialize)this.BarManager2).EndInit();
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).EndInit();
			((System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).EndInit();
			((System.ComponentModel.ISupportInitialize)this.BarManager1).EndInit();
			this.ContextMenuStrip1.ResumeLayout(false);
			this.ResumeLayout(false);
			this.PerformLayout();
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
		internal virtual DevExpress.XtraBars.BarButtonItem brexport
		{
			get
			{
				return _brexport;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var value_1 = new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem1_ItemClick);
				if (_brexport != null)
				{
					_brexport.ItemClick -= value_1;
				}

				_brexport = value;
				if (_brexport != null)
				{
					_brexport.ItemClick += value_1;
				}
			}
		}
		internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
		{
			get
			{
				return _brkeluar;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var value_1 = new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem15_ItemClick);
				if (_brkeluar != null)
				{
					_brkeluar.ItemClick -= value_1;
				}

				_brkeluar = value;
				if (_brkeluar != null)
				{
					_brkeluar.ItemClick += value_1;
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
		internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
		{
			get
			{
				return _CBOBULAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var value_1 = new DevExpress.XtraBars.ItemClickEventHandler(this.CBOBULAN_ItemClick);
				var value_2 = new System.EventHandler(this.CBOBULAN_EditValueChanged);
				if (_CBOBULAN != null)
				{
					_CBOBULAN.ItemClick -= value_1;
					_CBOBULAN.EditValueChanged -= value_2;
				}

				_CBOBULAN = value;
				if (_CBOBULAN != null)
				{
					_CBOBULAN.ItemClick += value_1;
					_CBOBULAN.EditValueChanged += value_2;
				}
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
		internal virtual DevExpress.XtraBars.BarButtonItem brtambah
		{
			get
			{
				return _brtambah;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var value_1 = new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem12_ItemClick);
				if (_brtambah != null)
				{
					_brtambah.ItemClick -= value_1;
				}

				_brtambah = value;
				if (_brtambah != null)
				{
					_brtambah.ItemClick += value_1;
				}
			}
		}
		internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem13
		{
			get
			{
				return _BarButtonItem13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_BarButtonItem13 = value;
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
				var value_1 = new DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem14_ItemClick);
				if (_brhapus != null)
				{
					_brhapus.ItemClick -= value_1;
				}

				_brhapus = value;
				if (_brhapus != null)
				{
					_brhapus.ItemClick += value_1;
				}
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
		internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
		{
			get
			{
				return _ContextMenuStrip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ContextMenuStrip1 = value;
			}
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem CETAKPEMBAYARANDENDAToolStripMenuItem
		{
			get
			{
				return _CETAKPEMBAYARANDENDAToolStripMenuItem;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var value_1 = new System.EventHandler(this.CETAKPEMBAYARANDENDAToolStripMenuItem_Click);
				if (_CETAKPEMBAYARANDENDAToolStripMenuItem != null)
				{
					_CETAKPEMBAYARANDENDAToolStripMenuItem.Click -= value_1;
				}

				_CETAKPEMBAYARANDENDAToolStripMenuItem = value;
				if (_CETAKPEMBAYARANDENDAToolStripMenuItem != null)
				{
					_CETAKPEMBAYARANDENDAToolStripMenuItem.Click += value_1;
				}
			}
		}
	}
	
}
