/*
 * Lists loan records from the vwpinjaman view for a month and year chosen in the top bar, and
 * hosts buttons to add, edit, delete, preview and close. On load the month combo and year box are
 * set to the current month and year, then data_record turns the month abbreviation into int_bulan
 * through bulan, fills the grid and locks every column. Edit and delete first look in trangsuran
 * for rows of the focused loan with status LUNAS and refuse if any exist. Otherwise edit copies
 * the row into the FPINJAMAN form, and delete removes the loan from trpinjaman and its rows from
 * trangsuran, then reloads. Changing the month or year calls CEKTUTUPBUKU.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using System.Drawing;
using System.Diagnostics;
using System.Globalization;
using System.Windows.Forms;
using TALDEDOR.My;
using TALDEDOR.My.Resources;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using System.Runtime.CompilerServices;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FLISTIPUTPINJAMAN : XtraForm
	{
		/// <summary>
		/// Holds the bar managers and context menu created with it, so Dispose releases them
		/// together.
		/// </summary>
		private IContainer components;

		/// <summary>
		/// InitializeComponent attaches handlers only to the BarManager2 items (brtambah to
		/// brkeluar, CBOBULAN, TXTTAHUN) and the two context menu items; these BarButtonItem fields
		/// get captions and ids only.
		/// </summary>
		internal BarButtonItem KELUAR;
		internal BarButtonItem HAPUS;
		internal BarButtonItem BarButtonItem6;
		internal BarButtonItem BarButtonItem7;
		internal BarButtonItem BarButtonItem9;
		internal BarButtonItem BarButtonItem20;
		internal BarButtonItem BarButtonItem19;
		internal BarButtonItem BarButtonItem10;
		internal BarButtonItem BarButtonItem11;
		internal BarButtonItem BarButtonItem2;
		internal BarButtonItem BarButtonItem3;
		internal BarButtonItem BarButtonItem4;
		internal BarButtonItem EDIT;
		internal BarButtonItem BTNKELUAR;
		internal BarButtonItem BTNEDIT;
		internal BarButtonItem BTNTAMBAH;
		internal BarButtonItem BTNEXCEL;
		internal BarManager BarManager1;
		internal BarDockControl barDockControlTop;
		internal BarDockControl barDockControlBottom;
		internal BarDockControl barDockControlLeft;
		internal BarDockControl BarDockControl8;
		internal GridControl GridControl1;
		internal GridView GridView1;
		internal BarManager BarManager2;
		internal Bar Bar3;
		internal BarButtonItem brtambah;
		internal BarButtonItem bredit;
		internal BarButtonItem brhapus;
		internal BarButtonItem brexport;
		internal BarButtonItem brkeluar;
		internal Bar Bar1;
		internal BarStaticItem BarStaticItem1;
		/// <summary>
		/// Its value comes from the twelve uppercase English abbreviations in
		/// RepositoryItemComboBox2, which bulan maps to 1 to 12.
		/// </summary>
		internal BarEditItem CBOBULAN;
		internal RepositoryItemComboBox RepositoryItemComboBox2;
		internal BarStaticItem BarStaticItem2;
		/// <summary>
		/// Free text; data_record converts it with Conversions.ToInteger, so non-numeric text
		/// throws inside that method's try and is shown as a message.
		/// </summary>
		internal BarEditItem TXTTAHUN;
		internal RepositoryItemTextEdit RepositoryItemTextEdit1;
		internal BarDockControl BarDockControl5;
		internal BarDockControl BarDockControl4;
		internal BarDockControl BarDockControl2;
		internal BarDockControl BarDockControl3;
		internal BarEditItem BarEditItem1;
		internal RepositoryItemComboBox RepositoryItemComboBox1;
		internal BarDockControl barDockControlRight;
		internal BarDockControl BarDockControl6;
		internal BarDockControl BarDockControl7;
		internal BarDockControl BarDockControl1;
		internal BarButtonItem BTNHAPUS;
		internal BarButtonItem BarButtonItem16;
		internal BarButtonItem BarButtonItem17;
		internal BarButtonItem BarButtonItem18;
		internal BarButtonItem BarButtonItem5;
		internal BarButtonItem PRINT;
		internal BarButtonItem BarButtonItem8;
		internal BarButtonItem TAMBAH;
		internal ContextMenuStrip ContextMenuStrip1;
		internal ToolStripMenuItem CETAKADWALANGSURANToolStripMenuItem;
		internal ToolStripMenuItem CETAKBUKTIPINJAMANToolStripMenuItem;

		/// <summary>
		/// Month number read by data_record's query; it is 0 until bulan sees a matching
		/// abbreviation and keeps its last value when a later value matches none.
		/// </summary>
		private int int_bulan;

		public FLISTIPUTPINJAMAN()
		{
			// Handler is attached before the controls exist, but Load only fires when the form is
			// shown, after InitializeComponent has run.
			Load += FLISTIPUTPINJAMAN_Load;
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
			components = new System.ComponentModel.Container();
			KELUAR = new BarButtonItem();
			HAPUS = new BarButtonItem();
			BarButtonItem6 = new BarButtonItem();
			BarButtonItem7 = new BarButtonItem();
			BarButtonItem9 = new BarButtonItem();
			BarButtonItem20 = new BarButtonItem();
			BarButtonItem19 = new BarButtonItem();
			BarButtonItem10 = new BarButtonItem();
			BarButtonItem11 = new BarButtonItem();
			BarButtonItem2 = new BarButtonItem();
			BarButtonItem3 = new BarButtonItem();
			BarButtonItem4 = new BarButtonItem();
			EDIT = new BarButtonItem();
			BTNKELUAR = new BarButtonItem();
			BTNEDIT = new BarButtonItem();
			BTNTAMBAH = new BarButtonItem();
			BTNEXCEL = new BarButtonItem();
			BarManager1 = new BarManager(components);
			barDockControlTop = new BarDockControl();
			barDockControlBottom = new BarDockControl();
			barDockControlLeft = new BarDockControl();
			BarDockControl8 = new BarDockControl();
			BTNHAPUS = new BarButtonItem();
			BarButtonItem16 = new BarButtonItem();
			BarButtonItem17 = new BarButtonItem();
			BarButtonItem18 = new BarButtonItem();
			BarButtonItem5 = new BarButtonItem();
			PRINT = new BarButtonItem();
			GridView1 = new GridView();
			GridControl1 = new GridControl();
			BarManager2 = new BarManager(components);
			Bar3 = new Bar();
			brtambah = new BarButtonItem();
			bredit = new BarButtonItem();
			brhapus = new BarButtonItem();
			brexport = new BarButtonItem();
			brkeluar = new BarButtonItem();
			Bar1 = new Bar();
			BarStaticItem1 = new BarStaticItem();
			CBOBULAN = new BarEditItem();
			RepositoryItemComboBox2 = new RepositoryItemComboBox();
			BarStaticItem2 = new BarStaticItem();
			TXTTAHUN = new BarEditItem();
			RepositoryItemTextEdit1 = new RepositoryItemTextEdit();
			BarDockControl5 = new BarDockControl();
			BarDockControl4 = new BarDockControl();
			BarDockControl2 = new BarDockControl();
			BarDockControl3 = new BarDockControl();
			BarEditItem1 = new BarEditItem();
			RepositoryItemComboBox1 = new RepositoryItemComboBox();
			barDockControlRight = new BarDockControl();
			BarDockControl6 = new BarDockControl();
			BarDockControl7 = new BarDockControl();
			BarDockControl1 = new BarDockControl();
			BarButtonItem8 = new BarButtonItem();
			TAMBAH = new BarButtonItem();
			ContextMenuStrip1 = new ContextMenuStrip(components);
			CETAKADWALANGSURANToolStripMenuItem = new ToolStripMenuItem();
			CETAKBUKTIPINJAMANToolStripMenuItem = new ToolStripMenuItem();
			((ISupportInitialize)BarManager1).BeginInit();
			((ISupportInitialize)GridView1).BeginInit();
			((ISupportInitialize)GridControl1).BeginInit();
			((ISupportInitialize)BarManager2).BeginInit();
			((ISupportInitialize)RepositoryItemComboBox2).BeginInit();
			((ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
			((ISupportInitialize)RepositoryItemComboBox1).BeginInit();
			ContextMenuStrip1.SuspendLayout();
			SuspendLayout();
			KELUAR.Caption = "KELUAR";
			KELUAR.Id = 5;
			KELUAR.Name = "KELUAR";
			HAPUS.Caption = "HAPUS";
			HAPUS.Id = 2;
			HAPUS.Name = "HAPUS";
			BarButtonItem6.Caption = "EDIT";
			BarButtonItem6.Id = 1;
			BarButtonItem6.Name = "BarButtonItem6";
			BarButtonItem7.Caption = "KELUAR";
			BarButtonItem7.Id = 5;
			BarButtonItem7.Name = "BarButtonItem7";
			BarButtonItem9.Caption = "HAPUS";
			BarButtonItem9.Id = 2;
			BarButtonItem9.Name = "BarButtonItem9";
			BarButtonItem20.Caption = "TAMBAH";
			BarButtonItem20.Id = 0;
			BarButtonItem20.Name = "BarButtonItem20";
			BarButtonItem19.Caption = "HAPUS";
			BarButtonItem19.Id = 2;
			BarButtonItem19.Name = "BarButtonItem19";
			BarButtonItem10.Caption = "TAMBAH";
			BarButtonItem10.Id = 0;
			BarButtonItem10.Name = "BarButtonItem10";
			BarButtonItem11.Caption = "TAMBAH";
			BarButtonItem11.Id = 0;
			BarButtonItem11.Name = "BarButtonItem11";
			BarButtonItem2.Caption = "EDIT";
			BarButtonItem2.Id = 1;
			BarButtonItem2.Name = "BarButtonItem2";
			BarButtonItem3.Caption = "KELUAR";
			BarButtonItem3.Id = 5;
			BarButtonItem3.Name = "BarButtonItem3";
			BarButtonItem4.Caption = "PRINT";
			BarButtonItem4.Id = 4;
			BarButtonItem4.Name = "BarButtonItem4";
			EDIT.Caption = "EDIT";
			EDIT.Id = 1;
			EDIT.Name = "EDIT";
			BTNKELUAR.Caption = "KELUAR";
			BTNKELUAR.Glyph = Resources.icons8_Close_Window_50;
			BTNKELUAR.Id = 4;
			BTNKELUAR.Name = "BTNKELUAR";
			BTNEDIT.Caption = "EDIT";
			BTNEDIT.Glyph = Resources.icons8_Edit_50;
			BTNEDIT.Id = 1;
			BTNEDIT.Name = "BTNEDIT";
			BTNTAMBAH.Caption = "TAMBAH";
			BTNTAMBAH.Glyph = Resources.icons8_Add_50;
			BTNTAMBAH.Id = 0;
			BTNTAMBAH.Name = "BTNTAMBAH";
			BTNEXCEL.Caption = "EXCEL";
			BTNEXCEL.Glyph = Resources.icons8_Google_Sheets_50;
			BTNEXCEL.Id = 3;
			BTNEXCEL.Name = "BTNEXCEL";
			BarManager1.DockControls.Add(barDockControlTop);
			BarManager1.DockControls.Add(barDockControlBottom);
			BarManager1.DockControls.Add(barDockControlLeft);
			BarManager1.DockControls.Add(BarDockControl8);
			BarManager1.Form = this;
			BarManager1.Items.AddRange(new BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
			BarManager1.MaxItemId = 5;
			barDockControlTop.CausesValidation = false;
			barDockControlTop.Dock = DockStyle.Top;
			barDockControlTop.Location = new Point(0, 29);
			barDockControlTop.Margin = new Padding(2);
			barDockControlTop.Size = new Size(903, 0);
			barDockControlBottom.CausesValidation = false;
			barDockControlBottom.Dock = DockStyle.Bottom;
			barDockControlBottom.Location = new Point(0, 427);
			barDockControlBottom.Margin = new Padding(2);
			barDockControlBottom.Size = new Size(903, 0);
			barDockControlLeft.CausesValidation = false;
			barDockControlLeft.Dock = DockStyle.Left;
			barDockControlLeft.Location = new Point(0, 29);
			barDockControlLeft.Margin = new Padding(2);
			barDockControlLeft.Size = new Size(0, 398);
			BarDockControl8.CausesValidation = false;
			BarDockControl8.Dock = DockStyle.Right;
			BarDockControl8.Location = new Point(903, 29);
			BarDockControl8.Margin = new Padding(2);
			BarDockControl8.Size = new Size(0, 398);
			BTNHAPUS.Caption = "HAPUS";
			BTNHAPUS.Glyph = Resources.icons8_Delete_Filled_50;
			BTNHAPUS.Id = 2;
			BTNHAPUS.Name = "BTNHAPUS";
			BarButtonItem16.Caption = "EDIT";
			BarButtonItem16.Id = 1;
			BarButtonItem16.Name = "BarButtonItem16";
			BarButtonItem17.Caption = "KELUAR";
			BarButtonItem17.Id = 5;
			BarButtonItem17.Name = "BarButtonItem17";
			BarButtonItem18.Caption = "PRINT";
			BarButtonItem18.Id = 4;
			BarButtonItem18.Name = "BarButtonItem18";
			BarButtonItem5.Caption = "HAPUS";
			BarButtonItem5.Id = 2;
			BarButtonItem5.Name = "BarButtonItem5";
			PRINT.Caption = "PRINT";
			PRINT.Id = 4;
			PRINT.Name = "PRINT";
			GridView1.GridControl = GridControl1;
			GridView1.Name = "GridView1";
			GridView1.OptionsView.ShowAutoFilterRow = true;
			GridControl1.Dock = DockStyle.Fill;
			GridControl1.EmbeddedNavigator.Margin = new Padding(2);
			GridControl1.Location = new Point(0, 29);
			GridControl1.MainView = GridView1;
			GridControl1.Margin = new Padding(2);
			GridControl1.MenuManager = BarManager2;
			GridControl1.Name = "GridControl1";
			GridControl1.Size = new Size(903, 398);
			GridControl1.TabIndex = 47;
			GridControl1.UseEmbeddedNavigator = true;
			GridControl1.ViewCollection.AddRange(new BaseView[] { GridView1 });
			BarManager2.Bars.AddRange(new Bar[] { Bar3, Bar1 });
			BarManager2.DockControls.Add(BarDockControl5);
			BarManager2.DockControls.Add(BarDockControl4);
			BarManager2.DockControls.Add(BarDockControl2);
			BarManager2.DockControls.Add(BarDockControl3);
			BarManager2.Form = this;
			BarManager2.Items.AddRange(new BarItem[] { brtambah, bredit, brhapus, brexport, brkeluar, BarStaticItem1, BarEditItem1, BarStaticItem2, TXTTAHUN, CBOBULAN });
			BarManager2.MaxItemId = 10;
			BarManager2.RepositoryItems.AddRange(new RepositoryItem[] { RepositoryItemComboBox1, RepositoryItemTextEdit1, RepositoryItemComboBox2 });
			BarManager2.StatusBar = Bar3;
			Bar3.BarName = "Status bar";
			Bar3.CanDockStyle = BarCanDockStyle.Bottom;
			Bar3.DockCol = 0;
			Bar3.DockRow = 0;
			Bar3.DockStyle = BarDockStyle.Bottom;
			Bar3.LinksPersistInfo.AddRange(new LinkPersistInfo[]
			{
				new LinkPersistInfo(brtambah),
				new LinkPersistInfo(bredit),
				new LinkPersistInfo(brhapus),
				new LinkPersistInfo(brexport),
				new LinkPersistInfo(brkeluar)
			});
			Bar3.OptionsBar.AllowQuickCustomization = false;
			Bar3.OptionsBar.DrawDragBorder = false;
			Bar3.OptionsBar.UseWholeRow = true;
			Bar3.Text = "Status bar";
			brtambah.Caption = "TAMBAH";
			brtambah.Glyph = Resources.icons8_Add_50;
			brtambah.Id = 0;
			brtambah.Name = "brtambah";
			brtambah.ItemClick += BarButtonItem12_ItemClick;
			bredit.Caption = "EDIT";
			bredit.Glyph = Resources.icons8_Edit_50;
			bredit.Id = 1;
			bredit.Name = "bredit";
			bredit.ItemClick += BarButtonItem13_ItemClick;
			brhapus.Caption = "HAPUS";
			brhapus.Glyph = Resources.icons8_Delete_Filled_50;
			brhapus.Id = 2;
			brhapus.Name = "brhapus";
			brhapus.ItemClick += BarButtonItem14_ItemClick;
			brexport.Caption = "EXCEL";
			brexport.Glyph = Resources.icons8_Google_Sheets_50;
			brexport.Id = 3;
			brexport.Name = "brexport";
			brexport.ItemClick += BarButtonItem1_ItemClick;
			brkeluar.Caption = "KELUAR";
			brkeluar.Glyph = Resources.icons8_Close_Window_50;
			brkeluar.Id = 4;
			brkeluar.Name = "brkeluar";
			brkeluar.ItemClick += BarButtonItem15_ItemClick;
			Bar1.BarName = "Custom 3";
			Bar1.DockCol = 0;
			Bar1.DockRow = 0;
			Bar1.DockStyle = BarDockStyle.Top;
			Bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[]
			{
				new LinkPersistInfo(BarStaticItem1),
				new LinkPersistInfo(CBOBULAN),
				new LinkPersistInfo(BarStaticItem2),
				new LinkPersistInfo(TXTTAHUN)
			});
			Bar1.Text = "Custom 3";
			BarStaticItem1.Caption = "BULAN:";
			BarStaticItem1.Id = 5;
			BarStaticItem1.Name = "BarStaticItem1";
			BarStaticItem1.TextAlignment = StringAlignment.Near;
			CBOBULAN.Caption = "BarEditItem3";
			CBOBULAN.Edit = RepositoryItemComboBox2;
			CBOBULAN.Id = 9;
			CBOBULAN.Name = "CBOBULAN";
			CBOBULAN.ItemClick += CBOBULAN_ItemClick;
			CBOBULAN.EditValueChanged += CBOBULAN_EditValueChanged;
			RepositoryItemComboBox2.AutoHeight = false;
			RepositoryItemComboBox2.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
			RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
			RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
			BarStaticItem2.Caption = "TAHUN:";
			BarStaticItem2.Id = 7;
			BarStaticItem2.Name = "BarStaticItem2";
			BarStaticItem2.TextAlignment = StringAlignment.Near;
			TXTTAHUN.Edit = RepositoryItemTextEdit1;
			TXTTAHUN.Id = 8;
			TXTTAHUN.Name = "TXTTAHUN";
			TXTTAHUN.ItemClick += TXTTAHUN_ItemClick;
			TXTTAHUN.EditValueChanged += TXTTAHUN_EditValueChanged;
			RepositoryItemTextEdit1.AutoHeight = false;
			RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
			BarDockControl5.CausesValidation = false;
			BarDockControl5.Dock = DockStyle.Top;
			BarDockControl5.Location = new Point(0, 0);
			BarDockControl5.Margin = new Padding(2);
			BarDockControl5.Size = new Size(903, 29);
			BarDockControl4.CausesValidation = false;
			BarDockControl4.Dock = DockStyle.Bottom;
			BarDockControl4.Location = new Point(0, 427);
			BarDockControl4.Margin = new Padding(2);
			BarDockControl4.Size = new Size(903, 61);
			BarDockControl2.CausesValidation = false;
			BarDockControl2.Dock = DockStyle.Left;
			BarDockControl2.Location = new Point(0, 29);
			BarDockControl2.Margin = new Padding(2);
			BarDockControl2.Size = new Size(0, 398);
			BarDockControl3.CausesValidation = false;
			BarDockControl3.Dock = DockStyle.Right;
			BarDockControl3.Location = new Point(903, 29);
			BarDockControl3.Margin = new Padding(2);
			BarDockControl3.Size = new Size(0, 398);
			BarEditItem1.Edit = RepositoryItemComboBox1;
			BarEditItem1.Id = 6;
			BarEditItem1.Name = "BarEditItem1";
			RepositoryItemComboBox1.AutoHeight = false;
			RepositoryItemComboBox1.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
			RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
			barDockControlRight.CausesValidation = false;
			barDockControlRight.Dock = DockStyle.Right;
			barDockControlRight.Location = new Point(903, 29);
			barDockControlRight.Margin = new Padding(2);
			barDockControlRight.Size = new Size(0, 398);
			BarDockControl6.CausesValidation = false;
			BarDockControl6.Dock = DockStyle.Right;
			BarDockControl6.Location = new Point(903, 29);
			BarDockControl6.Margin = new Padding(2);
			BarDockControl6.Size = new Size(0, 398);
			BarDockControl7.CausesValidation = false;
			BarDockControl7.Dock = DockStyle.Right;
			BarDockControl7.Location = new Point(903, 29);
			BarDockControl7.Margin = new Padding(2);
			BarDockControl7.Size = new Size(0, 398);
			BarDockControl1.CausesValidation = false;
			BarDockControl1.Dock = DockStyle.Right;
			BarDockControl1.Location = new Point(903, 29);
			BarDockControl1.Margin = new Padding(2);
			BarDockControl1.Size = new Size(0, 398);
			BarButtonItem8.Caption = "PRINT";
			BarButtonItem8.Id = 4;
			BarButtonItem8.Name = "BarButtonItem8";
			TAMBAH.Caption = "TAMBAH";
			TAMBAH.Id = 0;
			TAMBAH.Name = "TAMBAH";
			ContextMenuStrip1.ImageScalingSize = new Size(20, 20);
			ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { CETAKADWALANGSURANToolStripMenuItem, CETAKBUKTIPINJAMANToolStripMenuItem });
			ContextMenuStrip1.Name = "ContextMenuStrip1";
			ContextMenuStrip1.Size = new Size(224, 48);
			CETAKADWALANGSURANToolStripMenuItem.Name = "CETAKADWALANGSURANToolStripMenuItem";
			CETAKADWALANGSURANToolStripMenuItem.Size = new Size(223, 22);
			CETAKADWALANGSURANToolStripMenuItem.Text = "CETAK JADWAL ANGSURAN";
			CETAKADWALANGSURANToolStripMenuItem.Click += CETAKADWALANGSURANToolStripMenuItem_Click;
			CETAKBUKTIPINJAMANToolStripMenuItem.Name = "CETAKBUKTIPINJAMANToolStripMenuItem";
			CETAKBUKTIPINJAMANToolStripMenuItem.Size = new Size(223, 22);
			CETAKBUKTIPINJAMANToolStripMenuItem.Text = "CETAK BUKTI PINJAMAN";
			CETAKBUKTIPINJAMANToolStripMenuItem.Click += CETAKBUKTIPINJAMANToolStripMenuItem_Click;
			AutoScaleDimensions = new SizeF(6f, 13f);
			AutoScaleMode = AutoScaleMode.Font;
			ClientSize = new Size(903, 488);
			Controls.Add(GridControl1);
			Controls.Add(barDockControlRight);
			Controls.Add(BarDockControl6);
			Controls.Add(BarDockControl7);
			Controls.Add(BarDockControl1);
			Controls.Add(barDockControlLeft);
			Controls.Add(BarDockControl8);
			Controls.Add(barDockControlBottom);
			Controls.Add(barDockControlTop);
			Controls.Add(BarDockControl2);
			Controls.Add(BarDockControl3);
			Controls.Add(BarDockControl4);
			Controls.Add(BarDockControl5);
			Margin = new Padding(2);
			Name = "FLISTIPUTPINJAMAN";
			Text = "LIST PINJAMAN";
			WindowState = FormWindowState.Minimized;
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

		public void bulan()
		{
			try
			{
				object editValue = CBOBULAN.EditValue;
				// Comparison is binary, not text, so only exact uppercase values match; "jan"
				// leaves int_bulan unchanged.
				if (Operators.ConditionalCompareObjectEqual(editValue, "JAN", TextCompare: false))
				{
					int_bulan = 1;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "FEB", TextCompare: false))
				{
					int_bulan = 2;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "MAR", TextCompare: false))
				{
					int_bulan = 3;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "APR", TextCompare: false))
				{
					int_bulan = 4;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "MAY", TextCompare: false))
				{
					int_bulan = 5;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "JUN", TextCompare: false))
				{
					int_bulan = 6;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "JUL", TextCompare: false))
				{
					int_bulan = 7;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "AUG", TextCompare: false))
				{
					int_bulan = 8;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "SEP", TextCompare: false))
				{
					int_bulan = 9;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "OCT", TextCompare: false))
				{
					int_bulan = 10;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "NOV", TextCompare: false))
				{
					int_bulan = 11;
				}
				else if (Operators.ConditionalCompareObjectEqual(editValue, "DEC", TextCompare: false))
				{
					int_bulan = 12;
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				ProjectData.ClearProjectError();
			}
		}

		public void Read_only()
		{
			// Upper bound is Count - 1, so a grid with no columns skips the loop.
			int num = GridView1.Columns.Count - 1;
			for (int i = 0; i <= num; i = unchecked(i + 1))
			{
				GridView1.Columns[i].OptionsColumn.AllowEdit = false;
			}
		}

		public void data_record()
		{
			// Runs first so the query uses the month currently selected, not the one from the
			// previous load.
			bulan();
			try
			{
				Koneksi.bukaDB();
				// Month and year are compared as numbers in text, e.g. "MAR" gives int_bulan 3 and
				// MONTH(tanggal) = '3'; the year passes through ToInteger, so "007" becomes "7".
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select * from vwpinjaman WHERE MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' order by tanggal desc", Koneksi.konek);
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				GridControl1.DataSource = dataTable;
				// Expects a jumlah column in the result; values then show with two decimals, e.g.
				// 1234.5 as 1,234.50 under an English culture.
				GridView1.Columns["jumlah"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView1.Columns["jumlah"].DisplayFormat.FormatString = "N2";
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
			// Outside the try, so it still runs after a failed fill and locks whatever columns the
			// grid has.
			Read_only();
		}

		private void BarButtonItem12_ItemClick(object sender, ItemClickEventArgs e)
		{
			MyProject.Forms.FPINJAMAN.Show();
			MyProject.Forms.FPINJAMAN.Focus();
			// kodeotomatis is called after Show, so it acts on the form once it is visible.
			MyProject.Forms.FPINJAMAN.kodeotomatis();
		}

		private void FLISTIPUTPINJAMAN_Load(object sender, EventArgs e)
		{
			// The "MMM" format with the invariant culture gives an English abbreviation such as
			// "Mar", and UCase turns it into "MAR" to match the combo items. Both assignments
			// raise EditValueChanged and so call CEKTUTUPBUKU before data_record runs.
			CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", CultureInfo.InvariantCulture));
			TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
			data_record();
			GridView1.OptionsView.ShowFooter = true;
			// Columns come from the query result, so the summaries are added only when jumlah
			// exists; the footer and each group show its sum with two decimals.
			if (GridView1.Columns["jumlah"] != null)
			{
				GridView1.Columns["jumlah"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "jumlah", "{0:n2}");
				GridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "jumlah", GridView1.Columns["jumlah"], "{0:n2}");
			}
			// Right-clicking the grid offers the two print dialogs.
			GridControl1.ContextMenuStrip = ContextMenuStrip1;
		}

		private void BarButtonItem13_ItemClick(object sender, ItemClickEventArgs e)
		{
			if (GridView1.GetFocusedDataRow() == null)
			{
				return;
			}
			Koneksi.bukaDB();
			// Keys the check on the focused row's first column, while the form fields below read
			// kodepinjaman by name; both refer to the same value only if that is the view's first
			// column.
			Koneksi.sqlCommand = new MySqlCommand("Select * from trangsuran where kodepinjaman = @kodepinjaman and status = 'LUNAS'", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", GridView1.GetFocusedDataRow()[0].ToString());
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
			if (Koneksi.sqlReader.HasRows)
			{
				// The reader is closed on both branches before the shared connection is used
				// again, because a MySQL connection allows one open reader at a time.
				Koneksi.sqlReader.Close();
				Interaction.MsgBox("Sudah Terdapat Angsuran Berjalan!", MsgBoxStyle.Information);
			}
			else
			{
				Koneksi.sqlReader.Close();
				MyProject.Forms.FPINJAMAN.Show();
				MyProject.Forms.FPINJAMAN.Focus();
				MyProject.Forms.FPINJAMAN.TextEdit1.Text = GridView1.GetFocusedDataRow()["kodepinjaman"].ToString();
				// The date goes through its string form, so parsing relies on the current culture
				// reading back what ToString wrote.
				MyProject.Forms.FPINJAMAN.DateTimePicker1.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()["tanggal"].ToString());
				MyProject.Forms.FPINJAMAN.LookUpEditAnggota.EditValue = GridView1.GetFocusedDataRow()["kodepeminjam"].ToString();
				MyProject.Forms.FPINJAMAN.TextBox1.Text = GridView1.GetFocusedDataRow()["jumlah"].ToString();
				MyProject.Forms.FPINJAMAN.TextBox2.Text = GridView1.GetFocusedDataRow()["lamabulan"].ToString();
				MyProject.Forms.FPINJAMAN.TextBox3.Text = GridView1.GetFocusedDataRow()["bunga"].ToString();
				// Called after every field is filled so FPINJAMAN can work from the loaded loan.
				MyProject.Forms.FPINJAMAN.datarecord();
			}
		}

		private void BarButtonItem1_ItemClick(object sender, ItemClickEventArgs e)
		{
			// Opens a ribbon print preview of the grid rather than writing a file directly.
			GridControl1.ShowRibbonPrintPreview();
		}

		private void BarButtonItem15_ItemClick(object sender, ItemClickEventArgs e)
		{
			if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Pinjaman?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
			{
				Close();
			}
		}

		private void BarButtonItem14_ItemClick(object sender, ItemClickEventArgs e)
		{
			if (GridView1.GetFocusedDataRow() == null)
			{
				return;
			}
			Koneksi.sqlReader.Close();
			if (Interaction.MsgBox("Apakah kodepinjaman " + Conversions.ToString(GridView1.GetFocusedDataRow()["kodepinjaman"]) + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
			{
				Koneksi.bukaDB();
				Koneksi.sqlCommand = new MySqlCommand("Select * from trangsuran where kodepinjaman = @kodepinjaman and status = 'LUNAS'", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", GridView1.GetFocusedDataRow()[0].ToString());
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
				if (Koneksi.sqlReader.HasRows)
				{
					Koneksi.sqlReader.Close();
					Interaction.MsgBox("Sudah Terdapat Angsuran Berjalan!", MsgBoxStyle.Information);
					return;
				}
				Koneksi.sqlReader.Close();
				try
				{
					// The loan row is deleted first; if that fails, the full exception is shown
					// and the method returns, leaving trangsuran untouched.
					Koneksi.sqlCommand = new MySqlCommand("delete from trpinjaman where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", Conversions.ToString(GridView1.GetFocusedDataRow()["kodepinjaman"]));
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					Interaction.MsgBox(ex2.ToString());
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					return;
				}
				Koneksi.sqlReader.Close();
				Koneksi.sqlReader.Close();
				try
				{
					// A failure here is only reported; the grid still reloads below.
					Koneksi.sqlCommand = new MySqlCommand("delete from trangsuran where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", Conversions.ToString(GridView1.GetFocusedDataRow()["kodepinjaman"]));
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex3)
				{
					ProjectData.SetProjectError(ex3);
					Exception ex4 = ex3;
					Interaction.MsgBox(ex4.ToString());
					ProjectData.ClearProjectError();
				}
				Koneksi.sqlReader.Close();
				// Reloads with the same month and year so the deleted loan disappears from the
				// grid.
				data_record();
			}
		}

		private void CETAKADWALANGSURANToolStripMenuItem_Click(object sender, EventArgs e)
		{
			// Opens modally; no row data is passed from this list.
			MyProject.Forms.FCETAKJADWALANGSURAN.ShowDialog();
		}

		private void CETAKBUKTIPINJAMANToolStripMenuItem_Click(object sender, EventArgs e)
		{
			MyProject.Forms.FCETAKPINJAMAN.ShowDialog();
		}

		private void CBOBULAN_ItemClick(object sender, ItemClickEventArgs e)
		{
		}

		private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
		{
			// Only CEKTUTUPBUKU runs here; the grid is not reloaded when the month changes.
			CEKTUTUPBUKU();
		}

		private void TXTTAHUN_ItemClick(object sender, ItemClickEventArgs e)
		{
		}

		private void TXTTAHUN_EditValueChanged(object sender, EventArgs e)
		{
			// Same as for the month: CEKTUTUPBUKU runs and the grid is not reloaded.
			CEKTUTUPBUKU();
		}
	}
}
