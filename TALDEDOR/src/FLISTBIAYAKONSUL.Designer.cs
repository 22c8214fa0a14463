using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
	[DesignerGenerated()]
	public partial class FLISTBIAYAKONSUL : Form
	{
		private System.Windows.Forms.ToolStripMenuItem _CETAKULANGSURATJALANToolStripMenuItem;
		
		internal System.Windows.Forms.ToolStripMenuItem CETAKULANGSURATJALANToolStripMenuItem
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _CETAKULANGSURATJALANToolStripMenuItem;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				_CETAKULANGSURATJALANToolStripMenuItem = value;
			}
		}
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem10
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _BarDockControl7;
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl7
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem11
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _barDockControlLeft;
		
		internal DevExpress.XtraBars.BarDockControl barDockControlLeft
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarManager _BarManager1;
		
		internal DevExpress.XtraBars.BarManager BarManager1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _barDockControlTop;
		
		internal DevExpress.XtraBars.BarDockControl barDockControlTop
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _barDockControlBottom;
		
		internal DevExpress.XtraBars.BarDockControl barDockControlBottom
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _BarDockControl1;
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraGrid.GridControl _GridControl1;
		
		internal DevExpress.XtraGrid.GridControl GridControl1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
		
		internal DevExpress.XtraGrid.Views.Grid.GridView GridView1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarManager _BarManager2;
		
		internal DevExpress.XtraBars.BarManager BarManager2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.Bar Bar3
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		private DevExpress.XtraBars.BarButtonItem _BREXCEL;
		
		internal DevExpress.XtraBars.BarButtonItem BREXCEL
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BREXCEL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				DevExpress.XtraBars.ItemClickEventHandler handler = new DevExpress.XtraBars.ItemClickEventHandler(BREXCEL_ItemClick);
				DevExpress.XtraBars.BarButtonItem temp = _BREXCEL;
				if (temp != null)
				{
					temp.ItemClick -= handler;
				}
				_BREXCEL = value;
				temp = _BREXCEL;
				if (temp != null)
				{
					temp.ItemClick += handler;
				}
			}
		}
		
		private DevExpress.XtraBars.BarButtonItem _BRKELUAR;
		
		internal DevExpress.XtraBars.BarButtonItem BRKELUAR
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BRKELUAR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				DevExpress.XtraBars.ItemClickEventHandler handler = new DevExpress.XtraBars.ItemClickEventHandler(BRKELUAR_ItemClick);
				DevExpress.XtraBars.BarButtonItem temp = _BRKELUAR;
				if (temp != null)
				{
					temp.ItemClick -= handler;
				}
				_BRKELUAR = value;
				temp = _BRKELUAR;
				if (temp != null)
				{
					temp.ItemClick += handler;
				}
			}
		}
		private DevExpress.XtraBars.Bar _Bar1;
		
		internal DevExpress.XtraBars.Bar Bar1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarStaticItem BarStaticItem1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarEditItem CBOBULAN
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _CBOBULAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				System.EventHandler handler = new System.EventHandler(CBOBULAN_EditValueChanged);
				DevExpress.XtraBars.ItemClickEventHandler clickHandler = new DevExpress.XtraBars.ItemClickEventHandler(CBOBULAN_ItemClick);
				DevExpress.XtraBars.BarEditItem temp = _CBOBULAN;
				if (temp != null)
				{
					temp.EditValueChanged -= handler;
					temp.ItemClick -= clickHandler;
				}
				_CBOBULAN = value;
				temp = _CBOBULAN;
				if (temp != null)
				{
					temp.EditValueChanged += handler;
					temp.ItemClick += clickHandler;
				}
			}
		}
		private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;
		
		internal DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarStaticItem BarStaticItem2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarEditItem TXTTAHUN
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _TXTTAHUN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				System.EventHandler handler = new System.EventHandler(TXTTAHUN_EditValueChanged);
				DevExpress.XtraBars.BarEditItem temp = _TXTTAHUN;
				if (temp != null)
				{
					temp.EditValueChanged -= handler;
				}
				_TXTTAHUN = value;
				temp = _TXTTAHUN;
				if (temp != null)
				{
					temp.EditValueChanged += handler;
				}
			}
		}
		private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;
		
		internal DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl5
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl4
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl3
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BRTAMBAH;
		
		internal DevExpress.XtraBars.BarButtonItem BRTAMBAH
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BRTAMBAH;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				_BRTAMBAH = value;
			}
		}
		private DevExpress.XtraBars.BarButtonItem _bredit;
		
		internal DevExpress.XtraBars.BarButtonItem bredit
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _brhapus;
		
		internal DevExpress.XtraBars.BarButtonItem brhapus
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		private DevExpress.XtraBars.BarEditItem _BarEditItem1;
		
		internal DevExpress.XtraBars.BarEditItem BarEditItem1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _BarDockControl6;
		
		internal DevExpress.XtraBars.BarDockControl BarDockControl6
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarDockControl _barDockControlRight;
		
		internal DevExpress.XtraBars.BarDockControl barDockControlRight
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;
		
		internal DevExpress.XtraBars.BarButtonItem BTNEXCEL
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;
		
		internal DevExpress.XtraBars.BarButtonItem BTNKELUAR
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _EDIT;
		
		internal DevExpress.XtraBars.BarButtonItem EDIT
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _KELUAR;
		
		internal DevExpress.XtraBars.BarButtonItem KELUAR
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _PRINT;
		
		internal DevExpress.XtraBars.BarButtonItem PRINT
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _HAPUS;
		
		internal DevExpress.XtraBars.BarButtonItem HAPUS
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem5
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem4
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem3
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem2
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _TAMBAH;
		
		internal DevExpress.XtraBars.BarButtonItem TAMBAH
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;
		
		internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private System.Windows.Forms.ToolStripMenuItem _CETAKULANGSALESINVOICESToolStripMenuItem;
		
		internal System.Windows.Forms.ToolStripMenuItem CETAKULANGSALESINVOICESToolStripMenuItem
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _CETAKULANGSALESINVOICESToolStripMenuItem;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				_CETAKULANGSALESINVOICESToolStripMenuItem = value;
			}
		}
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem6
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem7
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem8
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;
		
		internal DevExpress.XtraBars.BarButtonItem BarButtonItem9
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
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
		private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;
		
		internal DevExpress.XtraBars.BarButtonItem BTNTAMBAH
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BTNTAMBAH;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				DevExpress.XtraBars.ItemClickEventHandler handler = new DevExpress.XtraBars.ItemClickEventHandler(BTNTAMBAH_ItemClick);
				DevExpress.XtraBars.BarButtonItem temp = _BTNTAMBAH;
				if (temp != null)
				{
					temp.ItemClick -= handler;
				}
				_BTNTAMBAH = value;
				temp = _BTNTAMBAH;
				if (temp != null)
				{
					temp.ItemClick += handler;
				}
			}
		}
		
		private DevExpress.XtraBars.BarButtonItem _BTNEDIT;
		
		internal DevExpress.XtraBars.BarButtonItem BTNEDIT
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BTNEDIT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				DevExpress.XtraBars.ItemClickEventHandler handler = new DevExpress.XtraBars.ItemClickEventHandler(BTNEDIT_ItemClick);
				DevExpress.XtraBars.BarButtonItem temp = _BTNEDIT;
				if (temp != null)
				{
					temp.ItemClick -= handler;
				}
				_BTNEDIT = value;
				temp = _BTNEDIT;
				if (temp != null)
				{
					temp.ItemClick += handler;
				}
			}
		}
		
		private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;
		
		internal DevExpress.XtraBars.BarButtonItem BTNHAPUS
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
				return _BTNHAPUS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
				DevExpress.XtraBars.ItemClickEventHandler handler = new DevExpress.XtraBars.ItemClickEventHandler(BTNHAPUS_ItemClick);
				DevExpress.XtraBars.BarButtonItem temp = _BTNHAPUS;
				if (temp != null)
				{
					temp.ItemClick -= handler;
				}
				_BTNHAPUS = value;
				temp = _BTNHAPUS;
				if (temp != null)
				{
					temp.ItemClick += handler;
				}
			}
		}
		
		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;
		
		// NOTE: The following procedure is required by the Windows Form Designer
		// It can be modified using the Windows Form Designer.  
		// Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.CETAKULANGSURATJALANToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.BarButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
			this.BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
			this.BarButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
			this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
			this.BarManager1 = new DevExpress.XtraBars.BarManager(this.components);
			this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
			this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
			this.BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
			this.BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
			this.BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
			this.EDIT = new DevExpress.XtraBars.BarButtonItem();
			this.KELUAR = new DevExpress.XtraBars.BarButtonItem();
			this.PRINT = new DevExpress.XtraBars.BarButtonItem();
			this.HAPUS = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem3 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
			this.TAMBAH = new DevExpress.XtraBars.BarButtonItem();
			this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
			this.CETAKULANGSALESINVOICESToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			this.BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
			this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.GridControl1 = new DevExpress.XtraGrid.GridControl();
			this.BarManager2 = new DevExpress.XtraBars.BarManager(this.components);
			this.Bar3 = new DevExpress.XtraBars.Bar();
			this.BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
			this.BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
			this.BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
			this.BREXCEL = new DevExpress.XtraBars.BarButtonItem();
			this.BRKELUAR = new DevExpress.XtraBars.BarButtonItem();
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
			this.BRTAMBAH = new DevExpress.XtraBars.BarButtonItem();
			this.bredit = new DevExpress.XtraBars.BarButtonItem();
			this.brhapus = new DevExpress.XtraBars.BarButtonItem();
			this.BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
			this.RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
			this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
			this.BarButtonItem6 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem7 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
			this.BarButtonItem9 = new DevExpress.XtraBars.BarButtonItem();
			((System.ComponentModel.ISupportInitialize)(this.BarManager1)).BeginInit();
			this.ContextMenuStrip1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.GridView1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.GridControl1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.BarManager2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemTextEdit1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox1)).BeginInit();
			this.SuspendLayout();
			this.CETAKULANGSURATJALANToolStripMenuItem.Name = "CETAKULANGSURATJALANToolStripMenuItem";
			this.CETAKULANGSURATJALANToolStripMenuItem.Size = new System.Drawing.Size(197, 24);
			this.CETAKULANGSURATJALANToolStripMenuItem.Text = "SEND KE DOKTER";
			this.BarButtonItem10.Caption = "TAMBAH";
			this.BarButtonItem10.Id = 0;
			this.BarButtonItem10.Name = "BarButtonItem10";
			this.BarDockControl7.CausesValidation = false;
			this.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl7.Location = new System.Drawing.Point(915, 36);
			this.BarDockControl7.Manager = null;
			this.BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl7.Size = new System.Drawing.Size(0, 393);
			this.BarButtonItem11.Caption = "TAMBAH";
			this.BarButtonItem11.Id = 0;
			this.BarButtonItem11.Name = "BarButtonItem11";
			this.barDockControlLeft.CausesValidation = false;
			this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
			this.barDockControlLeft.Location = new System.Drawing.Point(0, 36);
			this.barDockControlLeft.Manager = this.BarManager1;
			this.barDockControlLeft.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.barDockControlLeft.Size = new System.Drawing.Size(0, 393);
			this.BarManager1.DockControls.Add(this.barDockControlTop);
			this.BarManager1.DockControls.Add(this.barDockControlBottom);
			this.BarManager1.DockControls.Add(this.barDockControlLeft);
			this.BarManager1.DockControls.Add(this.BarDockControl1);
			this.BarManager1.Form = this;
			this.BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
				this.BTNEXCEL,
				this.BTNKELUAR
			});
			this.BarManager1.MaxItemId = 5;
			this.barDockControlTop.CausesValidation = false;
			this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
			this.barDockControlTop.Location = new System.Drawing.Point(0, 36);
			this.barDockControlTop.Manager = this.BarManager1;
			this.barDockControlTop.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.barDockControlTop.Size = new System.Drawing.Size(915, 0);
			this.barDockControlBottom.CausesValidation = false;
			this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.barDockControlBottom.Location = new System.Drawing.Point(0, 429);
			this.barDockControlBottom.Manager = this.BarManager1;
			this.barDockControlBottom.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.barDockControlBottom.Size = new System.Drawing.Size(915, 0);
			this.BarDockControl1.CausesValidation = false;
			this.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl1.Location = new System.Drawing.Point(915, 36);
			this.BarDockControl1.Manager = this.BarManager1;
			this.BarDockControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.BarDockControl1.Size = new System.Drawing.Size(0, 393);
			this.BTNEXCEL.Caption = "EXCEL";
			this.BTNEXCEL.Id = 3;
			this.BTNEXCEL.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
			this.BTNEXCEL.Name = "BTNEXCEL";
			this.BTNKELUAR.Caption = "KELUAR";
			this.BTNKELUAR.Id = 4;
			this.BTNKELUAR.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
			this.BTNKELUAR.Name = "BTNKELUAR";
			this.EDIT.Caption = "EDIT";
			this.EDIT.Id = 1;
			this.EDIT.Name = "EDIT";
			this.KELUAR.Caption = "KELUAR";
			this.KELUAR.Id = 5;
			this.KELUAR.Name = "KELUAR";
			this.PRINT.Caption = "PRINT";
			this.PRINT.Id = 4;
			this.PRINT.Name = "PRINT";
			this.HAPUS.Caption = "HAPUS";
			this.HAPUS.Id = 2;
			this.HAPUS.Name = "HAPUS";
			this.BarButtonItem5.Caption = "EDIT";
			this.BarButtonItem5.Id = 1;
			this.BarButtonItem5.Name = "BarButtonItem5";
			this.BarButtonItem4.Caption = "KELUAR";
			this.BarButtonItem4.Id = 5;
			this.BarButtonItem4.Name = "BarButtonItem4";
			this.BarButtonItem3.Caption = "PRINT";
			this.BarButtonItem3.Id = 4;
			this.BarButtonItem3.Name = "BarButtonItem3";
			this.BarButtonItem2.Caption = "HAPUS";
			this.BarButtonItem2.Id = 2;
			this.BarButtonItem2.Name = "BarButtonItem2";
			this.TAMBAH.Caption = "TAMBAH";
			this.TAMBAH.Id = 0;
			this.TAMBAH.Name = "TAMBAH";
			this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
			this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
				this.CETAKULANGSALESINVOICESToolStripMenuItem,
				this.CETAKULANGSURATJALANToolStripMenuItem
			});
			this.ContextMenuStrip1.Name = "ContextMenuStrip1";
			this.ContextMenuStrip1.Size = new System.Drawing.Size(198, 52);
			this.CETAKULANGSALESINVOICESToolStripMenuItem.Name = "CETAKULANGSALESINVOICESToolStripMenuItem";
			this.CETAKULANGSALESINVOICESToolStripMenuItem.Size = new System.Drawing.Size(197, 24);
			this.CETAKULANGSALESINVOICESToolStripMenuItem.Text = "SEND KE PASIEN";
			this.BarDockControl6.CausesValidation = false;
			this.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl6.Location = new System.Drawing.Point(915, 36);
			this.BarDockControl6.Manager = null;
			this.BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
			this.BarDockControl6.Size = new System.Drawing.Size(0, 393);
			this.GridView1.GridControl = this.GridControl1;
			this.GridView1.Name = "GridView1";
			this.GridView1.OptionsView.ShowAutoFilterRow = true;
			this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.GridControl1.Location = new System.Drawing.Point(0, 36);
			this.GridControl1.MainView = this.GridView1;
			this.GridControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.GridControl1.MenuManager = this.BarManager2;
			this.GridControl1.Name = "GridControl1";
			this.GridControl1.Size = new System.Drawing.Size(915, 393);
			this.GridControl1.TabIndex = 44;
			this.GridControl1.UseEmbeddedNavigator = true;
			this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView1 });
			this.BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
				this.Bar3,
				this.Bar1
			});
			this.BarManager2.DockControls.Add(this.BarDockControl5);
			this.BarManager2.DockControls.Add(this.BarDockControl4);
			this.BarManager2.DockControls.Add(this.BarDockControl2);
			this.BarManager2.DockControls.Add(this.BarDockControl3);
			this.BarManager2.Form = this;
			this.BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
				this.BRTAMBAH,
				this.bredit,
				this.brhapus,
				this.BREXCEL,
				this.BRKELUAR,
				this.BarStaticItem1,
				this.BarEditItem1,
				this.BarStaticItem2,
				this.TXTTAHUN,
				this.CBOBULAN,
				this.BTNTAMBAH,
				this.BTNEDIT,
				this.BTNHAPUS
			});
			this.BarManager2.MaxItemId = 13;
			this.BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
				this.RepositoryItemComboBox1,
				this.RepositoryItemTextEdit1,
				this.RepositoryItemComboBox2
			});
			this.BarManager2.StatusBar = this.Bar3;
			this.Bar3.BarName = "Status bar";
			this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
			this.Bar3.DockCol = 0;
			this.Bar3.DockRow = 0;
			this.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
			this.Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
				new DevExpress.XtraBars.LinkPersistInfo(this.BTNTAMBAH),
				new DevExpress.XtraBars.LinkPersistInfo(this.BTNEDIT),
				new DevExpress.XtraBars.LinkPersistInfo(this.BTNHAPUS),
				new DevExpress.XtraBars.LinkPersistInfo(this.BREXCEL),
				new DevExpress.XtraBars.LinkPersistInfo(this.BRKELUAR)
			});
			this.Bar3.OptionsBar.AllowQuickCustomization = false;
			this.Bar3.OptionsBar.DrawDragBorder = false;
			this.Bar3.OptionsBar.UseWholeRow = true;
			this.Bar3.Text = "Status bar";
			this.BTNTAMBAH.Caption = "TAMBAH";
			this.BTNTAMBAH.Id = 10;
			this.BTNTAMBAH.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
			this.BTNTAMBAH.Name = "BTNTAMBAH";
			this.BTNEDIT.Caption = "EDIT";
			this.BTNEDIT.Id = 11;
			this.BTNEDIT.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
			this.BTNEDIT.Name = "BTNEDIT";
			this.BTNHAPUS.Caption = "HAPUS";
			this.BTNHAPUS.Id = 12;
			this.BTNHAPUS.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
			this.BTNHAPUS.Name = "BTNHAPUS";
			this.BREXCEL.Caption = "EXCEL";
			this.BREXCEL.Id = 3;
			this.BREXCEL.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
			this.BREXCEL.Name = "BREXCEL";
			this.BRKELUAR.Caption = "KELUAR";
			this.BRKELUAR.Id = 4;
			this.BRKELUAR.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
			this.BRKELUAR.Name = "BRKELUAR";
			this.Bar1.BarName = "Custom 3";
			this.Bar1.DockCol = 0;
			this.Bar1.DockRow = 0;
			this.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
			this.Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
				new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem1),
				new DevExpress.XtraBars.LinkPersistInfo(this.CBOBULAN),
				new DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2),
				new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, this.TXTTAHUN, "", false, true, true, 62)
			});
			this.Bar1.Text = "Custom 3";
			this.BarStaticItem1.Caption = "BULAN:";
			this.BarStaticItem1.Id = 5;
			this.BarStaticItem1.Name = "BarStaticItem1";
			this.CBOBULAN.Caption = "BarEditItem3";
			this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
			this.CBOBULAN.Id = 9;
			this.CBOBULAN.Name = "CBOBULAN";
			this.RepositoryItemComboBox2.AutoHeight = false;
			this.RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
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
				"DEC"
			});
			this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
			this.BarStaticItem2.Caption = "TAHUN:";
			this.BarStaticItem2.Id = 7;
			this.BarStaticItem2.Name = "BarStaticItem2";
			this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
			this.TXTTAHUN.Id = 8;
			this.TXTTAHUN.Name = "TXTTAHUN";
			this.RepositoryItemTextEdit1.AutoHeight = false;
			this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
			this.BarDockControl5.CausesValidation = false;
			this.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
			this.BarDockControl5.Location = new System.Drawing.Point(0, 0);
			this.BarDockControl5.Manager = this.BarManager2;
			this.BarDockControl5.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.BarDockControl5.Size = new System.Drawing.Size(915, 36);
			this.BarDockControl4.CausesValidation = false;
			this.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.BarDockControl4.Location = new System.Drawing.Point(0, 429);
			this.BarDockControl4.Manager = this.BarManager2;
			this.BarDockControl4.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.BarDockControl4.Size = new System.Drawing.Size(915, 74);
			this.BarDockControl2.CausesValidation = false;
			this.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
			this.BarDockControl2.Location = new System.Drawing.Point(0, 36);
			this.BarDockControl2.Manager = this.BarManager2;
			this.BarDockControl2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.BarDockControl2.Size = new System.Drawing.Size(0, 393);
			this.BarDockControl3.CausesValidation = false;
			this.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
			this.BarDockControl3.Location = new System.Drawing.Point(915, 36);
			this.BarDockControl3.Manager = this.BarManager2;
			this.BarDockControl3.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.BarDockControl3.Size = new System.Drawing.Size(0, 393);
			this.BRTAMBAH.Caption = "TAMBAH";
			this.BRTAMBAH.Id = 0;
			this.BRTAMBAH.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
			this.BRTAMBAH.Name = "BRTAMBAH";
			this.bredit.Caption = "EDIT";
			this.bredit.Id = 1;
			this.bredit.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
			this.bredit.Name = "bredit";
			this.brhapus.Caption = "HAPUS";
			this.brhapus.Id = 2;
			this.brhapus.ImageOptions.Image = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
			this.brhapus.Name = "brhapus";
			this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
			this.BarEditItem1.Id = 6;
			this.BarEditItem1.Name = "BarEditItem1";
			this.RepositoryItemComboBox1.AutoHeight = false;
			this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
			this.barDockControlRight.CausesValidation = false;
			this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
			this.barDockControlRight.Location = new System.Drawing.Point(915, 36);
			this.barDockControlRight.Manager = null;
			this.barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
			this.barDockControlRight.Size = new System.Drawing.Size(0, 393);
			this.BarButtonItem6.Caption = "EDIT";
			this.BarButtonItem6.Id = 1;
			this.BarButtonItem6.Name = "BarButtonItem6";
			this.BarButtonItem7.Caption = "KELUAR";
			this.BarButtonItem7.Id = 5;
			this.BarButtonItem7.Name = "BarButtonItem7";
			this.BarButtonItem8.Caption = "PRINT";
			this.BarButtonItem8.Id = 4;
			this.BarButtonItem8.Name = "BarButtonItem8";
			this.BarButtonItem9.Caption = "HAPUS";
			this.BarButtonItem9.Id = 2;
			this.BarButtonItem9.Name = "BarButtonItem9";
			this.AutoScaleDimensions = new System.Drawing.SizeF(8.0f, 16.0f);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(915, 503);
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
			this.Margin = new System.Windows.Forms.Padding(2);
			this.Name = "FLISTBIAYAKONSUL";
			this.Text = "LIST BIAYA KONSUL";
			((System.ComponentModel.ISupportInitialize)(this.BarManager1)).EndInit();
			this.ContextMenuStrip1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.GridView1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.GridControl1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.BarManager2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemTextEdit1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.RepositoryItemComboBox1)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
		public FLISTBIAYAKONSUL()
		{
			this.Load += new System.EventHandler(FLISTBIAYAKONSUL_Load);
			this.InitializeComponent();
		}
		
		//Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
		private int HAKTAMBAH = 0;
		private int HAKEDIT = 0;
		private int HAKHAPUS = 0;
		private int int_bulan = 0;
		private System.Data.DataTable dttable;
		
		public void bulan()
		{
			try
			{
				object argexpression = this.CBOBULAN.EditValue;
				if (Operators.ConditionalCompareObjectEqual(argexpression, "JAN", false))
				{
					this.int_bulan = 1;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "FEB", false))
				{
					this.int_bulan = 2;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "MAR", false))
				{
					this.int_bulan = 3;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "APR", false))
				{
					this.int_bulan = 4;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "MAY", false))
				{
					this.int_bulan = 5;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "JUN", false))
				{
					this.int_bulan = 6;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "JUL", false))
				{
					this.int_bulan = 7;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "AUG", false))
				{
					this.int_bulan = 8;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "SEP", false))
				{
					this.int_bulan = 9;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "OCT", false))
				{
					this.int_bulan = 10;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "NOV", false))
				{
					this.int_bulan = 11;
					return;
				}
				else if (Operators.ConditionalCompareObjectEqual(argexpression, "DEC", false))
				{
					this.int_bulan = 12;
					return;
				}
			}
			catch (Exception ex1)
			{
				ProjectData.SetProjectError(ex1);
				Exception ex = ex1;
				MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				ProjectData.ClearProjectError();
			}
		}
		
		public void Read_only()
		{
			int argfrom = 0;
			int argto = checked(this.GridView1.Columns.Count - 1);
			int i = argfrom;
			while (i <= argto)
			{
				this.GridView1.Columns[i].OptionsColumn.AllowEdit = false;
				checked
				{
					i++;
				}
			}
		}
		public void data_record()
		{
			try
			{
				this.bulan();
				Koneksi.bukaDB();
				MySql.Data.MySqlClient.MySqlDataAdapter mydata = new MySql.Data.MySqlClient.MySqlDataAdapter("select * from vwkonsultasiheader WHERE MONTH(Tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(Tanggal) = '" + Conversions.ToString(Conversions.ToInteger(this.TXTTAHUN.EditValue)) + "' order by kodekonsultasi desc", Koneksi.konek);
				DataTable dt = new DataTable();
				mydata.Fill(dt);
				this.GridControl1.DataSource = dt;
				this.GridView1.Columns["biaya"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
				this.GridView1.Columns["biaya"].DisplayFormat.FormatString = "N2";
				this.GridView1.Columns["ppn"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
				this.GridView1.Columns["ppn"].DisplayFormat.FormatString = "N2";
				this.GridView1.Columns["total"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
				this.GridView1.Columns["total"].DisplayFormat.FormatString = "N2";
				this.GridView1.BestFitColumns();
			}
			catch (Exception ex1)
			{
				ProjectData.SetProjectError(ex1);
				Exception ex = ex1;
				Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			this.Read_only();
		}
		private void FLISTBIAYAKONSUL_Load(System.Object sender, System.EventArgs e)
		{
			this.CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
			this.TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
			this.data_record();
			this.button();
			var temp = this.GridView1;
			temp.ShowFindPanel();
			temp.OptionsView.ShowFooter = true;
			if (temp.Columns["biaya"] != null)
			{
				temp.Columns["biaya"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "biaya", "{0:n2}");
				temp.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "biaya", temp.Columns["biaya"], "{0:n2}");
				temp.Columns["ppn"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ppn", "{0:n2}");
				temp.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "ppn", temp.Columns["ppn"], "{0:n2}");
				temp.Columns["total"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}");
				temp.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "total", temp.Columns["total"], "{0:n2}");
			}
			temp = null;
			this.GridControl1.ContextMenuStrip = this.ContextMenuStrip1;
		}
		private void CBOBULAN_EditValueChanged(System.Object sender, System.EventArgs e)
		{
			this.data_record();
			this.CEKTUTUPBUKU();
		}
		private void BRKELUAR_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			if (Interaction.MsgBox("Yakin Keluar Dari List Konsultasi Dokter?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
			{
				this.Close();
			}
		}
		
		private void BREXCEL_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			this.GridControl1.ShowRibbonPrintPreview();
		}
		private void BTNTAMBAH_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.Show();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.Focus();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.kodeotomatis();
		}
		
		private void BTNEDIT_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			if (this.GridView1.GetFocusedDataRow() == null)
			{
				return;
			}
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.Show();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.Focus();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtkodekonsultasi.Text = this.GridView1.GetFocusedDataRow()["kodekonsultasi"].ToString();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.dttanggal.Value = Conversions.ToDate(this.GridView1.GetFocusedDataRow()["tanggal"].ToString());
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.LPDOKTER.EditValue = this.GridView1.GetFocusedDataRow()["kodedokter"].ToString();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.LPPASIEN.EditValue = this.GridView1.GetFocusedDataRow()["kodepasien"].ToString();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtketerangan.Text = this.GridView1.GetFocusedDataRow()["keterangan"].ToString();
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.lblsubtotal.Text = Conversions.ToString(Conversions.ToDecimal(this.GridView1.GetFocusedDataRow()["biaya"]));
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.lblpajak.Text = Conversions.ToString(Conversions.ToDecimal(this.GridView1.GetFocusedDataRow()["ppn"]));
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.lbltotal.Text = Conversions.ToString(Conversions.ToDecimal(this.GridView1.GetFocusedDataRow()["total"]));
			My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.data_record();
		}
		
		private void BTNHAPUS_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			if (this.GridView1.GetFocusedDataRow() == null)
			{
				return;
			}
			if (Interaction.MsgBox("Apakah Biaya Konsultasi Dokter " + Conversions.ToString(this.GridView1.GetFocusedDataRow()["kodekonsultasi"]) + " Akan dihapus?", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlReader.Close();
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trkonsultasiheader where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.GridView1.GetFocusedDataRow()["kodekonsultasi"]);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex1)
				{
					ProjectData.SetProjectError(ex1);
					Exception ex = ex1;
					Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					return;
				}
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlReader.Close();
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trkonsultasidetail where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.GridView1.GetFocusedDataRow()["kodekonsultasi"]);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex2)
				{
					ProjectData.SetProjectError(ex2);
					Exception ex = ex2;
					Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
				}
				Koneksi.sqlReader.Close();
				this.hapustrhistori();
				this.data_record();
			}
		}
		
		public void hapustrhistori()
		{
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS BIAYA KONSULTASI-" + GridView1.GetFocusedDataRow()[0].ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex1)
			{
				ProjectData.SetProjectError(ex1);
				Exception ex = ex1;
				Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
		}
		
		private void CBOBULAN_ItemClick(System.Object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
		}
		private void TXTTAHUN_EditValueChanged(System.Object sender, System.EventArgs e)
		{
			this.data_record();
			this.CEKTUTUPBUKU();
		}
	}
}
