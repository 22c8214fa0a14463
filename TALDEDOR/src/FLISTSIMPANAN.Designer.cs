using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using TALDEDOR.My;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using TALDEDOR.My.Resources;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR;

[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
public partial class FLISTSIMPANAN : global::DevExpress.XtraEditors.XtraForm
{
	private global::System.ComponentModel.IContainer components;

	[AccessedThroughProperty("GridView1")]
	private global::DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

	[AccessedThroughProperty("GridControl1")]
	private global::DevExpress.XtraGrid.GridControl _GridControl1;

	[AccessedThroughProperty("BarManager2")]
	private global::DevExpress.XtraBars.BarManager _BarManager2;

	[AccessedThroughProperty("Bar3")]
	private global::DevExpress.XtraBars.Bar _Bar3;

	[AccessedThroughProperty("brtambah")]
	private global::DevExpress.XtraBars.BarButtonItem _brtambah;

	[AccessedThroughProperty("bredit")]
	private global::DevExpress.XtraBars.BarButtonItem _bredit;

	[AccessedThroughProperty("brhapus")]
	private global::DevExpress.XtraBars.BarButtonItem _brhapus;

	[AccessedThroughProperty("brexport")]
	private global::DevExpress.XtraBars.BarButtonItem _brexport;

	[AccessedThroughProperty("brkeluar")]
	private global::DevExpress.XtraBars.BarButtonItem _brkeluar;

	[AccessedThroughProperty("Bar1")]
	private global::DevExpress.XtraBars.Bar _Bar1;

	[AccessedThroughProperty("BarStaticItem1")]
	private global::DevExpress.XtraBars.BarStaticItem _BarStaticItem1;

	[AccessedThroughProperty("CBOBULAN")]
	private global::DevExpress.XtraBars.BarEditItem _CBOBULAN;

	[AccessedThroughProperty("RepositoryItemComboBox2")]
	private global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;

	[AccessedThroughProperty("BarStaticItem2")]
	private global::DevExpress.XtraBars.BarStaticItem _BarStaticItem2;

	[AccessedThroughProperty("TXTTAHUN")]
	private global::DevExpress.XtraBars.BarEditItem _TXTTAHUN;

	[AccessedThroughProperty("RepositoryItemTextEdit1")]
	private global::DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;

	[AccessedThroughProperty("BarDockControl5")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl5;

	[AccessedThroughProperty("BarDockControl4")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl4;

	[AccessedThroughProperty("BarDockControl2")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl2;

	[AccessedThroughProperty("BarDockControl3")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl3;

	[AccessedThroughProperty("barDockControlLeft")]
	private global::DevExpress.XtraBars.BarDockControl _barDockControlLeft;

	[AccessedThroughProperty("BarDockControl8")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl8;

	[AccessedThroughProperty("barDockControlBottom")]
	private global::DevExpress.XtraBars.BarDockControl _barDockControlBottom;

	[AccessedThroughProperty("barDockControlTop")]
	private global::DevExpress.XtraBars.BarDockControl _barDockControlTop;

	[AccessedThroughProperty("barDockControlRight")]
	private global::DevExpress.XtraBars.BarDockControl _barDockControlRight;

	[AccessedThroughProperty("BarDockControl6")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl6;

	[AccessedThroughProperty("BarDockControl7")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl7;

	[AccessedThroughProperty("BarDockControl1")]
	private global::DevExpress.XtraBars.BarDockControl _BarDockControl1;

	[AccessedThroughProperty("BarEditItem1")]
	private global::DevExpress.XtraBars.BarEditItem _BarEditItem1;

	[AccessedThroughProperty("RepositoryItemComboBox1")]
	private global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;

	[AccessedThroughProperty("TAMBAH")]
	private global::DevExpress.XtraBars.BarButtonItem _TAMBAH;

	[AccessedThroughProperty("PRINT")]
	private global::DevExpress.XtraBars.BarButtonItem _PRINT;

	[AccessedThroughProperty("KELUAR")]
	private global::DevExpress.XtraBars.BarButtonItem _KELUAR;

	[AccessedThroughProperty("EDIT")]
	private global::DevExpress.XtraBars.BarButtonItem _EDIT;

	[AccessedThroughProperty("HAPUS")]
	private global::DevExpress.XtraBars.BarButtonItem _HAPUS;

	[AccessedThroughProperty("BarButtonItem6")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem6;

	[AccessedThroughProperty("BarButtonItem7")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem7;

	[AccessedThroughProperty("BarButtonItem9")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem9;

	[AccessedThroughProperty("BarButtonItem20")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem20;

	[AccessedThroughProperty("BarButtonItem19")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem19;

	[AccessedThroughProperty("BarButtonItem10")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem10;

	[AccessedThroughProperty("BarButtonItem11")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem11;

	[AccessedThroughProperty("BarButtonItem2")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem2;

	[AccessedThroughProperty("BarButtonItem3")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem3;

	[AccessedThroughProperty("BarButtonItem4")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem4;

	[AccessedThroughProperty("BTNKELUAR")]
	private global::DevExpress.XtraBars.BarButtonItem _BTNKELUAR;

	[AccessedThroughProperty("BTNHAPUS")]
	private global::DevExpress.XtraBars.BarButtonItem _BTNHAPUS;

	[AccessedThroughProperty("BTNEDIT")]
	private global::DevExpress.XtraBars.BarButtonItem _BTNEDIT;

	[AccessedThroughProperty("BTNTAMBAH")]
	private global::DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;

	[AccessedThroughProperty("BTNEXCEL")]
	private global::DevExpress.XtraBars.BarButtonItem _BTNEXCEL;

	[AccessedThroughProperty("BarManager1")]
	private global::DevExpress.XtraBars.BarManager _BarManager1;

	[AccessedThroughProperty("BarButtonItem16")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem16;

	[AccessedThroughProperty("BarButtonItem17")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem17;

	[AccessedThroughProperty("BarButtonItem18")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem18;

	[AccessedThroughProperty("BarButtonItem8")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem8;

	[AccessedThroughProperty("BarButtonItem5")]
	private global::DevExpress.XtraBars.BarButtonItem _BarButtonItem5;

	[AccessedThroughProperty("ContextMenuStrip1")]
	private global::System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;

	[AccessedThroughProperty("CETAKBUKTISETORANToolStripMenuItem")]
	private global::System.Windows.Forms.ToolStripMenuItem _CETAKBUKTISETORANToolStripMenuItem;

	private DataTable dttable;

	private int int_bulan;

	public FLISTSIMPANAN()
	{
		Load += FLISTSIMPANAN_Load;
		InitializeComponent();
	}

	[DebuggerNonUserCode]
	protected override void Dispose(bool disposing)
	{
		if (disposing && components != null)
		{
			components.Dispose();
		}
		base.Dispose(disposing);
	}

	[DebuggerStepThrough]
	private void InitializeComponent()
	{
		this.components = new global::System.ComponentModel.Container();
		this.GridView1 = new global::DevExpress.XtraGrid.Views.Grid.GridView();
		this.GridControl1 = new global::DevExpress.XtraGrid.GridControl();
		this.BarManager2 = new global::DevExpress.XtraBars.BarManager(this.components);
		this.Bar3 = new global::DevExpress.XtraBars.Bar();
		this.brtambah = new global::DevExpress.XtraBars.BarButtonItem();
		this.bredit = new global::DevExpress.XtraBars.BarButtonItem();
		this.brhapus = new global::DevExpress.XtraBars.BarButtonItem();
		this.brexport = new global::DevExpress.XtraBars.BarButtonItem();
		this.brkeluar = new global::DevExpress.XtraBars.BarButtonItem();
		this.Bar1 = new global::DevExpress.XtraBars.Bar();
		this.BarStaticItem1 = new global::DevExpress.XtraBars.BarStaticItem();
		this.CBOBULAN = new global::DevExpress.XtraBars.BarEditItem();
		this.RepositoryItemComboBox2 = new global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
		this.BarStaticItem2 = new global::DevExpress.XtraBars.BarStaticItem();
		this.TXTTAHUN = new global::DevExpress.XtraBars.BarEditItem();
		this.RepositoryItemTextEdit1 = new global::DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
		this.BarDockControl5 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl4 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl2 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl3 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarEditItem1 = new global::DevExpress.XtraBars.BarEditItem();
		this.RepositoryItemComboBox1 = new global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
		this.barDockControlRight = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl6 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl7 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl1 = new global::DevExpress.XtraBars.BarDockControl();
		this.TAMBAH = new global::DevExpress.XtraBars.BarButtonItem();
		this.PRINT = new global::DevExpress.XtraBars.BarButtonItem();
		this.KELUAR = new global::DevExpress.XtraBars.BarButtonItem();
		this.EDIT = new global::DevExpress.XtraBars.BarButtonItem();
		this.HAPUS = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem6 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem7 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem9 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem20 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem19 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem10 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem11 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem2 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem3 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem4 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BTNKELUAR = new global::DevExpress.XtraBars.BarButtonItem();
		this.BTNHAPUS = new global::DevExpress.XtraBars.BarButtonItem();
		this.BTNEDIT = new global::DevExpress.XtraBars.BarButtonItem();
		this.BTNTAMBAH = new global::DevExpress.XtraBars.BarButtonItem();
		this.BTNEXCEL = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarManager1 = new global::DevExpress.XtraBars.BarManager(this.components);
		this.barDockControlTop = new global::DevExpress.XtraBars.BarDockControl();
		this.barDockControlBottom = new global::DevExpress.XtraBars.BarDockControl();
		this.barDockControlLeft = new global::DevExpress.XtraBars.BarDockControl();
		this.BarDockControl8 = new global::DevExpress.XtraBars.BarDockControl();
		this.BarButtonItem16 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem17 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem18 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem8 = new global::DevExpress.XtraBars.BarButtonItem();
		this.BarButtonItem5 = new global::DevExpress.XtraBars.BarButtonItem();
		this.ContextMenuStrip1 = new global::System.Windows.Forms.ContextMenuStrip(this.components);
		this.CETAKBUKTISETORANToolStripMenuItem = new global::System.Windows.Forms.ToolStripMenuItem();
		((global::System.ComponentModel.ISupportInitialize)this.GridView1).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.GridControl1).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.BarManager2).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).BeginInit();
		((global::System.ComponentModel.ISupportInitialize)this.BarManager1).BeginInit();
		this.ContextMenuStrip1.SuspendLayout();
		base.SuspendLayout();
		this.GridView1.GridControl = this.GridControl1;
		this.GridView1.Name = "GridView1";
		this.GridView1.OptionsView.ShowAutoFilterRow = true;
		this.GridControl1.Dock = global::System.Windows.Forms.DockStyle.Fill;
		this.GridControl1.EmbeddedNavigator.Margin = new global::System.Windows.Forms.Padding(2);
		global::System.Drawing.Point location = new global::System.Drawing.Point(0, 29);
		this.GridControl1.Location = location;
		this.GridControl1.MainView = this.GridView1;
		this.GridControl1.Margin = new global::System.Windows.Forms.Padding(2);
		this.GridControl1.MenuManager = this.BarManager2;
		this.GridControl1.Name = "GridControl1";
		global::System.Drawing.Size size = new global::System.Drawing.Size(903, 398);
		this.GridControl1.Size = size;
		this.GridControl1.TabIndex = 42;
		this.GridControl1.UseEmbeddedNavigator = true;
		global::DevExpress.XtraGrid.Views.Grid.GridView[] viewCollection = new global::DevExpress.XtraGrid.Views.Grid.GridView[1] { this.GridView1 };
		this.GridControl1.ViewCollection.AddRange(viewCollection);
		this.BarManager2.Bars.AddRange(new global::DevExpress.XtraBars.Bar[2] { this.Bar3, this.Bar1 });
		this.BarManager2.DockControls.Add(this.BarDockControl5);
		this.BarManager2.DockControls.Add(this.BarDockControl4);
		this.BarManager2.DockControls.Add(this.BarDockControl2);
		this.BarManager2.DockControls.Add(this.BarDockControl3);
		this.BarManager2.Form = this;
		this.BarManager2.Items.AddRange(new global::DevExpress.XtraBars.BarItem[10] { this.brtambah, this.bredit, this.brhapus, this.brexport, this.brkeluar, this.BarStaticItem1, this.BarEditItem1, this.BarStaticItem2, this.TXTTAHUN, this.CBOBULAN });
		this.BarManager2.MaxItemId = 10;
		global::DevExpress.XtraEditors.Repository.RepositoryItem[] items = new global::DevExpress.XtraEditors.Repository.RepositoryItem[3] { this.RepositoryItemComboBox1, this.RepositoryItemTextEdit1, this.RepositoryItemComboBox2 };
		this.BarManager2.RepositoryItems.AddRange(items);
		this.BarManager2.StatusBar = this.Bar3;
		this.Bar3.BarName = "Status bar";
		this.Bar3.CanDockStyle = global::DevExpress.XtraBars.BarCanDockStyle.Bottom;
		this.Bar3.DockCol = 0;
		this.Bar3.DockRow = 0;
		this.Bar3.DockStyle = global::DevExpress.XtraBars.BarDockStyle.Bottom;
		this.Bar3.LinksPersistInfo.AddRange(new global::DevExpress.XtraBars.LinkPersistInfo[5]
		{
			new global::DevExpress.XtraBars.LinkPersistInfo(this.brtambah),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.bredit),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.brhapus),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.brexport),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.brkeluar)
		});
		this.Bar3.OptionsBar.AllowQuickCustomization = false;
		this.Bar3.OptionsBar.DrawDragBorder = false;
		this.Bar3.OptionsBar.UseWholeRow = true;
		this.Bar3.Text = "Status bar";
		this.brtambah.Caption = "TAMBAH";
		this.brtambah.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
		this.brtambah.Id = 0;
		this.brtambah.Name = "brtambah";
		this.bredit.Caption = "EDIT";
		this.bredit.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
		this.bredit.Id = 1;
		this.bredit.Name = "bredit";
		this.brhapus.Caption = "HAPUS";
		this.brhapus.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
		this.brhapus.Id = 2;
		this.brhapus.Name = "brhapus";
		this.brexport.Caption = "EXCEL";
		this.brexport.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
		this.brexport.Id = 3;
		this.brexport.Name = "brexport";
		this.brkeluar.Caption = "KELUAR";
		this.brkeluar.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
		this.brkeluar.Id = 4;
		this.brkeluar.Name = "brkeluar";
		this.Bar1.BarName = "Custom 3";
		this.Bar1.DockCol = 0;
		this.Bar1.DockRow = 0;
		this.Bar1.DockStyle = global::DevExpress.XtraBars.BarDockStyle.Top;
		this.Bar1.LinksPersistInfo.AddRange(new global::DevExpress.XtraBars.LinkPersistInfo[4]
		{
			new global::DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem1),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.CBOBULAN),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2),
			new global::DevExpress.XtraBars.LinkPersistInfo(this.TXTTAHUN)
		});
		this.Bar1.Text = "Custom 3";
		this.BarStaticItem1.Caption = "BULAN:";
		this.BarStaticItem1.Id = 5;
		this.BarStaticItem1.Name = "BarStaticItem1";
		this.BarStaticItem1.TextAlignment = global::System.Drawing.StringAlignment.Near;
		this.CBOBULAN.Caption = "BarEditItem3";
		this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
		this.CBOBULAN.Id = 9;
		this.CBOBULAN.Name = "CBOBULAN";
		this.RepositoryItemComboBox2.AutoHeight = false;
		this.RepositoryItemComboBox2.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[1] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
		this.RepositoryItemComboBox2.Items.AddRange(new object[12]
		{
			"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT",
			"NOV", "DEC"
		});
		this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
		this.BarStaticItem2.Caption = "TAHUN:";
		this.BarStaticItem2.Id = 7;
		this.BarStaticItem2.Name = "BarStaticItem2";
		this.BarStaticItem2.TextAlignment = global::System.Drawing.StringAlignment.Near;
		this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
		this.TXTTAHUN.Id = 8;
		this.TXTTAHUN.Name = "TXTTAHUN";
		this.RepositoryItemTextEdit1.AutoHeight = false;
		this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
		this.BarDockControl5.CausesValidation = false;
		this.BarDockControl5.Dock = global::System.Windows.Forms.DockStyle.Top;
		location = new global::System.Drawing.Point(0, 0);
		this.BarDockControl5.Location = location;
		this.BarDockControl5.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(903, 29);
		this.BarDockControl5.Size = size;
		this.BarDockControl4.CausesValidation = false;
		this.BarDockControl4.Dock = global::System.Windows.Forms.DockStyle.Bottom;
		location = new global::System.Drawing.Point(0, 427);
		this.BarDockControl4.Location = location;
		this.BarDockControl4.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(903, 61);
		this.BarDockControl4.Size = size;
		this.BarDockControl2.CausesValidation = false;
		this.BarDockControl2.Dock = global::System.Windows.Forms.DockStyle.Left;
		location = new global::System.Drawing.Point(0, 29);
		this.BarDockControl2.Location = location;
		this.BarDockControl2.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.BarDockControl2.Size = size;
		this.BarDockControl3.CausesValidation = false;
		this.BarDockControl3.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 29);
		this.BarDockControl3.Location = location;
		this.BarDockControl3.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.BarDockControl3.Size = size;
		this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
		this.BarEditItem1.Id = 6;
		this.BarEditItem1.Name = "BarEditItem1";
		this.RepositoryItemComboBox1.AutoHeight = false;
		this.RepositoryItemComboBox1.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[1] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
		this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
		this.barDockControlRight.CausesValidation = false;
		this.barDockControlRight.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 29);
		this.barDockControlRight.Location = location;
		this.barDockControlRight.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.barDockControlRight.Size = size;
		this.BarDockControl6.CausesValidation = false;
		this.BarDockControl6.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 29);
		this.BarDockControl6.Location = location;
		this.BarDockControl6.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.BarDockControl6.Size = size;
		this.BarDockControl7.CausesValidation = false;
		this.BarDockControl7.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 29);
		this.BarDockControl7.Location = location;
		this.BarDockControl7.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.BarDockControl7.Size = size;
		this.BarDockControl1.CausesValidation = false;
		this.BarDockControl1.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 29);
		this.BarDockControl1.Location = location;
		this.BarDockControl1.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 398);
		this.BarDockControl1.Size = size;
		this.TAMBAH.Caption = "TAMBAH";
		this.TAMBAH.Id = 0;
		this.TAMBAH.Name = "TAMBAH";
		this.PRINT.Caption = "PRINT";
		this.PRINT.Id = 4;
		this.PRINT.Name = "PRINT";
		this.KELUAR.Caption = "KELUAR";
		this.KELUAR.Id = 5;
		this.KELUAR.Name = "KELUAR";
		this.EDIT.Caption = "EDIT";
		this.EDIT.Id = 1;
		this.EDIT.Name = "EDIT";
		this.HAPUS.Caption = "HAPUS";
		this.HAPUS.Id = 2;
		this.HAPUS.Name = "HAPUS";
		this.BarButtonItem6.Caption = "EDIT";
		this.BarButtonItem6.Id = 1;
		this.BarButtonItem6.Name = "BarButtonItem6";
		this.BarButtonItem7.Caption = "KELUAR";
		this.BarButtonItem7.Id = 5;
		this.BarButtonItem7.Name = "BarButtonItem7";
		this.BarButtonItem9.Caption = "HAPUS";
		this.BarButtonItem9.Id = 2;
		this.BarButtonItem9.Name = "BarButtonItem9";
		this.BarButtonItem20.Caption = "TAMBAH";
		this.BarButtonItem20.Id = 0;
		this.BarButtonItem20.Name = "BarButtonItem20";
		this.BarButtonItem19.Caption = "HAPUS";
		this.BarButtonItem19.Id = 2;
		this.BarButtonItem19.Name = "BarButtonItem19";
		this.BarButtonItem10.Caption = "TAMBAH";
		this.BarButtonItem10.Id = 0;
		this.BarButtonItem10.Name = "BarButtonItem10";
		this.BarButtonItem11.Caption = "TAMBAH";
		this.BarButtonItem11.Id = 0;
		this.BarButtonItem11.Name = "BarButtonItem11";
		this.BarButtonItem2.Caption = "EDIT";
		this.BarButtonItem2.Id = 1;
		this.BarButtonItem2.Name = "BarButtonItem2";
		this.BarButtonItem3.Caption = "KELUAR";
		this.BarButtonItem3.Id = 5;
		this.BarButtonItem3.Name = "BarButtonItem3";
		this.BarButtonItem4.Caption = "PRINT";
		this.BarButtonItem4.Id = 4;
		this.BarButtonItem4.Name = "BarButtonItem4";
		this.BTNKELUAR.Caption = "KELUAR";
		this.BTNKELUAR.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
		this.BTNKELUAR.Id = 4;
		this.BTNKELUAR.Name = "BTNKELUAR";
		this.BTNHAPUS.Caption = "HAPUS";
		this.BTNHAPUS.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
		this.BTNHAPUS.Id = 2;
		this.BTNHAPUS.Name = "BTNHAPUS";
		this.BTNEDIT.Caption = "EDIT";
		this.BTNEDIT.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
		this.BTNEDIT.Id = 1;
		this.BTNEDIT.Name = "BTNEDIT";
		this.BTNTAMBAH.Caption = "TAMBAH";
		this.BTNTAMBAH.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
		this.BTNTAMBAH.Id = 0;
		this.BTNTAMBAH.Name = "BTNTAMBAH";
		this.BTNEXCEL.Caption = "EXCEL";
		this.BTNEXCEL.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
		this.BTNEXCEL.Id = 3;
		this.BTNEXCEL.Name = "BTNEXCEL";
		this.BarManager1.DockControls.Add(this.barDockControlTop);
		this.BarManager1.DockControls.Add(this.barDockControlBottom);
		this.BarManager1.DockControls.Add(this.barDockControlLeft);
		this.BarManager1.DockControls.Add(this.BarDockControl8);
		this.BarManager1.Form = this;
		this.BarManager1.Items.AddRange(new global::DevExpress.XtraBars.BarItem[5] { this.BTNTAMBAH, this.BTNEDIT, this.BTNHAPUS, this.BTNEXCEL, this.BTNKELUAR });
		this.BarManager1.MaxItemId = 5;
		this.barDockControlTop.CausesValidation = false;
		this.barDockControlTop.Dock = global::System.Windows.Forms.DockStyle.Top;
		location = new global::System.Drawing.Point(0, 0);
		this.barDockControlTop.Location = location;
		this.barDockControlTop.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(903, 0);
		this.barDockControlTop.Size = size;
		this.barDockControlBottom.CausesValidation = false;
		this.barDockControlBottom.Dock = global::System.Windows.Forms.DockStyle.Bottom;
		location = new global::System.Drawing.Point(0, 488);
		this.barDockControlBottom.Location = location;
		this.barDockControlBottom.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(903, 0);
		this.barDockControlBottom.Size = size;
		this.barDockControlLeft.CausesValidation = false;
		this.barDockControlLeft.Dock = global::System.Windows.Forms.DockStyle.Left;
		location = new global::System.Drawing.Point(0, 0);
		this.barDockControlLeft.Location = location;
		this.barDockControlLeft.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 488);
		this.barDockControlLeft.Size = size;
		this.BarDockControl8.CausesValidation = false;
		this.BarDockControl8.Dock = global::System.Windows.Forms.DockStyle.Right;
		location = new global::System.Drawing.Point(903, 0);
		this.BarDockControl8.Location = location;
		this.BarDockControl8.Margin = new global::System.Windows.Forms.Padding(2);
		size = new global::System.Drawing.Size(0, 488);
		this.BarDockControl8.Size = size;
		this.BarButtonItem16.Caption = "EDIT";
		this.BarButtonItem16.Id = 1;
		this.BarButtonItem16.Name = "BarButtonItem16";
		this.BarButtonItem17.Caption = "KELUAR";
		this.BarButtonItem17.Id = 5;
		this.BarButtonItem17.Name = "BarButtonItem17";
		this.BarButtonItem18.Caption = "PRINT";
		this.BarButtonItem18.Id = 4;
		this.BarButtonItem18.Name = "BarButtonItem18";
		this.BarButtonItem8.Caption = "PRINT";
		this.BarButtonItem8.Id = 4;
		this.BarButtonItem8.Name = "BarButtonItem8";
		this.BarButtonItem5.Caption = "HAPUS";
		this.BarButtonItem5.Id = 2;
		this.BarButtonItem5.Name = "BarButtonItem5";
		this.ContextMenuStrip1.ImageScalingSize = new global::System.Drawing.Size(20, 20);
		global::System.Windows.Forms.ToolStripItem[] items2 = new global::System.Windows.Forms.ToolStripItem[1] { this.CETAKBUKTISETORANToolStripMenuItem };
		this.ContextMenuStrip1.Items.AddRange(items2);
		this.ContextMenuStrip1.Name = "ContextMenuStrip1";
		size = new global::System.Drawing.Size(199, 26);
		this.ContextMenuStrip1.Size = size;
		this.CETAKBUKTISETORANToolStripMenuItem.Name = "CETAKBUKTISETORANToolStripMenuItem";
		size = new global::System.Drawing.Size(198, 22);
		this.CETAKBUKTISETORANToolStripMenuItem.Size = size;
		this.CETAKBUKTISETORANToolStripMenuItem.Text = "CETAK BUKTI SETORAN";
		base.AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
		base.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
		base.ClientSize = new global::System.Drawing.Size(903, 488);
		base.Controls.Add(this.GridControl1);
		base.Controls.Add(this.barDockControlRight);
		base.Controls.Add(this.BarDockControl6);
		base.Controls.Add(this.BarDockControl7);
		base.Controls.Add(this.BarDockControl1);
		base.Controls.Add(this.BarDockControl2);
		base.Controls.Add(this.BarDockControl3);
		base.Controls.Add(this.BarDockControl4);
		base.Controls.Add(this.BarDockControl5);
		base.Controls.Add(this.barDockControlLeft);
		base.Controls.Add(this.BarDockControl8);
		base.Controls.Add(this.barDockControlBottom);
		base.Controls.Add(this.barDockControlTop);
		base.Margin = new global::System.Windows.Forms.Padding(2);
		base.Name = "FLISTSIMPANAN";
		base.StartPosition = global::System.Windows.Forms.FormStartPosition.CenterScreen;
		this.Text = "LIST SIMPANAN";
		base.WindowState = global::System.Windows.Forms.FormWindowState.Maximized;
		((global::System.ComponentModel.ISupportInitialize)this.GridView1).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.GridControl1).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.BarManager2).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox2).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemTextEdit1).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.RepositoryItemComboBox1).EndInit();
		((global::System.ComponentModel.ISupportInitialize)this.BarManager1).EndInit();
		this.ContextMenuStrip1.ResumeLayout(false);
		base.ResumeLayout(false);
		base.PerformLayout();
	}

	internal virtual global::DevExpress.XtraGrid.Views.Grid.GridView GridView1
	{
		get
		{
			return this._GridView1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._GridView1 = value;
		}
	}

	internal virtual global::DevExpress.XtraGrid.GridControl GridControl1
	{
		get
		{
			return this._GridControl1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._GridControl1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarManager BarManager2
	{
		get
		{
			return this._BarManager2;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarManager2 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.Bar Bar3
	{
		get
		{
			return this._Bar3;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._Bar3 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem brtambah
	{
		get
		{
			return this._brtambah;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ItemClickEventHandler value2 = BarButtonItem12_ItemClick;
			global::DevExpress.XtraBars.BarButtonItem barButtonItem = this._brtambah;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick -= value2;
			}
			this._brtambah = value;
			barButtonItem = this._brtambah;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem bredit
	{
		get
		{
			return this._bredit;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ItemClickEventHandler value2 = BarButtonItem13_ItemClick;
			global::DevExpress.XtraBars.BarButtonItem barButtonItem = this._bredit;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick -= value2;
			}
			this._bredit = value;
			barButtonItem = this._bredit;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem brhapus
	{
		get
		{
			return this._brhapus;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ItemClickEventHandler value2 = BarButtonItem14_ItemClick;
			global::DevExpress.XtraBars.BarButtonItem barButtonItem = this._brhapus;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick -= value2;
			}
			this._brhapus = value;
			barButtonItem = this._brhapus;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem brexport
	{
		get
		{
			return this._brexport;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ItemClickEventHandler value2 = BarButtonItem1_ItemClick;
			global::DevExpress.XtraBars.BarButtonItem barButtonItem = this._brexport;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick -= value2;
			}
			this._brexport = value;
			barButtonItem = this._brexport;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem brkeluar
	{
		get
		{
			return this._brkeluar;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ItemClickEventHandler value2 = BarButtonItem15_ItemClick;
			global::DevExpress.XtraBars.BarButtonItem barButtonItem = this._brkeluar;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick -= value2;
			}
			this._brkeluar = value;
			barButtonItem = this._brkeluar;
			if (barButtonItem != null)
			{
				barButtonItem.ItemClick += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraBars.Bar Bar1
	{
		get
		{
			return this._Bar1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._Bar1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarStaticItem BarStaticItem1
	{
		get
		{
			return this._BarStaticItem1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarStaticItem1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarEditItem CBOBULAN
	{
		get
		{
			return this._CBOBULAN;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = CBOBULAN_EditValueChanged;
			ItemClickEventHandler value3 = CBOBULAN_ItemClick;
			global::DevExpress.XtraBars.BarEditItem barEditItem = this._CBOBULAN;
			if (barEditItem != null)
			{
				barEditItem.EditValueChanged -= value2;
				barEditItem.ItemClick -= value3;
			}
			this._CBOBULAN = value;
			barEditItem = this._CBOBULAN;
			if (barEditItem != null)
			{
				barEditItem.EditValueChanged += value2;
				barEditItem.ItemClick += value3;
			}
		}
	}

	internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
	{
		get
		{
			return this._RepositoryItemComboBox2;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._RepositoryItemComboBox2 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarStaticItem BarStaticItem2
	{
		get
		{
			return this._BarStaticItem2;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarStaticItem2 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarEditItem TXTTAHUN
	{
		get
		{
			return this._TXTTAHUN;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = TXTTAHUN_EditValueChanged;
			global::DevExpress.XtraBars.BarEditItem barEditItem = this._TXTTAHUN;
			if (barEditItem != null)
			{
				barEditItem.EditValueChanged -= value2;
			}
			this._TXTTAHUN = value;
			barEditItem = this._TXTTAHUN;
			if (barEditItem != null)
			{
				barEditItem.EditValueChanged += value2;
			}
		}
	}

	internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
	{
		get
		{
			return this._RepositoryItemTextEdit1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._RepositoryItemTextEdit1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl5
	{
		get
		{
			return this._BarDockControl5;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl5 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl4
	{
		get
		{
			return this._BarDockControl4;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl4 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl2
	{
		get
		{
			return this._BarDockControl2;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl2 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl3
	{
		get
		{
			return this._BarDockControl3;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl3 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlLeft
	{
		get
		{
			return this._barDockControlLeft;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._barDockControlLeft = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl8
	{
		get
		{
			return this._BarDockControl8;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl8 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlBottom
	{
		get
		{
			return this._barDockControlBottom;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._barDockControlBottom = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlTop
	{
		get
		{
			return this._barDockControlTop;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._barDockControlTop = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlRight
	{
		get
		{
			return this._barDockControlRight;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._barDockControlRight = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl6
	{
		get
		{
			return this._BarDockControl6;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl6 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl7
	{
		get
		{
			return this._BarDockControl7;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl7 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl1
	{
		get
		{
			return this._BarDockControl1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarDockControl1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarEditItem BarEditItem1
	{
		get
		{
			return this._BarEditItem1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarEditItem1 = value;
		}
	}

	internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
	{
		get
		{
			return this._RepositoryItemComboBox1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._RepositoryItemComboBox1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem TAMBAH
	{
		get
		{
			return this._TAMBAH;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._TAMBAH = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem PRINT
	{
		get
		{
			return this._PRINT;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._PRINT = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem KELUAR
	{
		get
		{
			return this._KELUAR;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._KELUAR = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem EDIT
	{
		get
		{
			return this._EDIT;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._EDIT = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem HAPUS
	{
		get
		{
			return this._HAPUS;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._HAPUS = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem6
	{
		get
		{
			return this._BarButtonItem6;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem6 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem7
	{
		get
		{
			return this._BarButtonItem7;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem7 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem9
	{
		get
		{
			return this._BarButtonItem9;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem9 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem20
	{
		get
		{
			return this._BarButtonItem20;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem20 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem19
	{
		get
		{
			return this._BarButtonItem19;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem19 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem10
	{
		get
		{
			return this._BarButtonItem10;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem10 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem11
	{
		get
		{
			return this._BarButtonItem11;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem11 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem2
	{
		get
		{
			return this._BarButtonItem2;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem2 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem3
	{
		get
		{
			return this._BarButtonItem3;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem3 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem4
	{
		get
		{
			return this._BarButtonItem4;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem4 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BTNKELUAR
	{
		get
		{
			return this._BTNKELUAR;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BTNKELUAR = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BTNHAPUS
	{
		get
		{
			return this._BTNHAPUS;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BTNHAPUS = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BTNEDIT
	{
		get
		{
			return this._BTNEDIT;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BTNEDIT = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BTNTAMBAH
	{
		get
		{
			return this._BTNTAMBAH;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BTNTAMBAH = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BTNEXCEL
	{
		get
		{
			return this._BTNEXCEL;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BTNEXCEL = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarManager BarManager1
	{
		get
		{
			return this._BarManager1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarManager1 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem16
	{
		get
		{
			return this._BarButtonItem16;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem16 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem17
	{
		get
		{
			return this._BarButtonItem17;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem17 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem18
	{
		get
		{
			return this._BarButtonItem18;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem18 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem8
	{
		get
		{
			return this._BarButtonItem8;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem8 = value;
		}
	}

	internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem5
	{
		get
		{
			return this._BarButtonItem5;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._BarButtonItem5 = value;
		}
	}

	internal virtual global::System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
	{
		get
		{
			return this._ContextMenuStrip1;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			this._ContextMenuStrip1 = value;
		}
	}

	internal virtual global::System.Windows.Forms.ToolStripMenuItem CETAKBUKTISETORANToolStripMenuItem
	{
		get
		{
			return this._CETAKBUKTISETORANToolStripMenuItem;
		}
		[System.Diagnostics.DebuggerNonUserCode]
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = CETAKBUKTISETORANToolStripMenuItem_Click;
			global::System.Windows.Forms.ToolStripMenuItem toolStripMenuItem = this._CETAKBUKTISETORANToolStripMenuItem;
			if (toolStripMenuItem != null)
			{
				toolStripMenuItem.Click -= value2;
			}
			this._CETAKBUKTISETORANToolStripMenuItem = value;
			toolStripMenuItem = this._CETAKBUKTISETORANToolStripMenuItem;
			if (toolStripMenuItem != null)
			{
				toolStripMenuItem.Click += value2;
			}
		}
	}

	public void bulan()
	{
		try
		{
			object eV = CBOBULAN.EditValue;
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
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			global::System.Windows.Forms.MessageBox.Show("BULAN ERROR", "PERHATIAN", global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Hand);
			ProjectData.ClearProjectError();
		}
	}

	public void Read_only()
	{
		int i = GridView1.Columns.Count - 1;
		for (int j = 0; j <= i; j++)
		{
			GridView1.Columns[j].OptionsColumn.AllowEdit = false;
		}
	}

	public void data_record()
	{
		bulan();
		try
		{
			Koneksi.bukaDB();
			MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select * from vwsimpananheader WHERE MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' order by tanggal desc", Koneksi.konek);
			DataTable dataTable = new DataTable();
			mySqlDataAdapter.Fill(dataTable);
			GridControl1.DataSource = dataTable;
			GridView1.Columns["jumlah"].DisplayFormat.FormatType = FormatType.Numeric;
			GridView1.Columns["jumlah"].DisplayFormat.FormatString = "N2";
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			Interaction.MsgBox(ex2.Message, MsgBoxStyle.OkOnly);
			ProjectData.ClearProjectError();
		}
		Read_only();
	}

	private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
	{
		data_record();
		CEKTUTUPBUKU();
	}

	private void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
	{
		data_record();
		CEKTUTUPBUKU();
	}

	private void FLISTSIMPANAN_Load(object sender, EventArgs e)
	{
		CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", global::System.Globalization.CultureInfo.InvariantCulture));
		TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
		data_record();
		GridView1.OptionsView.ShowFooter = true;
		if (GridView1.Columns["jumlah"] != null)
		{
			GridView1.Columns["jumlah"].Summary.Add(SummaryItemType.Sum, "jumlah", "{0:n2}");
			GridView1.GroupSummary.Add(SummaryItemType.Sum, "jumlah", GridView1.Columns["jumlah"], "{0:n2}");
		}
		GridControl1.ContextMenuStrip = ContextMenuStrip1;
	}

	private void BarButtonItem12_ItemClick(object sender, ItemClickEventArgs e)
	{
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.Show();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.Focus();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.kodeotomatis();
	}

	private void BarButtonItem14_ItemClick(object sender, ItemClickEventArgs e)
	{
		Koneksi.sqlReader.Close();
		if (GridView1.GetFocusedDataRow() == null)
		{
			return;
		}
		if (Interaction.MsgBox("Apakah kodesimpanan " + RuntimeHelpers.GetObjectValue(GridView1.GetFocusedDataRow()["kodesimpanan"]) + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
		{
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("delete from trsimpanan where kodesimpanan = @kodesimpanan", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesimpanan", GridView1.GetFocusedDataRow()["kodesimpanan"]);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString());
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
			data_record();
		}
	}

	private void BarButtonItem13_ItemClick(object sender, ItemClickEventArgs e)
	{
		if (GridView1.GetFocusedDataRow() == null)
		{
			return;
		}
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.Show();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.Focus();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.TextEdit1.Text = GridView1.GetFocusedDataRow()["kodesimpanan"].ToString();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.DateTimePicker1.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()["tanggal"]);
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.lookupeditjenis.Text = GridView1.GetFocusedDataRow()["jenissimpanan"].ToString();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.lookupeditanggota.EditValue = GridView1.GetFocusedDataRow()["kodeanggota"].ToString();
		TALDEDOR.My.MyProject.Forms.FTRANSAKSISIMPANAN.TextBox1.Text = GridView1.GetFocusedDataRow()["jumlah"].ToString();
	}

	private void BarButtonItem1_ItemClick(object sender, ItemClickEventArgs e)
	{
		GridControl1.ShowRibbonPrintPreview();
	}

	private void BarButtonItem15_ItemClick(object sender, ItemClickEventArgs e)
	{
		if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Simpanan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
		{
			Close();
		}
	}

	private void CETAKBUKTISETORANToolStripMenuItem_Click(object sender, EventArgs e)
	{
		TALDEDOR.My.MyProject.Forms.CTKBUKTISETORAN.ShowDialog();
	}

	private void CBOBULAN_ItemClick(object sender, ItemClickEventArgs e)
	{
	}
}
