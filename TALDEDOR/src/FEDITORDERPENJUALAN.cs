/*
 * Runs the window for entering and editing one sales order: a customer and order number on the
 * left, an entry row for one item line, a ListView that holds all lines, and a totals panel that
 * also shows the last three prices this customer paid for the chosen item. A line is built in the
 * entry fields and added by pressing Enter in the cut field; double-clicking a line pulls it back
 * into the fields for change. Saving writes the header to trsoheader, then, inside one
 * transaction, deletes and reinserts every trsodetail row from the ListView, logs the save to xyz,
 * refreshes the order list form and closes. Most queries go through the shared connection, command
 * and reader in Koneksi, so readers are closed before each new command.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using TALDEDOR.My;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FEDITORDERPENJUALAN : XtraForm
	{
		/// <summary>
		/// Designer container; Dispose frees it only when the form is disposed with disposing set
		/// to true.
		/// </summary>
		private IContainer components;
		[AccessedThroughProperty("Panel2")]
		private Panel _Panel2;
		[AccessedThroughProperty("lookupsupplier")]
		private LookUpEdit _lookupsupplier;
		[AccessedThroughProperty("txtkodepo")]
		private TextBox _txtkodepo;
		[AccessedThroughProperty("Label10")]
		private Label _Label10;
		[AccessedThroughProperty("Label9")]
		private Label _Label9;
		[AccessedThroughProperty("txttotal")]
		private TextBox _txttotal;
		[AccessedThroughProperty("txtpotongan")]
		private TextBox _txtpotongan;
		[AccessedThroughProperty("txtdiskon3")]
		private TextBox _txtdiskon3;
		[AccessedThroughProperty("txtdiskon2")]
		private TextBox _txtdiskon2;
		[AccessedThroughProperty("txtdiskon1")]
		private TextBox _txtdiskon1;
		[AccessedThroughProperty("txtqty")]
		private TextBox _txtqty;
		[AccessedThroughProperty("txtnmbarang")]
		private TextBox _txtnmbarang;
		[AccessedThroughProperty("Label2")]
		private Label _Label2;
		[AccessedThroughProperty("GridControl2")]
		private DevExpress.XtraGrid.GridControl _GridControl2;
		[AccessedThroughProperty("GridView2")]
		private GridView _GridView2;
		[AccessedThroughProperty("Label7")]
		private Label _Label7;
		[AccessedThroughProperty("Label6")]
		private Label _Label6;
		[AccessedThroughProperty("Label5")]
		private Label _Label5;
		[AccessedThroughProperty("Label4")]
		private Label _Label4;
		[AccessedThroughProperty("Label3")]
		private Label _Label3;
		[AccessedThroughProperty("Panel1")]
		private Panel _Panel1;
		[AccessedThroughProperty("Label1")]
		private Label _Label1;
		[AccessedThroughProperty("lbltotal")]
		private DevExpress.XtraEditors.LabelControl _lbltotal;
		[AccessedThroughProperty("lblpajak")]
		private DevExpress.XtraEditors.LabelControl _lblpajak;
		[AccessedThroughProperty("lblsubtotal")]
		private DevExpress.XtraEditors.LabelControl _lblsubtotal;
		[AccessedThroughProperty("Label20")]
		private Label _Label20;
		[AccessedThroughProperty("txtharga")]
		private TextBox _txtharga;
		[AccessedThroughProperty("Label15")]
		private Label _Label15;
		[AccessedThroughProperty("ListView1")]
		private ListView _ListView1;
		[AccessedThroughProperty("txtbiaya")]
		private TextBox _txtbiaya;
		[AccessedThroughProperty("Label19")]
		private Label _Label19;
		[AccessedThroughProperty("Label18")]
		private Label _Label18;
		[AccessedThroughProperty("Label17")]
		private Label _Label17;
		[AccessedThroughProperty("lblitem")]
		private Label _lblitem;
		[AccessedThroughProperty("Label14")]
		private Label _Label14;
		[AccessedThroughProperty("Label13")]
		private Label _Label13;
		[AccessedThroughProperty("Label12")]
		private Label _Label12;
		[AccessedThroughProperty("Label11")]
		private Label _Label11;
		[AccessedThroughProperty("Label8")]
		private Label _Label8;
		[AccessedThroughProperty("Label16")]
		private Label _Label16;
		[AccessedThroughProperty("Button2")]
		private Button _Button2;
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		[AccessedThroughProperty("cbosatuan")]
		private ComboBoxEdit _cbosatuan;
		[AccessedThroughProperty("Panel3")]
		private Panel _Panel3;
		[AccessedThroughProperty("Panel4")]
		private Panel _Panel4;
		[AccessedThroughProperty("Panel5")]
		private Panel _Panel5;
		[AccessedThroughProperty("Panel6")]
		private Panel _Panel6;
		[AccessedThroughProperty("LookUpEdit1")]
		private LookUpEdit _LookUpEdit1;
		[AccessedThroughProperty("Label24")]
		private Label _Label24;
		/// <summary>
		/// Tax of the line in the entry fields. It is set by hitungpajakdetail or restored from a
		/// double-clicked row, and isitabel writes it into the line's Pajak Detail column.
		/// </summary>
		private decimal pajak_detail;
		private decimal totalbayar;
		private decimal DPP;
		/// <summary>
		/// Account codes of the line in the entry fields. isitabel copies all three into columns 12
		/// to 14, and the double click restores them from a row.
		/// </summary>
		private string kodeakunpenjualan;
		private string kodeakunhpp;
		private string kodeakunpersediaan;
		/// <summary>
		/// Row buffer reused by data_record: each row's values overwrite its leading slots before a
		/// ListViewItem is built from it. The constructor sizes it to 101 slots and the detail
		/// query fills 19 of them.
		/// </summary>
		private string[] itemcool;
		/// <summary>
		/// Unit conversion values of the current line. isitabel writes konversi and hbkonversi into
		/// the zero-width columns 15 and 16, and the double click reads them back.
		/// </summary>
		private decimal konversi;
		private decimal hbkonversi;
		private decimal hjkonversi;
		public string ID;
		/// <summary>
		/// Plain wrapper for a designer control. The Synchronized setter locks the form instance
		/// while it assigns.
		/// </summary>
		internal virtual Panel Panel2
		{
			get
			{
				return this._Panel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel2 = value;
			}
		}
		/// <summary>
		/// Customer picker labelled Pelanggan. Its value and display member are both namapelanggan,
		/// so code elsewhere reads kodepelanggan with GetColumnValue instead of EditValue.
		/// </summary>
		internal virtual LookUpEdit lookupsupplier
		{
			get
			{
				return this._lookupsupplier;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lookupsupplier = value;
			}
		}
		/// <summary>
		/// Order number box, disabled in the designer, so only code sets its text. data_record, the
		/// history queries and the save all key on this text.
		/// </summary>
		internal virtual TextBox txtkodepo
		{
			get
			{
				return this._txtkodepo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtkodepo = value;
			}
		}
		internal virtual Label Label10
		{
			get
			{
				return this._Label10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label10 = value;
			}
		}
		internal virtual Label Label9
		{
			get
			{
				return this._Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label9 = value;
			}
		}
		/// <summary>
		/// The setter moves the TextChanged handler from the old control to the new one. The
		/// assignment in InitializeComponent is therefore what wires the event, and replacing the
		/// control keeps exactly one handler attached.
		/// </summary>
		internal virtual TextBox txttotal
		{
			get
			{
				return this._txttotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txttotal_TextChanged);
				if (this._txttotal != null)
				{
					this._txttotal.TextChanged -= value2;
				}
				this._txttotal = value;
				if (this._txttotal != null)
				{
					this._txttotal.TextChanged += value2;
				}
			}
		}
		/// <summary>
		/// Besides TextChanged, this wires KeyPress, where Enter commits the entry row into the
		/// ListView.
		/// </summary>
		internal virtual TextBox txtpotongan
		{
			get
			{
				return this._txtpotongan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtpotongan_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtpotongan_KeyPress);
				if (this._txtpotongan != null)
				{
					this._txtpotongan.TextChanged -= value2;
					this._txtpotongan.KeyPress -= value3;
				}
				this._txtpotongan = value;
				if (this._txtpotongan != null)
				{
					this._txtpotongan.TextChanged += value2;
					this._txtpotongan.KeyPress += value3;
				}
			}
		}
		internal virtual TextBox txtdiskon3
		{
			get
			{
				return this._txtdiskon3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtdiskon3_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtdiskon3_KeyPress);
				if (this._txtdiskon3 != null)
				{
					this._txtdiskon3.TextChanged -= value2;
					this._txtdiskon3.KeyPress -= value3;
				}
				this._txtdiskon3 = value;
				if (this._txtdiskon3 != null)
				{
					this._txtdiskon3.TextChanged += value2;
					this._txtdiskon3.KeyPress += value3;
				}
			}
		}
		internal virtual TextBox txtdiskon2
		{
			get
			{
				return this._txtdiskon2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtdiskon2_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtdiskon2_KeyPress);
				if (this._txtdiskon2 != null)
				{
					this._txtdiskon2.TextChanged -= value2;
					this._txtdiskon2.KeyPress -= value3;
				}
				this._txtdiskon2 = value;
				if (this._txtdiskon2 != null)
				{
					this._txtdiskon2.TextChanged += value2;
					this._txtdiskon2.KeyPress += value3;
				}
			}
		}
		/// <summary>
		/// The three discount boxes follow one pattern: Enter moves focus along from 1 to 2 to 3
		/// and then to the cut field, and TextChanged turns an empty box into 0 before calling
		/// hitungtotal.
		/// </summary>
		internal virtual TextBox txtdiskon1
		{
			get
			{
				return this._txtdiskon1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtdiskon1_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtdiskon1_KeyPress);
				if (this._txtdiskon1 != null)
				{
					this._txtdiskon1.TextChanged -= value2;
					this._txtdiskon1.KeyPress -= value3;
				}
				this._txtdiskon1 = value;
				if (this._txtdiskon1 != null)
				{
					this._txtdiskon1.TextChanged += value2;
					this._txtdiskon1.KeyPress += value3;
				}
			}
		}
		/// <summary>
		/// Enter on the quantity sends focus to txtharga, the next step of the entry chain.
		/// </summary>
		internal virtual TextBox txtqty
		{
			get
			{
				return this._txtqty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtqty_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtqty_KeyPress);
				if (this._txtqty != null)
				{
					this._txtqty.TextChanged -= value2;
					this._txtqty.KeyPress -= value3;
				}
				this._txtqty = value;
				if (this._txtqty != null)
				{
					this._txtqty.TextChanged += value2;
					this._txtqty.KeyPress += value3;
				}
			}
		}
		/// <summary>
		/// Three handlers are wired. Enter opens the filtered item list, each text change reloads
		/// units, price history and accounts, and Leave has an empty body.
		/// </summary>
		internal virtual TextBox txtnmbarang
		{
			get
			{
				return this._txtnmbarang;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				KeyPressEventHandler value2 = new KeyPressEventHandler(this.TextBox1_KeyPress);
				EventHandler value3 = new EventHandler(this.txtnmbarang_TextChanged);
				EventHandler value4 = new EventHandler(this.txtnmbarang_Leave);
				if (this._txtnmbarang != null)
				{
					this._txtnmbarang.KeyPress -= value2;
					this._txtnmbarang.TextChanged -= value3;
					this._txtnmbarang.Leave -= value4;
				}
				this._txtnmbarang = value;
				if (this._txtnmbarang != null)
				{
					this._txtnmbarang.KeyPress += value2;
					this._txtnmbarang.TextChanged += value3;
					this._txtnmbarang.Leave += value4;
				}
			}
		}
		internal virtual Label Label2
		{
			get
			{
				return this._Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label2 = value;
			}
		}
		/// <summary>
		/// Shows the price history that carihistoriharga loads.
		/// </summary>
		internal virtual DevExpress.XtraGrid.GridControl GridControl2
		{
			get
			{
				return this._GridControl2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._GridControl2 = value;
			}
		}
		internal virtual GridView GridView2
		{
			get
			{
				return this._GridView2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._GridView2 = value;
			}
		}
		internal virtual Label Label7
		{
			get
			{
				return this._Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label7 = value;
			}
		}
		internal virtual Label Label6
		{
			get
			{
				return this._Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label6 = value;
			}
		}
		internal virtual Label Label5
		{
			get
			{
				return this._Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label5 = value;
			}
		}
		internal virtual Label Label4
		{
			get
			{
				return this._Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label4 = value;
			}
		}
		internal virtual Label Label3
		{
			get
			{
				return this._Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label3 = value;
			}
		}
		internal virtual Panel Panel1
		{
			get
			{
				return this._Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel1 = value;
			}
		}
		internal virtual Label Label1
		{
			get
			{
				return this._Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label1 = value;
			}
		}
		/// <summary>
		/// lbltotal, lblpajak and lblsubtotal hold the order totals as text. Button1_Click parses
		/// each with Conversions.ToDecimal, so they must hold numbers the current culture can read.
		/// </summary>
		internal virtual DevExpress.XtraEditors.LabelControl lbltotal
		{
			get
			{
				return this._lbltotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lbltotal = value;
			}
		}
		internal virtual DevExpress.XtraEditors.LabelControl lblpajak
		{
			get
			{
				return this._lblpajak;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblpajak = value;
			}
		}
		internal virtual DevExpress.XtraEditors.LabelControl lblsubtotal
		{
			get
			{
				return this._lblsubtotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblsubtotal = value;
			}
		}
		internal virtual Label Label20
		{
			get
			{
				return this._Label20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label20 = value;
			}
		}
		/// <summary>
		/// Enter on the price moves focus to the unit combo.
		/// </summary>
		internal virtual TextBox txtharga
		{
			get
			{
				return this._txtharga;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtharga_TextChanged);
				KeyPressEventHandler value3 = new KeyPressEventHandler(this.txtharga_KeyPress);
				if (this._txtharga != null)
				{
					this._txtharga.TextChanged -= value2;
					this._txtharga.KeyPress -= value3;
				}
				this._txtharga = value;
				if (this._txtharga != null)
				{
					this._txtharga.TextChanged += value2;
					this._txtharga.KeyPress += value3;
				}
			}
		}
		internal virtual Label Label15
		{
			get
			{
				return this._Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label15 = value;
			}
		}
		/// <summary>
		/// A double click pulls a line back into the entry fields; the SelectedIndexChanged handler
		/// has an empty body.
		/// </summary>
		internal virtual ListView ListView1
		{
			get
			{
				return this._ListView1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.ListView1_SelectedIndexChanged_1);
				EventHandler value3 = new EventHandler(this.ListView1_DoubleClick);
				if (this._ListView1 != null)
				{
					this._ListView1.SelectedIndexChanged -= value2;
					this._ListView1.DoubleClick -= value3;
				}
				this._ListView1 = value;
				if (this._ListView1 != null)
				{
					this._ListView1.SelectedIndexChanged += value2;
					this._ListView1.DoubleClick += value3;
				}
			}
		}
		/// <summary>
		/// Extra cost box. Only TextChanged is wired, and Button1_Click parses its text as the
		/// header's biaya.
		/// </summary>
		internal virtual TextBox txtbiaya
		{
			get
			{
				return this._txtbiaya;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtbiaya_TextChanged);
				if (this._txtbiaya != null)
				{
					this._txtbiaya.TextChanged -= value2;
				}
				this._txtbiaya = value;
				if (this._txtbiaya != null)
				{
					this._txtbiaya.TextChanged += value2;
				}
			}
		}
		internal virtual Label Label19
		{
			get
			{
				return this._Label19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label19 = value;
			}
		}
		internal virtual Label Label18
		{
			get
			{
				return this._Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label18 = value;
			}
		}
		internal virtual Label Label17
		{
			get
			{
				return this._Label17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label17 = value;
			}
		}
		/// <summary>
		/// Shows the number of ListView lines, refreshed after each add and each double click.
		/// </summary>
		internal virtual Label lblitem
		{
			get
			{
				return this._lblitem;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblitem = value;
			}
		}
		internal virtual Label Label14
		{
			get
			{
				return this._Label14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label14 = value;
			}
		}
		internal virtual Label Label13
		{
			get
			{
				return this._Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label13 = value;
			}
		}
		internal virtual Label Label12
		{
			get
			{
				return this._Label12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label12 = value;
			}
		}
		internal virtual Label Label11
		{
			get
			{
				return this._Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label11 = value;
			}
		}
		internal virtual Label Label8
		{
			get
			{
				return this._Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label8 = value;
			}
		}
		internal virtual Label Label16
		{
			get
			{
				return this._Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label16 = value;
			}
		}
		/// <summary>
		/// Exit button; it asks for a Yes/No confirmation before closing.
		/// </summary>
		internal virtual Button Button2
		{
			get
			{
				return this._Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.Button2_Click);
				if (this._Button2 != null)
				{
					this._Button2.Click -= value2;
				}
				this._Button2 = value;
				if (this._Button2 != null)
				{
					this._Button2.Click += value2;
				}
			}
		}
		/// <summary>
		/// Save button, handled by Button1_Click.
		/// </summary>
		internal virtual Button Button1
		{
			get
			{
				return this._Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.Button1_Click);
				if (this._Button1 != null)
				{
					this._Button1.Click -= value2;
				}
				this._Button1 = value;
				if (this._Button1 != null)
				{
					this._Button1.Click += value2;
				}
			}
		}
		/// <summary>
		/// Both SelectedIndexChanged handlers are attached, so each selection change runs
		/// cbosatuan_SelectedIndexChanged and then cbosatuan_SelectedIndexChanged_1, in the order
		/// they were added. KeyPress handles Enter.
		/// </summary>
		internal virtual ComboBoxEdit cbosatuan
		{
			get
			{
				return this._cbosatuan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				KeyPressEventHandler value2 = new KeyPressEventHandler(this.cbosatuan_KeyPress);
				EventHandler value3 = new EventHandler(this.cbosatuan_SelectedIndexChanged);
				EventHandler value4 = new EventHandler(this.cbosatuan_SelectedIndexChanged_1);
				ComboBoxEdit cbosatuan = this._cbosatuan;
				if (cbosatuan != null)
				{
					cbosatuan.KeyPress -= value2;
					cbosatuan.SelectedIndexChanged -= value3;
					cbosatuan.SelectedIndexChanged -= value4;
				}
				this._cbosatuan = value;
				cbosatuan = this._cbosatuan;
				if (cbosatuan != null)
				{
					cbosatuan.KeyPress += value2;
					cbosatuan.SelectedIndexChanged += value3;
					cbosatuan.SelectedIndexChanged += value4;
				}
			}
		}
		internal virtual Panel Panel3
		{
			get
			{
				return this._Panel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel3 = value;
			}
		}
		internal virtual Panel Panel4
		{
			get
			{
				return this._Panel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel4 = value;
			}
		}
		internal virtual Panel Panel5
		{
			get
			{
				return this._Panel5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel5 = value;
			}
		}
		internal virtual Panel Panel6
		{
			get
			{
				return this._Panel6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel6 = value;
			}
		}
		/// <summary>
		/// Warehouse picker labelled Gudang. isilookupgudang fills it, and isitabel reads its
		/// kodelokasi into each new line.
		/// </summary>
		internal virtual LookUpEdit LookUpEdit1
		{
			get
			{
				return this._LookUpEdit1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._LookUpEdit1 = value;
			}
		}
		internal virtual Label Label24
		{
			get
			{
				return this._Label24;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label24 = value;
			}
		}
		/// <summary>
		/// Load is hooked before InitializeComponent builds the controls. list_view and the two
		/// lookup fills therefore run only when the form loads, after every control exists.
		/// </summary>
		public FEDITORDERPENJUALAN()
		{
			this.Load += new EventHandler(this.FEDITORDERPENJUALAN_Load);
			this.itemcool = new string[101];
			this.InitializeComponent();
		}
		/// <summary>
		/// Frees the designer container only on explicit disposal, then lets the base form release
		/// its controls.
		/// </summary>
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}
		/// <summary>
		/// Builds the layout: Panel1 is the title bar on top, Panel2 holds the save and exit
		/// buttons at the bottom, Panel3 on the left has the order number and customer, Panel5 is
		/// the entry row, Panel4 has totals and price history, and Panel6 fills the rest with the
		/// ListView. Panel6 is added to the form first, so in docking order it fills only the space
		/// the other panels leave. Assigning each control through its property also wires its event
		/// handlers.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(FEDITORDERPENJUALAN));
			this.Panel2 = new Panel();
			this.Button1 = new Button();
			this.Button2 = new Button();
			this.lookupsupplier = new LookUpEdit();
			this.txtkodepo = new TextBox();
			this.Label10 = new Label();
			this.Label9 = new Label();
			this.txttotal = new TextBox();
			this.txtpotongan = new TextBox();
			this.txtdiskon3 = new TextBox();
			this.txtdiskon2 = new TextBox();
			this.txtdiskon1 = new TextBox();
			this.txtqty = new TextBox();
			this.txtnmbarang = new TextBox();
			this.Label2 = new Label();
			this.GridControl2 = new DevExpress.XtraGrid.GridControl();
			this.GridView2 = new GridView();
			this.Label7 = new Label();
			this.Label6 = new Label();
			this.Label5 = new Label();
			this.Label4 = new Label();
			this.Label3 = new Label();
			this.Panel1 = new Panel();
			this.Label1 = new Label();
			this.lbltotal = new DevExpress.XtraEditors.LabelControl();
			this.lblpajak = new DevExpress.XtraEditors.LabelControl();
			this.lblsubtotal = new DevExpress.XtraEditors.LabelControl();
			this.Label20 = new Label();
			this.txtharga = new TextBox();
			this.Label15 = new Label();
			this.ListView1 = new ListView();
			this.txtbiaya = new TextBox();
			this.Label19 = new Label();
			this.Label18 = new Label();
			this.Label17 = new Label();
			this.lblitem = new Label();
			this.Label14 = new Label();
			this.Label13 = new Label();
			this.Label12 = new Label();
			this.Label11 = new Label();
			this.Label8 = new Label();
			this.Label16 = new Label();
			this.cbosatuan = new ComboBoxEdit();
			this.Panel3 = new Panel();
			this.Panel4 = new Panel();
			this.Panel5 = new Panel();
			this.LookUpEdit1 = new LookUpEdit();
			this.Label24 = new Label();
			this.Panel6 = new Panel();
			this.Panel2.SuspendLayout();
			((ISupportInitialize)this.lookupsupplier.Properties).BeginInit();
			((ISupportInitialize)this.GridControl2).BeginInit();
			((ISupportInitialize)this.GridView2).BeginInit();
			this.Panel1.SuspendLayout();
			((ISupportInitialize)this.cbosatuan.Properties).BeginInit();
			this.Panel3.SuspendLayout();
			this.Panel4.SuspendLayout();
			this.Panel5.SuspendLayout();
			((ISupportInitialize)this.LookUpEdit1.Properties).BeginInit();
			this.Panel6.SuspendLayout();
			base.SuspendLayout();
			this.Panel2.BackColor = Color.FromArgb(255, 192, 192);
			this.Panel2.Controls.Add(this.Button1);
			this.Panel2.Controls.Add(this.Button2);
			this.Panel2.Dock = DockStyle.Bottom;
			this.Panel2.Location = new Point(0, 650);
			this.Panel2.Margin = new Padding(2);
			this.Panel2.Name = "Panel2";
			this.Panel2.Size = new Size(1358, 71);
			this.Panel2.TabIndex = 211;
			this.Button1.Location = new Point(28, 15);
			this.Button1.Margin = new Padding(2);
			this.Button1.Name = "Button1";
			this.Button1.Size = new Size(87, 45);
			this.Button1.TabIndex = 212;
			this.Button1.Text = "SIMPAN";
			this.Button1.UseVisualStyleBackColor = true;
			this.Button2.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Button2.Location = new Point(1248, 15);
			this.Button2.Margin = new Padding(2);
			this.Button2.Name = "Button2";
			this.Button2.Size = new Size(87, 45);
			this.Button2.TabIndex = 213;
			this.Button2.Text = "KELUAR";
			this.Button2.UseVisualStyleBackColor = true;
			this.lookupsupplier.Location = new Point(122, 64);
			this.lookupsupplier.Margin = new Padding(2);
			this.lookupsupplier.Name = "lookupsupplier";
			this.lookupsupplier.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.lookupsupplier.Size = new Size(201, 22);
			this.lookupsupplier.TabIndex = 24;
			this.txtkodepo.BackColor = SystemColors.ActiveCaption;
			this.txtkodepo.Enabled = false;
			this.txtkodepo.Location = new Point(122, 31);
			this.txtkodepo.Margin = new Padding(2);
			this.txtkodepo.Name = "txtkodepo";
			this.txtkodepo.Size = new Size(201, 23);
			this.txtkodepo.TabIndex = 21;
			this.Label10.AutoSize = true;
			this.Label10.Location = new Point(11, 66);
			this.Label10.Margin = new Padding(2, 0, 2, 0);
			this.Label10.Name = "Label10";
			this.Label10.Size = new Size(71, 17);
			this.Label10.TabIndex = 21;
			this.Label10.Text = "Pelanggan";
			this.Label9.AutoSize = true;
			this.Label9.Location = new Point(11, 34);
			this.Label9.Margin = new Padding(2, 0, 2, 0);
			this.Label9.Name = "Label9";
			this.Label9.Size = new Size(51, 17);
			this.Label9.TabIndex = 3;
			this.Label9.Text = "No. SO";
			this.txttotal.Enabled = false;
			this.txttotal.Location = new Point(802, 30);
			this.txttotal.Margin = new Padding(2);
			this.txttotal.Name = "txttotal";
			this.txttotal.Size = new Size(99, 23);
			this.txttotal.TabIndex = 208;
			this.txttotal.Text = "0";
			this.txttotal.TextAlign = HorizontalAlignment.Right;
			this.txtpotongan.Location = new Point(698, 30);
			this.txtpotongan.Margin = new Padding(2);
			this.txtpotongan.Name = "txtpotongan";
			this.txtpotongan.Size = new Size(100, 23);
			this.txtpotongan.TabIndex = 207;
			this.txtpotongan.Text = "0";
			this.txtpotongan.TextAlign = HorizontalAlignment.Right;
			this.txtdiskon3.Location = new Point(637, 30);
			this.txtdiskon3.Margin = new Padding(2);
			this.txtdiskon3.Name = "txtdiskon3";
			this.txtdiskon3.Size = new Size(31, 23);
			this.txtdiskon3.TabIndex = 205;
			this.txtdiskon3.Text = "0";
			this.txtdiskon3.TextAlign = HorizontalAlignment.Right;
			this.txtdiskon2.Location = new Point(602, 30);
			this.txtdiskon2.Margin = new Padding(2);
			this.txtdiskon2.Name = "txtdiskon2";
			this.txtdiskon2.Size = new Size(31, 23);
			this.txtdiskon2.TabIndex = 203;
			this.txtdiskon2.Text = "0";
			this.txtdiskon2.TextAlign = HorizontalAlignment.Right;
			this.txtdiskon1.Location = new Point(566, 30);
			this.txtdiskon1.Margin = new Padding(2);
			this.txtdiskon1.Name = "txtdiskon1";
			this.txtdiskon1.Size = new Size(32, 23);
			this.txtdiskon1.TabIndex = 201;
			this.txtdiskon1.Text = "0";
			this.txtdiskon1.TextAlign = HorizontalAlignment.Right;
			this.txtqty.Location = new Point(296, 30);
			this.txtqty.Margin = new Padding(2);
			this.txtqty.Name = "txtqty";
			this.txtqty.Size = new Size(76, 23);
			this.txtqty.TabIndex = 195;
			this.txtqty.Text = "0";
			this.txtqty.TextAlign = HorizontalAlignment.Right;
			this.txtnmbarang.Location = new Point(37, 30);
			this.txtnmbarang.Margin = new Padding(2);
			this.txtnmbarang.Name = "txtnmbarang";
			this.txtnmbarang.Size = new Size(253, 23);
			this.txtnmbarang.TabIndex = 194;
			this.Label2.AutoSize = true;
			this.Label2.Location = new Point(40, 12);
			this.Label2.Margin = new Padding(2, 0, 2, 0);
			this.Label2.Name = "Label2";
			this.Label2.Size = new Size(51, 17);
			this.Label2.TabIndex = 197;
			this.Label2.Text = "Barang";
			this.GridControl2.EmbeddedNavigator.Margin = new Padding(2);
			this.GridControl2.Location = new Point(21, 2);
			this.GridControl2.MainView = this.GridView2;
			this.GridControl2.Margin = new Padding(2);
			this.GridControl2.Name = "GridControl2";
			this.GridControl2.Size = new Size(417, 115);
			this.GridControl2.TabIndex = 209;
			this.GridControl2.ViewCollection.AddRange(new BaseView[]
			{
				this.GridView2
			});
			this.GridView2.GridControl = this.GridControl2;
			this.GridView2.Name = "GridView2";
			this.GridView2.OptionsView.ShowGroupPanel = false;
			this.Label7.AutoSize = true;
			this.Label7.Location = new Point(799, 11);
			this.Label7.Margin = new Padding(2, 0, 2, 0);
			this.Label7.Name = "Label7";
			this.Label7.Size = new Size(38, 17);
			this.Label7.TabIndex = 206;
			this.Label7.Text = "Total";
			this.Label6.AutoSize = true;
			this.Label6.Location = new Point(709, 12);
			this.Label6.Margin = new Padding(2, 0, 2, 0);
			this.Label6.Name = "Label6";
			this.Label6.Size = new Size(68, 17);
			this.Label6.TabIndex = 204;
			this.Label6.Text = "Potongan";
			this.Label5.AutoSize = true;
			this.Label5.Location = new Point(566, 12);
			this.Label5.Margin = new Padding(2, 0, 2, 0);
			this.Label5.Name = "Label5";
			this.Label5.Size = new Size(49, 17);
			this.Label5.TabIndex = 202;
			this.Label5.Text = "Diskon";
			this.Label4.AutoSize = true;
			this.Label4.Location = new Point(497, 12);
			this.Label4.Margin = new Padding(2, 0, 2, 0);
			this.Label4.Name = "Label4";
			this.Label4.Size = new Size(51, 17);
			this.Label4.TabIndex = 200;
			this.Label4.Text = "Satuan";
			this.Label3.AutoSize = true;
			this.Label3.Location = new Point(300, 12);
			this.Label3.Margin = new Padding(2, 0, 2, 0);
			this.Label3.Name = "Label3";
			this.Label3.Size = new Size(31, 17);
			this.Label3.TabIndex = 199;
			this.Label3.Text = "Qty";
			this.Panel1.BackColor = Color.FromArgb(255, 192, 192);
			this.Panel1.Controls.Add(this.Label1);
			this.Panel1.Dock = DockStyle.Top;
			this.Panel1.Location = new Point(0, 0);
			this.Panel1.Margin = new Padding(2);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new Size(1358, 46);
			this.Panel1.TabIndex = 193;
			this.Label1.AutoSize = true;
			this.Label1.Font = new Font("Microsoft Sans Serif", 13.8f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label1.Location = new Point(3, 9);
			this.Label1.Margin = new Padding(2, 0, 2, 0);
			this.Label1.Name = "Label1";
			this.Label1.Size = new Size(260, 29);
			this.Label1.TabIndex = 2;
			this.Label1.Text = "ORDER PENJUALAN";
			this.lbltotal.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lbltotal.Appearance.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.lbltotal.Appearance.Options.UseFont = true;
			this.lbltotal.Appearance.Options.UseTextOptions = true;
			this.lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			this.lbltotal.Location = new Point(855, 81);
			this.lbltotal.Margin = new Padding(2, 3, 2, 3);
			this.lbltotal.Name = "lbltotal";
			this.lbltotal.Size = new Size(141, 24);
			this.lbltotal.TabIndex = 229;
			this.lbltotal.Text = "0";
			this.lblpajak.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lblpajak.Appearance.Options.UseTextOptions = true;
			this.lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lblpajak.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			this.lblpajak.Location = new Point(855, 57);
			this.lblpajak.Margin = new Padding(2, 3, 2, 3);
			this.lblpajak.Name = "lblpajak";
			this.lblpajak.Size = new Size(141, 24);
			this.lblpajak.TabIndex = 228;
			this.lblpajak.Text = "0";
			this.lblsubtotal.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lblsubtotal.Appearance.Options.UseTextOptions = true;
			this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			this.lblsubtotal.Location = new Point(855, 32);
			this.lblsubtotal.Margin = new Padding(2, 3, 2, 3);
			this.lblsubtotal.Name = "lblsubtotal";
			this.lblsubtotal.Size = new Size(141, 24);
			this.lblsubtotal.TabIndex = 227;
			this.lblsubtotal.Text = "0";
			this.Label20.AutoSize = true;
			this.Label20.Location = new Point(442, 7);
			this.Label20.Margin = new Padding(2, 0, 2, 0);
			this.Label20.Name = "Label20";
			this.Label20.Size = new Size(88, 17);
			this.Label20.TabIndex = 226;
			this.Label20.Text = "Banyak item:";
			this.txtharga.Location = new Point(376, 30);
			this.txtharga.Margin = new Padding(2);
			this.txtharga.Name = "txtharga";
			this.txtharga.Size = new Size(120, 23);
			this.txtharga.TabIndex = 196;
			this.txtharga.Text = "0";
			this.txtharga.TextAlign = HorizontalAlignment.Right;
			this.Label15.AutoSize = true;
			this.Label15.Location = new Point(380, 12);
			this.Label15.Margin = new Padding(2, 0, 2, 0);
			this.Label15.Name = "Label15";
			this.Label15.Size = new Size(44, 17);
			this.Label15.TabIndex = 225;
			this.Label15.Text = "Harga";
			this.ListView1.BackColor = Color.FromArgb(224, 224, 224);
			this.ListView1.Dock = DockStyle.Fill;
			this.ListView1.FullRowSelect = true;
			this.ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable;
			this.ListView1.Location = new Point(0, 0);
			this.ListView1.Margin = new Padding(2, 3, 2, 3);
			this.ListView1.Name = "ListView1";
			this.ListView1.Size = new Size(1019, 428);
			this.ListView1.TabIndex = 224;
			this.ListView1.UseCompatibleStateImageBehavior = false;
			this.txtbiaya.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.txtbiaya.Location = new Point(855, 7);
			this.txtbiaya.Margin = new Padding(2);
			this.txtbiaya.Name = "txtbiaya";
			this.txtbiaya.Size = new Size(141, 23);
			this.txtbiaya.TabIndex = 223;
			this.txtbiaya.Text = "0";
			this.txtbiaya.TextAlign = HorizontalAlignment.Right;
			this.Label19.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label19.AutoSize = true;
			this.Label19.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label19.Location = new Point(818, 84);
			this.Label19.Margin = new Padding(2, 0, 2, 0);
			this.Label19.Name = "Label19";
			this.Label19.Size = new Size(24, 24);
			this.Label19.TabIndex = 222;
			this.Label19.Text = "::";
			this.Label18.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label18.AutoSize = true;
			this.Label18.Location = new Point(818, 57);
			this.Label18.Margin = new Padding(2, 0, 2, 0);
			this.Label18.Name = "Label18";
			this.Label18.Size = new Size(18, 17);
			this.Label18.TabIndex = 221;
			this.Label18.Text = "::";
			this.Label17.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label17.AutoSize = true;
			this.Label17.Location = new Point(818, 33);
			this.Label17.Margin = new Padding(2, 0, 2, 0);
			this.Label17.Name = "Label17";
			this.Label17.Size = new Size(18, 17);
			this.Label17.TabIndex = 220;
			this.Label17.Text = "::";
			this.lblitem.AutoSize = true;
			this.lblitem.Location = new Point(550, 7);
			this.lblitem.Margin = new Padding(2, 0, 2, 0);
			this.lblitem.Name = "lblitem";
			this.lblitem.Size = new Size(16, 17);
			this.lblitem.TabIndex = 218;
			this.lblitem.Text = "0";
			this.lblitem.TextAlign = ContentAlignment.TopRight;
			this.Label14.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label14.AutoSize = true;
			this.Label14.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label14.Location = new Point(752, 84);
			this.Label14.Margin = new Padding(2, 0, 2, 0);
			this.Label14.Name = "Label14";
			this.Label14.Size = new Size(60, 24);
			this.Label14.TabIndex = 217;
			this.Label14.Text = "Total";
			this.Label13.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label13.AutoSize = true;
			this.Label13.Location = new Point(752, 57);
			this.Label13.Margin = new Padding(2, 0, 2, 0);
			this.Label13.Name = "Label13";
			this.Label13.Size = new Size(41, 17);
			this.Label13.TabIndex = 216;
			this.Label13.Text = "Pajak";
			this.Label12.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label12.AutoSize = true;
			this.Label12.Location = new Point(752, 32);
			this.Label12.Margin = new Padding(2, 0, 2, 0);
			this.Label12.Name = "Label12";
			this.Label12.Size = new Size(66, 17);
			this.Label12.TabIndex = 215;
			this.Label12.Text = "Sub Total";
			this.Label11.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label11.AutoSize = true;
			this.Label11.Location = new Point(752, 9);
			this.Label11.Margin = new Padding(2, 0, 2, 0);
			this.Label11.Name = "Label11";
			this.Label11.Size = new Size(40, 17);
			this.Label11.TabIndex = 214;
			this.Label11.Text = "Biaya";
			this.Label8.AutoSize = true;
			this.Label8.Location = new Point(672, 33);
			this.Label8.Margin = new Padding(2, 0, 2, 0);
			this.Label8.Name = "Label8";
			this.Label8.Size = new Size(22, 17);
			this.Label8.TabIndex = 210;
			this.Label8.Text = "%";
			this.Label16.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label16.AutoSize = true;
			this.Label16.Location = new Point(818, 9);
			this.Label16.Margin = new Padding(2, 0, 2, 0);
			this.Label16.Name = "Label16";
			this.Label16.Size = new Size(18, 17);
			this.Label16.TabIndex = 219;
			this.Label16.Text = "::";
			this.cbosatuan.EditValue = "";
			this.cbosatuan.Location = new Point(500, 32);
			this.cbosatuan.Margin = new Padding(2, 3, 2, 3);
			this.cbosatuan.Name = "cbosatuan";
			this.cbosatuan.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.cbosatuan.Size = new Size(61, 22);
			this.cbosatuan.TabIndex = 230;
			this.Panel3.Controls.Add(this.Label9);
			this.Panel3.Controls.Add(this.lookupsupplier);
			this.Panel3.Controls.Add(this.Label10);
			this.Panel3.Controls.Add(this.txtkodepo);
			this.Panel3.Dock = DockStyle.Left;
			this.Panel3.Location = new Point(0, 46);
			this.Panel3.Name = "Panel3";
			this.Panel3.Size = new Size(339, 604);
			this.Panel3.TabIndex = 231;
			this.Panel4.Controls.Add(this.Label11);
			this.Panel4.Controls.Add(this.Label16);
			this.Panel4.Controls.Add(this.Label12);
			this.Panel4.Controls.Add(this.Label13);
			this.Panel4.Controls.Add(this.Label14);
			this.Panel4.Controls.Add(this.Label17);
			this.Panel4.Controls.Add(this.Label18);
			this.Panel4.Controls.Add(this.Label19);
			this.Panel4.Controls.Add(this.txtbiaya);
			this.Panel4.Controls.Add(this.lblsubtotal);
			this.Panel4.Controls.Add(this.lblpajak);
			this.Panel4.Controls.Add(this.lbltotal);
			this.Panel4.Controls.Add(this.GridControl2);
			this.Panel4.Controls.Add(this.Label20);
			this.Panel4.Controls.Add(this.lblitem);
			this.Panel4.Dock = DockStyle.Bottom;
			this.Panel4.Location = new Point(339, 531);
			this.Panel4.Name = "Panel4";
			this.Panel4.Size = new Size(1019, 119);
			this.Panel4.TabIndex = 232;
			this.Panel5.Controls.Add(this.LookUpEdit1);
			this.Panel5.Controls.Add(this.Label24);
			this.Panel5.Controls.Add(this.Label2);
			this.Panel5.Controls.Add(this.Label8);
			this.Panel5.Controls.Add(this.Label15);
			this.Panel5.Controls.Add(this.cbosatuan);
			this.Panel5.Controls.Add(this.txtharga);
			this.Panel5.Controls.Add(this.Label3);
			this.Panel5.Controls.Add(this.txttotal);
			this.Panel5.Controls.Add(this.Label4);
			this.Panel5.Controls.Add(this.txtpotongan);
			this.Panel5.Controls.Add(this.Label5);
			this.Panel5.Controls.Add(this.txtdiskon3);
			this.Panel5.Controls.Add(this.Label6);
			this.Panel5.Controls.Add(this.txtdiskon2);
			this.Panel5.Controls.Add(this.Label7);
			this.Panel5.Controls.Add(this.txtdiskon1);
			this.Panel5.Controls.Add(this.txtnmbarang);
			this.Panel5.Controls.Add(this.txtqty);
			this.Panel5.Dock = DockStyle.Top;
			this.Panel5.Location = new Point(339, 46);
			this.Panel5.Name = "Panel5";
			this.Panel5.Size = new Size(1019, 57);
			this.Panel5.TabIndex = 233;
			this.LookUpEdit1.Location = new Point(905, 29);
			this.LookUpEdit1.Name = "LookUpEdit1";
			this.LookUpEdit1.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.LookUpEdit1.Size = new Size(110, 22);
			this.LookUpEdit1.TabIndex = 232;
			this.Label24.AutoSize = true;
			this.Label24.Location = new Point(902, 9);
			this.Label24.Margin = new Padding(2, 0, 2, 0);
			this.Label24.Name = "Label24";
			this.Label24.Size = new Size(56, 17);
			this.Label24.TabIndex = 231;
			this.Label24.Text = "Gudang";
			this.Panel6.Controls.Add(this.ListView1);
			this.Panel6.Dock = DockStyle.Fill;
			this.Panel6.Location = new Point(339, 103);
			this.Panel6.Name = "Panel6";
			this.Panel6.Size = new Size(1019, 428);
			this.Panel6.TabIndex = 234;
			base.AutoScaleDimensions = new SizeF(7f, 16f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new Size(1358, 721);
			base.Controls.Add(this.Panel6);
			base.Controls.Add(this.Panel5);
			base.Controls.Add(this.Panel4);
			base.Controls.Add(this.Panel3);
			base.Controls.Add(this.Panel2);
			base.Controls.Add(this.Panel1);
			base.Icon = (Icon)componentResourceManager.GetObject("$this.Icon");
			base.Margin = new Padding(2, 3, 2, 3);
			base.Name = "FEDITORDERPENJUALAN";
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "EDIT ORDER PENJUALAN";
			this.Panel2.ResumeLayout(false);
			((ISupportInitialize)this.lookupsupplier.Properties).EndInit();
			((ISupportInitialize)this.GridControl2).EndInit();
			((ISupportInitialize)this.GridView2).EndInit();
			this.Panel1.ResumeLayout(false);
			this.Panel1.PerformLayout();
			((ISupportInitialize)this.cbosatuan.Properties).EndInit();
			this.Panel3.ResumeLayout(false);
			this.Panel3.PerformLayout();
			this.Panel4.ResumeLayout(false);
			this.Panel4.PerformLayout();
			this.Panel5.ResumeLayout(false);
			this.Panel5.PerformLayout();
			((ISupportInitialize)this.LookUpEdit1.Properties).EndInit();
			this.Panel6.ResumeLayout(false);
			base.ResumeLayout(false);
		}
		/// <summary>
		/// Reloads the ListView with the saved detail lines of the order whose code is in
		/// txtkodepo, sorted by item name, then recomputes the totals through hitungsub. The view
		/// returns 19 columns in the same order as the columns list_view creates, so each row maps
		/// onto the display one to one. A database error is shown in a message box and the list
		/// stays as far as it got; hitungsub runs either way.
		/// </summary>
		public void data_record()
		{
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi, id from vwdatarecordsodetail where kodeso = @kodeso order by namabarang", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
				// The reader is closed before Fill because the connection allows only one open
				// reader at a time, and Fill opens its own.
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
				Koneksi.ds = new DataSet();
				Koneksi.sqlReader.Close();
				Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdatarecordsodetail");
				// Clearing first makes each call replace the lines rather than append to them.
				this.ListView1.Items.Clear();
				// Count minus 1 is the inclusive upper bound. An empty result gives -1, the loop
				// does not run, and the list stays empty.
				int num = Koneksi.ds.Tables[0].Rows.Count - 1;
				for (int i = 0; i <= num; i = checked(i + 1))
				{
					int num2 = Koneksi.ds.Tables[0].Columns.Count - 1;
					// Copies every column of the row into itemcool as text; a DBNull becomes an
					// empty string through ToString.
					for (int j = 0; j <= num2; j = checked(j + 1))
					{
						this.itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
					}
					ListViewItem value = new ListViewItem(this.itemcool);
					this.ListView1.Items.Add(value);
				}
			}
			catch (Exception projectError)
			{
				ProjectData.SetProjectError(projectError);
				Exception ex = projectError;
				Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			this.hitungsub();
		}
		/// <summary>
		/// Builds the next order number. The literal SO, a two-digit year, a two-digit month and
		/// the last two characters of Form1's division caption make an eight-character prefix,
		/// followed by a six-digit sequence. The method reads every existing header with that
		/// prefix, sorted by its last six characters, keeps the last one read (the highest) and
		/// adds one. The result goes into txtkodepo.
		/// </summary>
		public void kodeotomatis()
		{
			string bulan = Strings.Format(DateAndTime.Now, "MM");
			string tahun = Strings.Format(DateAndTime.Now, "yy");
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.Parameters.Clear();
			// left(kodeso, 8) matches the prefix exactly, so the sequence starts again at 000001
			// for each month and each division.
			Koneksi.sqlCommand.CommandText = "Select * from trsoheader where left(kodeso, 8)= @prefix order by right(kodeso,6) asc";
			Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "SO" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				// Each Read overwrites the box, so after the loop it holds the code with the
				// highest sequence.
				while (Koneksi.sqlReader.Read())
				{
					this.txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodeso"]);
				}
				// Takes Val of the last six characters and adds one. For example, a last code
				// ending in 000041 gives 42; its length of 2 selects the branch that pads with
				// four zeros, producing 000042.
				this.txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkodepo.Text, 6)) + 1.0);
				// These branches left-pad the number to six digits according to its length. A
				// seven-digit result such as 1000000 matches no branch and stays as the bare
				// number.
				if (Strings.Len(this.txtkodepo.Text) == 1)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						"00000",
						this.txtkodepo.Text
					});
				}
				else if (Strings.Len(this.txtkodepo.Text) == 2)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						"0000",
						this.txtkodepo.Text
					});
				}
				else if (Strings.Len(this.txtkodepo.Text) == 3)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						"000",
						this.txtkodepo.Text
					});
				}
				else if (Strings.Len(this.txtkodepo.Text) == 4)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						"00",
						this.txtkodepo.Text
					});
				}
				else if (Strings.Len(this.txtkodepo.Text) == 5)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						"0",
						this.txtkodepo.Text
					});
				}
				else if (Strings.Len(this.txtkodepo.Text) == 6)
				{
					this.txtkodepo.Text = string.Concat(new string[]
					{
						"SO",
						tahun,
						bulan,
						Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
						this.txtkodepo.Text
					});
				}
			}
			else
			{
				// No code exists yet for this prefix, so the sequence starts at 000001.
				this.txtkodepo.Text = string.Concat(new string[]
				{
					"SO",
					tahun,
					bulan,
					Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2),
					"000001"
				});
			}
			// Closes the reader so the shared connection can run its next command.
			Koneksi.sqlReader.Close();
		}
		/// <summary>
		/// Loads active customers (dlt = '0'), sorted by code, into lookupsupplier and selects the
		/// first row. Value and display member are both the name column, which is also the column
		/// searched while typing; the customer code is read later with
		/// GetColumnValue("kodepelanggan"). A query error is shown in a message box.
		/// </summary>
		public void isilookupsupplier()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodepelanggan, namapelanggan, alamat, telp from mspelanggan where dlt = '0' order by kodepelanggan";
				using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					mySqlDataAdapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			LookUpEdit lookUpEdit = this.lookupsupplier;
			// Clearing the data source before reassigning it makes the editor drop its previous
			// binding and refresh.
			lookUpEdit.Properties.DataSource = null;
			lookUpEdit.Properties.DataSource = dataTable;
			lookUpEdit.Properties.ValueMember = dataTable.Columns[1].ColumnName;
			lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			lookUpEdit.Properties.AutoSearchColumnIndex = 1;
			lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			lookUpEdit.Properties.BestFit();
			// Closes any reader that earlier code left open on the shared connection.
			Koneksi.sqlReader.Close();
			// Index 0 selects the first customer, so GetColumnValue has a row to read when the
			// table has rows.
			this.lookupsupplier.ItemIndex = 0;
		}
		/// <summary>
		/// Creates the 19 ListView columns whose positions every other method relies on: 0 item
		/// code, 1 name, 2 qty, 3 unit, 4 unit price, 5 to 7 discounts, 8 cut, 9 line total, 10 PPN
		/// flag, 11 line tax, 12 to 14 account codes, 15 and 16 conversions, 17 location, 18 ID.
		/// Zero-width columns hold values without showing them. A second call would add a second
		/// set of columns, so it runs once, from Load.
		/// </summary>
		public void list_view()
		{
			this.ListView1.View = View.Details;
			this.ListView1.GridLines = true;
			this.ListView1.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Nama Barang", 200, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Qty", 80, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Satuan", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Potongan", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Total Harga", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("PPN", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Pajak Detail", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("KA Penjualan", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("KA HPP", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("KA Persediaan", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("konversi", 0, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("hbkonversi", 0, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Kode Lokasi", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("ID", 0, HorizontalAlignment.Left);
		}
		/// <summary>
		/// Filters the grid on the item list form by the text typed in txtnmbarang, matching either
		/// the item name or the barcode. Spaces become %, so the words must appear in order with
		/// anything between them: 'kopi susu' gives like '%kopi%susu%'. Single quotes are doubled
		/// so a quote in the text stays inside the filter's string literal.
		/// </summary>
		public void cari_barang()
		{
			string filterString = this.txtnmbarang.Text.Replace(" ", "%").Replace("'", "''");
			TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.GridView1.ActiveFilterString = "[NamaBarang] like '%" + filterString + "%' or [Barcode] like '%" + filterString + "%' ";
		}
		/// <summary>
		/// Sets pajak_detail to 10 percent of the line total when the shared PPN flag is Y, rounded
		/// to whole units by formatting with no decimals and parsing the text back; any other flag
		/// gives 0. For example, a total of 125000 gives 12500. txttotal must hold a number the
		/// current culture can parse.
		/// </summary>
		public void hitungpajakdetail()
		{
			if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
			{
				this.pajak_detail = Conversions.ToDecimal(Strings.FormatNumber(0.1 * Convert.ToDouble(Conversions.ToDecimal(this.txttotal.Text)), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault));
				return;
			}
			this.pajak_detail = 0m;
		}
		/// <summary>
		/// Appends the entry row as a new ListView line, in the column order list_view defines,
		/// after recomputing its tax. The item code comes from the shared Koneksi.kodebarang, the
		/// location code from the warehouse lookup's selected row, and the last column receives the
		/// order code from txtkodepo. It must run before bersihdetail, which wipes the fields it
		/// reads.
		/// </summary>
		public void isitabel()
		{
			this.hitungpajakdetail();
			ListViewItem listViewItem = new ListViewItem();
			listViewItem.Text = Koneksi.kodebarang;
			listViewItem.SubItems.Add(this.txtnmbarang.Text);
			listViewItem.SubItems.Add(this.txtqty.Text);
			listViewItem.SubItems.Add(this.cbosatuan.Text);
			listViewItem.SubItems.Add(this.txtharga.Text);
			listViewItem.SubItems.Add(this.txtdiskon1.Text);
			listViewItem.SubItems.Add(this.txtdiskon2.Text);
			listViewItem.SubItems.Add(this.txtdiskon3.Text);
			listViewItem.SubItems.Add(this.txtpotongan.Text);
			listViewItem.SubItems.Add(this.txttotal.Text);
			// The current shared PPN flag is stored on each line, so a later change to the flag
			// does not alter lines already added.
			listViewItem.SubItems.Add(Koneksi.PPN);
			listViewItem.SubItems.Add(Conversions.ToString(this.pajak_detail));
			listViewItem.SubItems.Add(this.kodeakunpenjualan);
			listViewItem.SubItems.Add(this.kodeakunhpp);
			listViewItem.SubItems.Add(this.kodeakunpersediaan);
			listViewItem.SubItems.Add(Conversions.ToString(this.konversi));
			listViewItem.SubItems.Add(Conversions.ToString(this.hbkonversi));
			listViewItem.SubItems.Add(this.LookUpEdit1.GetColumnValue("kodelokasi").ToString());
			listViewItem.SubItems.Add(this.txtkodepo.Text);
			this.ListView1.Items.Add(listViewItem);
		}
		/// <summary>
		/// Resets the entry row for the next line. Emptying txtnmbarang fires its TextChanged
		/// handler, which reruns isisatuan, carihistoriharga and isiakun for an empty item, and
		/// each 0 written to a discount box reruns hitungtotal. The unit choices are cleared, so
		/// the combo stays empty until an item is picked.
		/// </summary>
		public void bersihdetail()
		{
			Koneksi.kodebarang = "";
			this.txtnmbarang.Text = "";
			this.txtqty.Text = Conversions.ToString(0);
			this.cbosatuan.Properties.Items.Clear();
			this.txtharga.Text = Conversions.ToString(0);
			this.txtdiskon1.Text = Conversions.ToString(0);
			this.txtdiskon2.Text = Conversions.ToString(0);
			this.txtdiskon3.Text = Conversions.ToString(0);
			this.txtpotongan.Text = Conversions.ToString(0);
			this.txttotal.Text = Conversions.ToString(0);
		}
		private void ListView1_SelectedIndexChanged_1(object sender, EventArgs e)
		{
		}
		/// <summary>
		/// Shows in GridControl2 the date, unit and unit price of the three newest invoice lines
		/// for the chosen customer and the current item, newest first, with prices formatted as N2.
		/// It runs on every change of the item name, including when bersihdetail empties it. Errors
		/// show only the message text.
		/// </summary>
		public void carihistoriharga()
		{
			try
			{
				Koneksi.bukaDB();
				// The command is built on Koneksi.konek and kept local, so this query leaves the
				// shared sqlCommand untouched.
				MySqlCommand historyCommand = new MySqlCommand("select tanggalfaktur as tgl, satuan, hargasatuan from vwhistorihargasi where kodepelanggan = @kodepelanggan and kodebarang = @kodebarang order by tanggalfaktur desc limit 3", Koneksi.konek);
				historyCommand.Parameters.AddWithValue("@kodepelanggan", this.lookupsupplier.GetColumnValue("kodepelanggan").ToString());
				historyCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(historyCommand);
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				// Binding a new table makes the grid build its columns from that table, so the
				// hargasatuan column exists when its format is set on the next lines.
				this.GridControl2.DataSource = dataTable;
				this.GridView2.Columns["hargasatuan"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
				this.GridView2.Columns["hargasatuan"].DisplayFormat.FormatString = "N2";
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message, MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// On Enter, fills an empty unit with the first listed unit, then moves focus to the first
		/// discount box.
		/// </summary>
		private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				if (Operators.CompareString(this.cbosatuan.Text, "", false) == 0 && this.cbosatuan.Properties.Items.Count > 0)
				{
					this.cbosatuan.Text = Conversions.ToString(this.cbosatuan.Properties.Items[0]);
				}
				this.txtdiskon1.Focus();
			}
		}
		/// <summary>
		/// Enter in the item name sets the shared transaction marker to SO, applies the typed text
		/// as a filter on the item list form, and brings that form up with focus.
		/// </summary>
		private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				Koneksi.transaksi = "SO";
				this.cari_barang();
				TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.Show();
				TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.Focus();
			}
		}
		/// <summary>
		/// Closes the form only after the user answers Yes to the confirmation box.
		/// </summary>
		private void Button2_Click(object sender, EventArgs e)
		{
			if (Interaction.MsgBox("Yakin Ingin Keluar Dari SI?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
			{
				base.Close();
			}
		}
		/// <summary>
		/// Loads active locations into LookUpEdit1 and selects the first. Unlike the customer
		/// lookup, the value member is kodelokasi and the display member is lokasi, so EditValue
		/// holds the code; ListView1_DoubleClick relies on this when it sets EditValue to a line's
		/// stored location code.
		/// </summary>
		public void isilookupgudang()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where dlt = '0' order by kodelokasi";
				using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					mySqlDataAdapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			LookUpEdit lookUpEdit = this.LookUpEdit1;
			lookUpEdit.Properties.DataSource = null;
			lookUpEdit.Properties.DataSource = dataTable;
			lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
			lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			lookUpEdit.Properties.AutoSearchColumnIndex = 1;
			lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			lookUpEdit.Properties.BestFit();
			Koneksi.sqlReader.Close();
			this.LookUpEdit1.ItemIndex = 0;
		}
		/// <summary>
		/// Order matters here: the ListView columns must exist before any rows are added, and both
		/// lookups need a selected row before a line is added or the order saved.
		/// </summary>
		private void FEDITORDERPENJUALAN_Load(object sender, EventArgs e)
		{
			this.list_view();
			this.isilookupsupplier();
			this.isilookupgudang();
		}
		/// <summary>
		/// Enter on the cut field is the commit step of the entry chain. With no item name it sends
		/// focus back to the name box; otherwise it appends the line, clears the entry row, updates
		/// the line count and reruns hitungsub.
		/// </summary>
		private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				if (Operators.CompareString(this.txtnmbarang.Text, "", false) == 0)
				{
					this.txtnmbarang.Focus();
					return;
				}
				// isitabel reads the fields before bersihdetail wipes them, so these two calls
				// cannot be swapped.
				this.isitabel();
				this.bersihdetail();
				this.lblitem.Text = Conversions.ToString(this.ListView1.Items.Count);
				this.hitungsub();
			}
		}
		/// <summary>
		/// Moves the selected line back into the entry row for change and removes it from the list;
		/// Enter on the cut field adds it again. Decimal columns pass through ToDecimal and back to
		/// text, which normalises their format. The shared Koneksi.PPN flag is overwritten with the
		/// line's value, so it also applies to lines added afterwards.
		/// </summary>
		private void ListView1_DoubleClick(object sender, EventArgs e)
		{
			Koneksi.kodebarang = this.ListView1.SelectedItems[0].SubItems[0].Text;
			// Setting the name fires txtnmbarang_TextChanged, which reloads the unit list and
			// price history before the next line sets the unit text.
			this.txtnmbarang.Text = this.ListView1.SelectedItems[0].SubItems[1].Text;
			this.txtqty.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[2].Text));
			this.cbosatuan.Text = this.ListView1.SelectedItems[0].SubItems[3].Text;
			this.txtharga.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[4].Text));
			this.txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[5].Text));
			this.txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[6].Text));
			this.txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[7].Text));
			this.txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[8].Text));
			this.txttotal.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[9].Text));
			Koneksi.PPN = this.ListView1.SelectedItems[0].SubItems[10].Text;
			// This restored tax is replaced when the line is added again, because isitabel calls
			// hitungpajakdetail again.
			this.pajak_detail = Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[11].Text);
			this.kodeakunpenjualan = this.ListView1.SelectedItems[0].SubItems[12].Text;
			this.kodeakunhpp = this.ListView1.SelectedItems[0].SubItems[13].Text;
			this.kodeakunpersediaan = this.ListView1.SelectedItems[0].SubItems[14].Text;
			this.konversi = Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[15].Text);
			this.hbkonversi = Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[16].Text);
			// Selects the warehouse whose kodelokasi equals the line's stored code.
			this.LookUpEdit1.EditValue = this.ListView1.SelectedItems[0].SubItems[17].Text;
			// The line is removed before hitungsub runs, so the totals leave it out until it is
			// added again.
			this.ListView1.SelectedItems[0].Remove();
			this.lblitem.Text = Conversions.ToString(this.ListView1.Items.Count);
			this.hitungsub();
		}
		/// <summary>
		/// Writes one row to xyz for a newly saved order: user code and name from Form1, the order
		/// code, the status SIMPAN ORDER PENJUALAN- followed by the customer name, an edit count of
		/// 0 and the current time as yyyy-MM-dd HH:mm:ss. Errors show in a message box. The reader
		/// is closed at both ends so the shared connection is free.
		/// </summary>
		public void tambahtrhistori()
		{
			// Closes any reader still open on the shared connection, which accepts only one at a
			// time.
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodepo.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@status", "SIMPAN ORDER PENJUALAN-" + this.lookupsupplier.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
		}
		/// <summary>
		/// Logs an edit of an existing order: ambiledit reads the last edit count, the method adds
		/// one, then writes the new count with the status text and the current time. For example, a
		/// last count of 2 is written as 3, and an order with no history rows gets 1.
		/// </summary>
		public void edittrhistori()
		{
			this.ambiledit();
			// The checked increment throws instead of wrapping past int.MaxValue.
			Koneksi.editan = checked(Koneksi.editan + 1);
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodepo.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT ORDER PENJUALAN'" + this.lookupsupplier.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(new decimal(Koneksi.editan)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
		}
		/// <summary>
		/// Sets Koneksi.editan to the jumlahedit of this order code's newest xyz row by tanggal, or
		/// to 0 when no such row exists. It reuses the shared sqlCommand, so it sets the connection
		/// and command type and clears the parameters first.
		/// </summary>
		public void ambiledit()
		{
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.Parameters.Clear();
			// Reset before the query so an order with no history yields 0 rather than a value left
			// over from another order.
			Koneksi.editan = 0;
			Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodepo.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
				{
					Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
				}
			}
			Koneksi.sqlReader.Close();
		}
		/// <summary>
		/// Saves the order. If no header with this code exists, it inserts one with status ORDER
		/// and the creation time; otherwise it updates customer, cost and totals, sets dlt to '0'
		/// and records the edit time. In both paths, all detail rows for the code are deleted and
		/// every ListView line is inserted again inside one transaction, so the stored detail rows
		/// match the list. After the commit it logs to xyz, refreshes the order list form and
		/// closes. Any failure shows the exception and returns with the form still open.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			// checked makes the loop counters and other integer arithmetic in this method throw on
			// overflow.
			checked
			{
				Koneksi.bukaDB();
				Koneksi.sqlCommand = new MySqlCommand("Select * from trsoheader where kodeso = @kodeso", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				// HasRows tells whether a header with this code already exists, and that chooses
				// between insert and update.
				Koneksi.sqlReader.Read();
				if (!Koneksi.sqlReader.HasRows)
				{
					Koneksi.sqlReader.Close();
					try
					{
						// The header write runs before the transaction below begins, so a rollback
						// of the detail rows leaves the header as written.
						Koneksi.sqlCommand = new MySqlCommand("insert into trsoheader( kodeso, tanggalcreated, kodepelanggan, status, biaya, subtotal, pajak, total, tanggaledit) values(@kodeso, @tanggalcreated, @kodepelanggan, 'ORDER', @biaya, @subtotal, @pajak, @total, @tanggaledit)", Koneksi.sqlConnection);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", this.lookupsupplier.GetColumnValue("kodepelanggan").ToString());
						Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(this.txtbiaya.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToString(Conversions.ToDecimal(this.lblsubtotal.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToString(Conversions.ToDecimal(this.lblpajak.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(this.lbltotal.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						Exception ex2 = ex;
						Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						return;
					}
					Koneksi.sqlReader.Close();
					// The delete and the inserts share this transaction: a failure on any line
					// also rolls back the delete, which restores the rows as they were before this
					// save.
					var trans = Koneksi.sqlConnection.BeginTransaction();
					try
					{
						Koneksi.sqlCommand = new MySqlCommand("delete from trsodetail where kodeso = @kodeso", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex3)
					{
						ProjectData.SetProjectError(ex3);
						Exception ex4 = ex3;
						Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}
					Koneksi.sqlReader.Close();
					// Each ListView line becomes one row. Numeric columns go through ToDecimal, so
					// text the current culture cannot parse raises an error here and rolls the
					// transaction back. An empty list gives -1, no rows are inserted, and the
					// order is left with no detail rows.
					int num = this.ListView1.Items.Count - 1;
					for (int i = 0; i <= num; i++)
					{
						// Each command's reader must be closed before the next command runs on the
						// same connection.
						Koneksi.sqlReader.Close();
						try
						{
							// Columns 1 (name) and 18 (ID) are not stored. The row takes the order
							// code from txtkodepo and the other values from columns 0 and 2 to 17.
							Koneksi.sqlCommand = new MySqlCommand("insert into trsodetail(kodeso, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi) values(@kodeso, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi, @kodelokasi)", Koneksi.sqlConnection, trans);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", this.ListView1.Items[i].SubItems[0].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[2].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", this.ListView1.Items[i].SubItems[3].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[4].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[5].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[6].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[7].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[8].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[9].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", this.ListView1.Items[i].SubItems[10].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[11].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", this.ListView1.Items[i].SubItems[12].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", this.ListView1.Items[i].SubItems[13].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", this.ListView1.Items[i].SubItems[14].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[15].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@hbkonversi", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[16].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", this.ListView1.Items[i].SubItems[17].Text);
							Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
							Koneksi.sqlReader.Read();
						}
						catch (Exception ex5)
						{
							ProjectData.SetProjectError(ex5);
							Exception ex6 = ex5;
							Interaction.MsgBox(ex6.ToString(), MsgBoxStyle.OkOnly, null);
							ProjectData.ClearProjectError();
							Koneksi.sqlReader.Close();
							trans.Rollback();
							return;
						}
						Koneksi.sqlReader.Close();
					}
					// Logged only after the commit, as a new order with an edit count of 0.
					trans.Commit();
					this.tambahtrhistori();
					Koneksi.sqlReader.Close();
				}
				else
				{
					// Reads the current edit count; edittrhistori reads it again before logging.
					this.ambiledit();
					Koneksi.sqlReader.Close();
					try
					{
						// Sets dlt to '0', the value the lookups on this form treat as active.
						Koneksi.sqlCommand = new MySqlCommand("update trsoheader set kodepelanggan = @kodepelanggan, biaya = @biaya, subtotal = @subtotal, pajak = @pajak, total = @total, tanggaledit = @tanggaledit, dlt = '0' where kodeso = @kodeso", Koneksi.sqlConnection);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", this.lookupsupplier.GetColumnValue("kodepelanggan").ToString());
						Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(this.txtbiaya.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToString(Conversions.ToDecimal(this.lblsubtotal.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToString(Conversions.ToDecimal(this.lblpajak.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(this.lbltotal.Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex7)
					{
						ProjectData.SetProjectError(ex7);
						Exception ex8 = ex7;
						Interaction.MsgBox(ex8.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						return;
					}
					Koneksi.sqlReader.Close();
					var trans = Koneksi.sqlConnection.BeginTransaction();
					try
					{
						Koneksi.sqlCommand = new MySqlCommand("delete from trsodetail where kodeso = @kodeso", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex9)
					{
						ProjectData.SetProjectError(ex9);
						Exception ex10 = ex9;
						Interaction.MsgBox(ex10.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}
					Koneksi.sqlReader.Close();
					int num2 = this.ListView1.Items.Count - 1;
					for (int j = 0; j <= num2; j++)
					{
						Koneksi.sqlReader.Close();
						try
						{
							Koneksi.sqlCommand = new MySqlCommand("insert into trsodetail(kodeso, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi) values(@kodeso, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi, @kodelokasi)", Koneksi.sqlConnection, trans);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", this.txtkodepo.Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", this.ListView1.Items[j].SubItems[0].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[2].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", this.ListView1.Items[j].SubItems[3].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[4].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[5].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[6].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[7].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[8].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[9].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", this.ListView1.Items[j].SubItems[10].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[11].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", this.ListView1.Items[j].SubItems[12].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", this.ListView1.Items[j].SubItems[13].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", this.ListView1.Items[j].SubItems[14].Text);
							Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[15].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@hbkonversi", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[16].Text)));
							Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", this.ListView1.Items[j].SubItems[17].Text);
							Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
							Koneksi.sqlReader.Read();
						}
						catch (Exception ex11)
						{
							ProjectData.SetProjectError(ex11);
							Exception ex12 = ex11;
							Interaction.MsgBox(ex12.ToString(), MsgBoxStyle.OkOnly, null);
							ProjectData.ClearProjectError();
							Koneksi.sqlReader.Close();
							trans.Rollback();
							return;
						}
						Koneksi.sqlReader.Close();
					}
					Koneksi.sqlReader.Close();
					trans.Commit();
					// Logged after the commit, with the edit count raised by one.
					this.edittrhistori();
				}
				Koneksi.sqlReader.Close();
				// Reloads the order list form so it shows this save, then closes the editor.
				My.MyProject.Forms.FLISTORDERPENJUALAN.data_record();
				base.Close();
			}
		}
		/// <summary>
		/// Enter on the quantity moves focus to the price.
		/// </summary>
		private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtharga.Focus();
			}
		}
		/// <summary>
		/// An emptied box is set to 0, which fires this handler again with "0". hitungtotal
		/// therefore never sees an empty box, and it runs twice when the box was emptied.
		/// </summary>
		private void txtdiskon1_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.txtdiskon1.Text, "", false) == 0)
			{
				this.txtdiskon1.Text = Conversions.ToString(0);
			}
			this.hitungtotal();
		}
		/// <summary>
		/// Same zero-for-empty rule as the first discount box.
		/// </summary>
		private void txtdiskon2_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.txtdiskon2.Text, "", false) == 0)
			{
				this.txtdiskon2.Text = Conversions.ToString(0);
			}
			this.hitungtotal();
		}
		/// <summary>
		/// Same zero-for-empty rule as the first discount box.
		/// </summary>
		private void txtdiskon3_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.txtdiskon3.Text, "", false) == 0)
			{
				this.txtdiskon3.Text = Conversions.ToString(0);
			}
			this.hitungtotal();
		}
		/// <summary>
		/// Enter on the price moves focus to the unit combo.
		/// </summary>
		private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.cbosatuan.Focus();
			}
		}
		/// <summary>
		/// Runs on every keystroke in the item name and on every change made in code. Each run
		/// reloads the units, price history and account codes for Koneksi.kodebarang, so the
		/// history query goes to the database each time.
		/// </summary>
		private void txtnmbarang_TextChanged(object sender, EventArgs e)
		{
			this.isisatuan();
			this.carihistoriharga();
			this.isiakun();
		}
		/// <summary>
		/// Enter on the second discount moves focus to the third.
		/// </summary>
		private void txtdiskon2_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtdiskon3.Focus();
			}
		}
		/// <summary>
		/// Enter on the first discount moves focus to the second.
		/// </summary>
		private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtdiskon2.Focus();
			}
		}
		/// <summary>
		/// Enter on the third discount moves focus to the cut field, where the next Enter commits
		/// the line.
		/// </summary>
		private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtpotongan.Focus();
			}
		}
		private void txtnmbarang_Leave(object sender, EventArgs e)
		{
		}
	}
}
