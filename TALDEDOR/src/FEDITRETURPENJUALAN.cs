/*
 * A Windows Forms screen for entering and editing a sales return document, identified by the code
 * in txtkodepo. The Load handler fills the customer, account, credit invoice, salesperson and
 * warehouse lookups from MySQL. Detail lines are typed into the top editors, and the Enter key
 * moves through them in order. Enter on txtpotongan appends the line to ListView1, which is the
 * only in-memory store of lines; data_record fills it from the database, and double-clicking a row
 * takes it back out for editing. Button1 writes the header, replaces all detail rows inside one
 * transaction, logs to history, prints, refreshes the list form and closes. Every database step
 * goes through the static Koneksi command, reader and connection, so methods close
 * Koneksi.sqlReader before they run another command.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using TALDEDOR.My;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Views.Base;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR;

[DesignerGenerated]
public partial class FEDITRETURPENJUALAN : XtraForm
{
	/// <summary>
	/// Container for designer-created components; Dispose releases it when the form is disposed.
	/// </summary>
	private IContainer components;

	[AccessedThroughProperty("lbltotal")]
	private LabelControl _lbltotal;

	[AccessedThroughProperty("lblsubtotal")]
	private LabelControl _lblsubtotal;

	[AccessedThroughProperty("lblpajak")]
	private LabelControl _lblpajak;

	[AccessedThroughProperty("Panel2")]
	private Panel _Panel2;

	[AccessedThroughProperty("CheckBox1")]
	private CheckBox _CheckBox1;

	[AccessedThroughProperty("Label23")]
	private Label _Label23;

	[AccessedThroughProperty("LookUpEdit2")]
	private LookUpEdit _LookUpEdit2;

	[AccessedThroughProperty("LookUpEdit1")]
	private LookUpEdit _LookUpEdit1;

	[AccessedThroughProperty("Label22")]
	private Label _Label22;

	[AccessedThroughProperty("dttanggal")]
	private DateTimePicker _dttanggal;

	[AccessedThroughProperty("Label21")]
	private Label _Label21;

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

	[AccessedThroughProperty("Label2")]
	private Label _Label2;

	[AccessedThroughProperty("Panel1")]
	private Panel _Panel1;

	[AccessedThroughProperty("Label1")]
	private Label _Label1;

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

	[AccessedThroughProperty("Label16")]
	private Label _Label16;

	[AccessedThroughProperty("lblitem")]
	private Label _lblitem;

	[AccessedThroughProperty("Label14")]
	private Label _Label14;

	[AccessedThroughProperty("Label12")]
	private Label _Label12;

	[AccessedThroughProperty("Label11")]
	private Label _Label11;

	[AccessedThroughProperty("Button2")]
	private Button _Button2;

	[AccessedThroughProperty("Button1")]
	private Button _Button1;

	[AccessedThroughProperty("Label17")]
	private Label _Label17;

	[AccessedThroughProperty("Label8")]
	private Label _Label8;

	[AccessedThroughProperty("Label13")]
	private Label _Label13;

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

	[AccessedThroughProperty("LookUpEdit3")]
	private LookUpEdit _LookUpEdit3;

	[AccessedThroughProperty("Label24")]
	private Label _Label24;

	[AccessedThroughProperty("lookupsales")]
	private LookUpEdit _lookupsales;

	[AccessedThroughProperty("Label25")]
	private Label _Label25;

	/// <summary>
	/// Tax for the line being edited. hitungpajakdetail sets it when a line is added, and
	/// ListView1_DoubleClick restores it from a row; isitabel writes it into the "Pajak Detail"
	/// column.
	/// </summary>
	private decimal pajak_detail;

	private decimal totalbayar;

	/// <summary>
	/// Sales account code for the current line. isitabel copies this field and the two after it
	/// into ListView columns 12 to 14, and ListView1_DoubleClick reads them back, so a line keeps
	/// its own accounts while it is edited.
	/// </summary>
	private string kodeakunpenjualan;

	private string kodeakunhpp;

	private string kodeakunpersediaan;

	/// <summary>
	/// Expense account code read by isiakunheader from the setup row 'KODE AKUN BIAYA'. It stays
	/// null until that row is found; Button1_Click passes null as an empty string.
	/// </summary>
	private string KODEAKUNBIAYA;

	/// <summary>
	/// Filled from the setup row 'KODE AKUN RETUR' and saved as kodeakunretur, not as
	/// kodeakuntotal; kodeakuntotal comes from LookUpEdit2.
	/// </summary>
	private string KODEAKUNTOTAL;

	/// <summary>
	/// Tax account code read by isiakunheader from the setup row 'KODE AKUN PPN' and saved as
	/// kodeakunpajak.
	/// </summary>
	private string KODEAKUNPPN;

	/// <summary>
	/// Invoice code the return is deducted from. cekkodepi sets it just before saving: the kodesi
	/// of LookUpEdit1 when "Potong Faktur" is ticked, otherwise an empty string.
	/// </summary>
	private string kodepi;

	/// <summary>
	/// Unit conversion factor for the current line. It is carried in the zero-width "konversi"
	/// column and saved to trsrdetail.konversi.
	/// </summary>
	private decimal konversi;

	private decimal hjkonversi;

	private decimal hbkonversi;

	private decimal DPP;

	/// <summary>
	/// Row buffer reused by data_record. Each query column j is copied into slot j and the array
	/// becomes one ListViewItem. It has 101 slots, and the detail query returns 18 columns.
	/// </summary>
	private string[] itemcool;

	/// <summary>
	/// Total of the invoice picked in LookUpEdit1. Button1_Click refuses to save a "Potong Faktur"
	/// return whose total is larger than this.
	/// </summary>
	private decimal totalfaktur;

	private string ID;

	internal virtual LabelControl lbltotal
	{
		get
		{
			return _lbltotal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lbltotal = value;
		}
	}

	internal virtual LabelControl lblsubtotal
	{
		get
		{
			return _lblsubtotal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblsubtotal = value;
		}
	}

	internal virtual LabelControl lblpajak
	{
		get
		{
			return _lblpajak;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblpajak = value;
		}
	}

	internal virtual Panel Panel2
	{
		get
		{
			return _Panel2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Panel2 = value;
		}
	}

	/// <summary>
	/// Each event-wired property setter below follows the same pattern: detach the handler from the
	/// old control, store the new one, and attach the handler to it. Replacing a control therefore
	/// moves its events with it and never subscribes twice.
	/// </summary>
	internal virtual CheckBox CheckBox1
	{
		get
		{
			return _CheckBox1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = CheckBox1_CheckedChanged;
			CheckBox checkBox = _CheckBox1;
			if (checkBox != null)
			{
				checkBox.CheckedChanged -= value2;
			}
			_CheckBox1 = value;
			checkBox = _CheckBox1;
			if (checkBox != null)
			{
				checkBox.CheckedChanged += value2;
			}
		}
	}

	internal virtual Label Label23
	{
		get
		{
			return _Label23;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label23 = value;
		}
	}

	internal virtual LookUpEdit LookUpEdit2
	{
		get
		{
			return _LookUpEdit2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_LookUpEdit2 = value;
		}
	}

	internal virtual LookUpEdit LookUpEdit1
	{
		get
		{
			return _LookUpEdit1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = LookUpEdit1_EditValueChanged;
			LookUpEdit lookUpEdit = _LookUpEdit1;
			if (lookUpEdit != null)
			{
				lookUpEdit.EditValueChanged -= value2;
			}
			_LookUpEdit1 = value;
			lookUpEdit = _LookUpEdit1;
			if (lookUpEdit != null)
			{
				lookUpEdit.EditValueChanged += value2;
			}
		}
	}

	internal virtual Label Label22
	{
		get
		{
			return _Label22;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label22 = value;
		}
	}

	internal virtual DateTimePicker dttanggal
	{
		get
		{
			return _dttanggal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = dttanggal_Leave;
			DateTimePicker dateTimePicker = _dttanggal;
			if (dateTimePicker != null)
			{
				dateTimePicker.Leave -= value2;
			}
			_dttanggal = value;
			dateTimePicker = _dttanggal;
			if (dateTimePicker != null)
			{
				dateTimePicker.Leave += value2;
			}
		}
	}

	internal virtual Label Label21
	{
		get
		{
			return _Label21;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label21 = value;
		}
	}

	internal virtual LookUpEdit lookupsupplier
	{
		get
		{
			return _lookupsupplier;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = lookupsupplier_EditValueChanged;
			LookUpEdit lookUpEdit = _lookupsupplier;
			if (lookUpEdit != null)
			{
				lookUpEdit.EditValueChanged -= value2;
			}
			_lookupsupplier = value;
			lookUpEdit = _lookupsupplier;
			if (lookUpEdit != null)
			{
				lookUpEdit.EditValueChanged += value2;
			}
		}
	}

	internal virtual TextBox txtkodepo
	{
		get
		{
			return _txtkodepo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtkodepo = value;
		}
	}

	internal virtual Label Label10
	{
		get
		{
			return _Label10;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label10 = value;
		}
	}

	internal virtual Label Label9
	{
		get
		{
			return _Label9;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label9 = value;
		}
	}

	internal virtual TextBox txttotal
	{
		get
		{
			return _txttotal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txttotal_TextChanged;
			TextBox textBox = _txttotal;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txttotal = value;
			textBox = _txttotal;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtpotongan
	{
		get
		{
			return _txtpotongan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtpotongan_TextChanged;
			KeyPressEventHandler value3 = txtpotongan_KeyPress;
			TextBox textBox = _txtpotongan;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtpotongan = value;
			textBox = _txtpotongan;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual TextBox txtdiskon3
	{
		get
		{
			return _txtdiskon3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtdiskon3_TextChanged;
			KeyPressEventHandler value3 = txtdiskon3_KeyPress;
			TextBox textBox = _txtdiskon3;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtdiskon3 = value;
			textBox = _txtdiskon3;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual TextBox txtdiskon2
	{
		get
		{
			return _txtdiskon2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtdiskon2_TextChanged;
			KeyPressEventHandler value3 = txtdiskon2_KeyPress;
			TextBox textBox = _txtdiskon2;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtdiskon2 = value;
			textBox = _txtdiskon2;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual TextBox txtdiskon1
	{
		get
		{
			return _txtdiskon1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtdiskon1_TextChanged;
			KeyPressEventHandler value3 = txtdiskon1_KeyPress;
			TextBox textBox = _txtdiskon1;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtdiskon1 = value;
			textBox = _txtdiskon1;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual TextBox txtqty
	{
		get
		{
			return _txtqty;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtqty_TextChanged;
			KeyPressEventHandler value3 = txtqty_KeyPress;
			TextBox textBox = _txtqty;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtqty = value;
			textBox = _txtqty;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	/// <summary>
	/// The item name box is wired to handlers named TextBox1_TextChanged and TextBox1_KeyPress.
	/// Typing refreshes accounts and units, and Enter opens the item picker.
	/// </summary>
	internal virtual TextBox txtnmbarang
	{
		get
		{
			return _txtnmbarang;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = TextBox1_TextChanged;
			KeyPressEventHandler value3 = TextBox1_KeyPress;
			TextBox textBox = _txtnmbarang;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtnmbarang = value;
			textBox = _txtnmbarang;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual Label Label7
	{
		get
		{
			return _Label7;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label7 = value;
		}
	}

	internal virtual Label Label6
	{
		get
		{
			return _Label6;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label6 = value;
		}
	}

	internal virtual Label Label5
	{
		get
		{
			return _Label5;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label5 = value;
		}
	}

	internal virtual Label Label4
	{
		get
		{
			return _Label4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label4 = value;
		}
	}

	internal virtual Label Label3
	{
		get
		{
			return _Label3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label3 = value;
		}
	}

	internal virtual Label Label2
	{
		get
		{
			return _Label2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label2 = value;
		}
	}

	internal virtual Panel Panel1
	{
		get
		{
			return _Panel1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Panel1 = value;
		}
	}

	internal virtual Label Label1
	{
		get
		{
			return _Label1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label1 = value;
		}
	}

	internal virtual Label Label20
	{
		get
		{
			return _Label20;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label20 = value;
		}
	}

	internal virtual TextBox txtharga
	{
		get
		{
			return _txtharga;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtharga_TextChanged;
			KeyPressEventHandler value3 = txtharga_KeyPress;
			TextBox textBox = _txtharga;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
				textBox.KeyPress -= value3;
			}
			_txtharga = value;
			textBox = _txtharga;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
				textBox.KeyPress += value3;
			}
		}
	}

	internal virtual Label Label15
	{
		get
		{
			return _Label15;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label15 = value;
		}
	}

	/// <summary>
	/// ListView1 is both the display and the data store for detail lines. Button1_Click saves from
	/// it by column position, so list_view, isitabel, data_record and ListView1_DoubleClick must
	/// all keep the same column order.
	/// </summary>
	internal virtual ListView ListView1
	{
		get
		{
			return _ListView1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = ListView1_DoubleClick;
			EventHandler value3 = ListView1_SelectedIndexChanged;
			ListView listView = _ListView1;
			if (listView != null)
			{
				listView.DoubleClick -= value2;
				listView.SelectedIndexChanged -= value3;
			}
			_ListView1 = value;
			listView = _ListView1;
			if (listView != null)
			{
				listView.DoubleClick += value2;
				listView.SelectedIndexChanged += value3;
			}
		}
	}

	internal virtual TextBox txtbiaya
	{
		get
		{
			return _txtbiaya;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtbiaya_TextChanged;
			TextBox textBox = _txtbiaya;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtbiaya = value;
			textBox = _txtbiaya;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label19
	{
		get
		{
			return _Label19;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label19 = value;
		}
	}

	internal virtual Label Label18
	{
		get
		{
			return _Label18;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label18 = value;
		}
	}

	internal virtual Label Label16
	{
		get
		{
			return _Label16;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label16 = value;
		}
	}

	internal virtual Label lblitem
	{
		get
		{
			return _lblitem;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblitem = value;
		}
	}

	internal virtual Label Label14
	{
		get
		{
			return _Label14;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label14 = value;
		}
	}

	internal virtual Label Label12
	{
		get
		{
			return _Label12;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label12 = value;
		}
	}

	internal virtual Label Label11
	{
		get
		{
			return _Label11;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label11 = value;
		}
	}

	internal virtual Button Button2
	{
		get
		{
			return _Button2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = Button2_Click;
			Button button = _Button2;
			if (button != null)
			{
				button.Click -= value2;
			}
			_Button2 = value;
			button = _Button2;
			if (button != null)
			{
				button.Click += value2;
			}
		}
	}

	internal virtual Button Button1
	{
		get
		{
			return _Button1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = Button1_Click;
			Button button = _Button1;
			if (button != null)
			{
				button.Click -= value2;
			}
			_Button1 = value;
			button = _Button1;
			if (button != null)
			{
				button.Click += value2;
			}
		}
	}

	internal virtual Label Label17
	{
		get
		{
			return _Label17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label17 = value;
		}
	}

	internal virtual Label Label8
	{
		get
		{
			return _Label8;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label8 = value;
		}
	}

	internal virtual Label Label13
	{
		get
		{
			return _Label13;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label13 = value;
		}
	}

	/// <summary>
	/// The unit combo has three handlers. Enter moves to discount 1 and fills in the first unit
	/// when the box is empty.
	/// </summary>
	internal virtual ComboBoxEdit cbosatuan
	{
		get
		{
			return _cbosatuan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			KeyPressEventHandler value2 = cbosatuan_KeyPress;
			EventHandler value3 = cbosatuan_SelectedIndexChanged;
			EventHandler value4 = cbosatuan_TextChanged;
			ComboBoxEdit comboBoxEdit = _cbosatuan;
			if (comboBoxEdit != null)
			{
				comboBoxEdit.KeyPress -= value2;
				comboBoxEdit.SelectedIndexChanged -= value3;
				comboBoxEdit.TextChanged -= value4;
			}
			_cbosatuan = value;
			comboBoxEdit = _cbosatuan;
			if (comboBoxEdit != null)
			{
				comboBoxEdit.KeyPress += value2;
				comboBoxEdit.SelectedIndexChanged += value3;
				comboBoxEdit.TextChanged += value4;
			}
		}
	}

	internal virtual Panel Panel3
	{
		get
		{
			return _Panel3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Panel3 = value;
		}
	}

	internal virtual Panel Panel4
	{
		get
		{
			return _Panel4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			PaintEventHandler value2 = Panel4_Paint;
			Panel panel = _Panel4;
			if (panel != null)
			{
				panel.Paint -= value2;
			}
			_Panel4 = value;
			panel = _Panel4;
			if (panel != null)
			{
				panel.Paint += value2;
			}
		}
	}

	internal virtual Panel Panel5
	{
		get
		{
			return _Panel5;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Panel5 = value;
		}
	}

	internal virtual Panel Panel6
	{
		get
		{
			return _Panel6;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Panel6 = value;
		}
	}

	internal virtual LookUpEdit LookUpEdit3
	{
		get
		{
			return _LookUpEdit3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_LookUpEdit3 = value;
		}
	}

	internal virtual Label Label24
	{
		get
		{
			return _Label24;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label24 = value;
		}
	}

	internal virtual LookUpEdit lookupsales
	{
		get
		{
			return _lookupsales;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lookupsales = value;
		}
	}

	internal virtual Label Label25
	{
		get
		{
			return _Label25;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label25 = value;
		}
	}

	/// <summary>
	/// Load is subscribed before InitializeComponent, so the lookups are filled only when the form
	/// is first shown. itemcool is allocated here because data_record writes into it without
	/// checking.
	/// </summary>
	public FEDITRETURPENJUALAN()
	{
		Load += FEDITRETURPENJUALAN_Load;
		itemcool = new string[101];
		InitializeComponent();
	}

	/// <summary>
	/// Standard WinForms disposal: the designer container is released only on an explicit dispose,
	/// then the base form cleans up its controls.
	/// </summary>
	[DebuggerNonUserCode]
	protected override void Dispose(bool disposing)
	{
		if (disposing && components != null)
		{
			components.Dispose();
		}
		base.Dispose(disposing);
	}

	/// <summary>
	/// Builds the designer layout. Panel1 is the title bar at the top, Panel2 holds the save and
	/// exit buttons at the bottom, and Panel3 holds the header fields on the left. Panel4 holds the
	/// line editors, Panel5 the totals, and Panel6 fills the rest with ListView1. Dock order
	/// depends on the order the panels are added to the form.
	/// </summary>
	[DebuggerStepThrough]
	private void InitializeComponent()
	{
		ComponentResourceManager resources = new ComponentResourceManager(typeof(FEDITRETURPENJUALAN));
		this.lbltotal = new DevExpress.XtraEditors.LabelControl();
		this.lblsubtotal = new DevExpress.XtraEditors.LabelControl();
		this.lblpajak = new DevExpress.XtraEditors.LabelControl();
		this.Panel2 = new System.Windows.Forms.Panel();
		this.Button1 = new System.Windows.Forms.Button();
		this.Button2 = new System.Windows.Forms.Button();
		this.CheckBox1 = new System.Windows.Forms.CheckBox();
		this.Label23 = new System.Windows.Forms.Label();
		this.LookUpEdit2 = new DevExpress.XtraEditors.LookUpEdit();
		this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
		this.Label22 = new System.Windows.Forms.Label();
		this.dttanggal = new System.Windows.Forms.DateTimePicker();
		this.Label21 = new System.Windows.Forms.Label();
		this.lookupsupplier = new DevExpress.XtraEditors.LookUpEdit();
		this.txtkodepo = new System.Windows.Forms.TextBox();
		this.Label10 = new System.Windows.Forms.Label();
		this.Label9 = new System.Windows.Forms.Label();
		this.txttotal = new System.Windows.Forms.TextBox();
		this.txtpotongan = new System.Windows.Forms.TextBox();
		this.txtdiskon3 = new System.Windows.Forms.TextBox();
		this.txtdiskon2 = new System.Windows.Forms.TextBox();
		this.txtdiskon1 = new System.Windows.Forms.TextBox();
		this.txtqty = new System.Windows.Forms.TextBox();
		this.txtnmbarang = new System.Windows.Forms.TextBox();
		this.Label7 = new System.Windows.Forms.Label();
		this.Label6 = new System.Windows.Forms.Label();
		this.Label5 = new System.Windows.Forms.Label();
		this.Label4 = new System.Windows.Forms.Label();
		this.Label3 = new System.Windows.Forms.Label();
		this.Label2 = new System.Windows.Forms.Label();
		this.Panel1 = new System.Windows.Forms.Panel();
		this.Label1 = new System.Windows.Forms.Label();
		this.Label20 = new System.Windows.Forms.Label();
		this.txtharga = new System.Windows.Forms.TextBox();
		this.Label15 = new System.Windows.Forms.Label();
		this.ListView1 = new System.Windows.Forms.ListView();
		this.txtbiaya = new System.Windows.Forms.TextBox();
		this.Label19 = new System.Windows.Forms.Label();
		this.Label18 = new System.Windows.Forms.Label();
		this.Label16 = new System.Windows.Forms.Label();
		this.lblitem = new System.Windows.Forms.Label();
		this.Label14 = new System.Windows.Forms.Label();
		this.Label12 = new System.Windows.Forms.Label();
		this.Label11 = new System.Windows.Forms.Label();
		this.Label17 = new System.Windows.Forms.Label();
		this.Label8 = new System.Windows.Forms.Label();
		this.Label13 = new System.Windows.Forms.Label();
		this.cbosatuan = new DevExpress.XtraEditors.ComboBoxEdit();
		this.Panel3 = new System.Windows.Forms.Panel();
		this.lookupsales = new DevExpress.XtraEditors.LookUpEdit();
		this.Label25 = new System.Windows.Forms.Label();
		this.Panel4 = new System.Windows.Forms.Panel();
		this.LookUpEdit3 = new DevExpress.XtraEditors.LookUpEdit();
		this.Label24 = new System.Windows.Forms.Label();
		this.Panel5 = new System.Windows.Forms.Panel();
		this.Panel6 = new System.Windows.Forms.Panel();
		this.Panel2.SuspendLayout();
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit2.Properties).BeginInit();
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit1.Properties).BeginInit();
		((System.ComponentModel.ISupportInitialize)this.lookupsupplier.Properties).BeginInit();
		this.Panel1.SuspendLayout();
		((System.ComponentModel.ISupportInitialize)this.cbosatuan.Properties).BeginInit();
		this.Panel3.SuspendLayout();
		((System.ComponentModel.ISupportInitialize)this.lookupsales.Properties).BeginInit();
		this.Panel4.SuspendLayout();
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit3.Properties).BeginInit();
		this.Panel5.SuspendLayout();
		this.Panel6.SuspendLayout();
		base.SuspendLayout();
		this.lbltotal.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.lbltotal.Appearance.Font = new System.Drawing.Font("Tahoma", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
		this.lbltotal.Appearance.Options.UseFont = true;
		this.lbltotal.Appearance.Options.UseTextOptions = true;
		this.lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
		this.lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
		this.lbltotal.Location = new System.Drawing.Point(866, 83);
		this.lbltotal.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.lbltotal.Name = "lbltotal";
		this.lbltotal.Size = new System.Drawing.Size(154, 26);
		this.lbltotal.TabIndex = 223;
		this.lbltotal.Text = "0";
		this.lblsubtotal.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.lblsubtotal.Appearance.Options.UseTextOptions = true;
		this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
		this.lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
		this.lblsubtotal.Location = new System.Drawing.Point(860, 26);
		this.lblsubtotal.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.lblsubtotal.Name = "lblsubtotal";
		this.lblsubtotal.Size = new System.Drawing.Size(160, 26);
		this.lblsubtotal.TabIndex = 221;
		this.lblsubtotal.Text = "0";
		this.lblpajak.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.lblpajak.Appearance.Options.UseTextOptions = true;
		this.lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
		this.lblpajak.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
		this.lblpajak.Location = new System.Drawing.Point(860, 53);
		this.lblpajak.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.lblpajak.Name = "lblpajak";
		this.lblpajak.Size = new System.Drawing.Size(160, 26);
		this.lblpajak.TabIndex = 222;
		this.lblpajak.Text = "0";
		this.Panel2.BackColor = System.Drawing.Color.FromArgb(255, 192, 192);
		this.Panel2.Controls.Add(this.Button1);
		this.Panel2.Controls.Add(this.Button2);
		this.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
		this.Panel2.Location = new System.Drawing.Point(0, 654);
		this.Panel2.Margin = new System.Windows.Forms.Padding(2);
		this.Panel2.Name = "Panel2";
		this.Panel2.Size = new System.Drawing.Size(1358, 67);
		this.Panel2.TabIndex = 205;
		this.Button1.Location = new System.Drawing.Point(25, 9);
		this.Button1.Margin = new System.Windows.Forms.Padding(2);
		this.Button1.Name = "Button1";
		this.Button1.Size = new System.Drawing.Size(87, 47);
		this.Button1.TabIndex = 206;
		this.Button1.Text = "SIMPAN";
		this.Button1.UseVisualStyleBackColor = true;
		this.Button2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Button2.Location = new System.Drawing.Point(1260, 9);
		this.Button2.Margin = new System.Windows.Forms.Padding(2);
		this.Button2.Name = "Button2";
		this.Button2.Size = new System.Drawing.Size(87, 47);
		this.Button2.TabIndex = 207;
		this.Button2.Text = "KELUAR";
		this.Button2.UseVisualStyleBackColor = true;
		this.CheckBox1.AutoSize = true;
		this.CheckBox1.Location = new System.Drawing.Point(20, 188);
		this.CheckBox1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.CheckBox1.Name = "CheckBox1";
		this.CheckBox1.Size = new System.Drawing.Size(118, 21);
		this.CheckBox1.TabIndex = 116;
		this.CheckBox1.Text = "Potong Faktur";
		this.CheckBox1.UseVisualStyleBackColor = true;
		this.Label23.AutoSize = true;
		this.Label23.Location = new System.Drawing.Point(16, 255);
		this.Label23.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label23.Name = "Label23";
		this.Label23.Size = new System.Drawing.Size(39, 17);
		this.Label23.TabIndex = 115;
		this.Label23.Text = "Akun";
		this.LookUpEdit2.Location = new System.Drawing.Point(107, 253);
		this.LookUpEdit2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.LookUpEdit2.Name = "LookUpEdit2";
		this.LookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.LookUpEdit2.Size = new System.Drawing.Size(173, 22);
		this.LookUpEdit2.TabIndex = 114;
		this.LookUpEdit1.Enabled = false;
		this.LookUpEdit1.Location = new System.Drawing.Point(107, 216);
		this.LookUpEdit1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.LookUpEdit1.Name = "LookUpEdit1";
		this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.LookUpEdit1.Size = new System.Drawing.Size(173, 22);
		this.LookUpEdit1.TabIndex = 113;
		this.Label22.AutoSize = true;
		this.Label22.Location = new System.Drawing.Point(17, 216);
		this.Label22.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label22.Name = "Label22";
		this.Label22.Size = new System.Drawing.Size(41, 17);
		this.Label22.TabIndex = 79;
		this.Label22.Text = "No SI";
		this.dttanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short;
		this.dttanggal.Location = new System.Drawing.Point(107, 126);
		this.dttanggal.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.dttanggal.Name = "dttanggal";
		this.dttanggal.Size = new System.Drawing.Size(173, 23);
		this.dttanggal.TabIndex = 78;
		this.Label21.AutoSize = true;
		this.Label21.Location = new System.Drawing.Point(11, 128);
		this.Label21.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label21.Name = "Label21";
		this.Label21.Size = new System.Drawing.Size(56, 17);
		this.Label21.TabIndex = 76;
		this.Label21.Text = "Tanggal";
		this.lookupsupplier.Location = new System.Drawing.Point(106, 61);
		this.lookupsupplier.Margin = new System.Windows.Forms.Padding(2);
		this.lookupsupplier.Name = "lookupsupplier";
		this.lookupsupplier.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
		this.lookupsupplier.Properties.Appearance.Options.UseFont = true;
		this.lookupsupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.lookupsupplier.Size = new System.Drawing.Size(174, 24);
		this.lookupsupplier.TabIndex = 24;
		this.txtkodepo.BackColor = System.Drawing.SystemColors.ActiveCaption;
		this.txtkodepo.Location = new System.Drawing.Point(106, 31);
		this.txtkodepo.Margin = new System.Windows.Forms.Padding(2);
		this.txtkodepo.Name = "txtkodepo";
		this.txtkodepo.Size = new System.Drawing.Size(174, 23);
		this.txtkodepo.TabIndex = 21;
		this.Label10.AutoSize = true;
		this.Label10.Location = new System.Drawing.Point(10, 61);
		this.Label10.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label10.Name = "Label10";
		this.Label10.Size = new System.Drawing.Size(71, 17);
		this.Label10.TabIndex = 21;
		this.Label10.Text = "Pelanggan";
		this.Label9.AutoSize = true;
		this.Label9.Location = new System.Drawing.Point(10, 31);
		this.Label9.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label9.Name = "Label9";
		this.Label9.Size = new System.Drawing.Size(50, 17);
		this.Label9.TabIndex = 3;
		this.Label9.Text = "No. SR";
		this.txttotal.Enabled = false;
		this.txttotal.Location = new System.Drawing.Point(790, 34);
		this.txttotal.Margin = new System.Windows.Forms.Padding(2);
		this.txttotal.Name = "txttotal";
		this.txttotal.Size = new System.Drawing.Size(115, 23);
		this.txttotal.TabIndex = 203;
		this.txttotal.Text = "0";
		this.txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtpotongan.Location = new System.Drawing.Point(695, 33);
		this.txtpotongan.Margin = new System.Windows.Forms.Padding(2);
		this.txtpotongan.Name = "txtpotongan";
		this.txtpotongan.Size = new System.Drawing.Size(91, 23);
		this.txtpotongan.TabIndex = 202;
		this.txtpotongan.Text = "0";
		this.txtpotongan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtdiskon3.Location = new System.Drawing.Point(636, 33);
		this.txtdiskon3.Margin = new System.Windows.Forms.Padding(2);
		this.txtdiskon3.Name = "txtdiskon3";
		this.txtdiskon3.Size = new System.Drawing.Size(29, 23);
		this.txtdiskon3.TabIndex = 200;
		this.txtdiskon3.Text = "0";
		this.txtdiskon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtdiskon2.Location = new System.Drawing.Point(600, 33);
		this.txtdiskon2.Margin = new System.Windows.Forms.Padding(2);
		this.txtdiskon2.Name = "txtdiskon2";
		this.txtdiskon2.Size = new System.Drawing.Size(32, 23);
		this.txtdiskon2.TabIndex = 198;
		this.txtdiskon2.Text = "0";
		this.txtdiskon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtdiskon1.Location = new System.Drawing.Point(563, 33);
		this.txtdiskon1.Margin = new System.Windows.Forms.Padding(2);
		this.txtdiskon1.Name = "txtdiskon1";
		this.txtdiskon1.Size = new System.Drawing.Size(36, 23);
		this.txtdiskon1.TabIndex = 196;
		this.txtdiskon1.Text = "0";
		this.txtdiskon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtqty.Location = new System.Drawing.Point(286, 33);
		this.txtqty.Margin = new System.Windows.Forms.Padding(2);
		this.txtqty.Name = "txtqty";
		this.txtqty.Size = new System.Drawing.Size(75, 23);
		this.txtqty.TabIndex = 190;
		this.txtqty.Text = "0";
		this.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.txtnmbarang.Location = new System.Drawing.Point(26, 33);
		this.txtnmbarang.Margin = new System.Windows.Forms.Padding(2);
		this.txtnmbarang.Name = "txtnmbarang";
		this.txtnmbarang.Size = new System.Drawing.Size(253, 23);
		this.txtnmbarang.TabIndex = 189;
		this.Label7.AutoSize = true;
		this.Label7.Location = new System.Drawing.Point(787, 14);
		this.Label7.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label7.Name = "Label7";
		this.Label7.Size = new System.Drawing.Size(38, 17);
		this.Label7.TabIndex = 201;
		this.Label7.Text = "Total";
		this.Label6.AutoSize = true;
		this.Label6.Location = new System.Drawing.Point(700, 13);
		this.Label6.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label6.Name = "Label6";
		this.Label6.Size = new System.Drawing.Size(68, 17);
		this.Label6.TabIndex = 199;
		this.Label6.Text = "Potongan";
		this.Label5.AutoSize = true;
		this.Label5.Location = new System.Drawing.Point(560, 14);
		this.Label5.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label5.Name = "Label5";
		this.Label5.Size = new System.Drawing.Size(49, 17);
		this.Label5.TabIndex = 197;
		this.Label5.Text = "Diskon";
		this.Label4.AutoSize = true;
		this.Label4.Location = new System.Drawing.Point(478, 14);
		this.Label4.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label4.Name = "Label4";
		this.Label4.Size = new System.Drawing.Size(51, 17);
		this.Label4.TabIndex = 195;
		this.Label4.Text = "Satuan";
		this.Label3.AutoSize = true;
		this.Label3.Location = new System.Drawing.Point(290, 15);
		this.Label3.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label3.Name = "Label3";
		this.Label3.Size = new System.Drawing.Size(31, 17);
		this.Label3.TabIndex = 194;
		this.Label3.Text = "Qty";
		this.Label2.AutoSize = true;
		this.Label2.Location = new System.Drawing.Point(29, 15);
		this.Label2.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label2.Name = "Label2";
		this.Label2.Size = new System.Drawing.Size(51, 17);
		this.Label2.TabIndex = 192;
		this.Label2.Text = "Barang";
		this.Panel1.BackColor = System.Drawing.Color.FromArgb(255, 192, 192);
		this.Panel1.Controls.Add(this.Label1);
		this.Panel1.Dock = System.Windows.Forms.DockStyle.Top;
		this.Panel1.Location = new System.Drawing.Point(0, 0);
		this.Panel1.Margin = new System.Windows.Forms.Padding(2);
		this.Panel1.Name = "Panel1";
		this.Panel1.Size = new System.Drawing.Size(1358, 39);
		this.Panel1.TabIndex = 188;
		this.Label1.AutoSize = true;
		this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
		this.Label1.Location = new System.Drawing.Point(8, 9);
		this.Label1.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label1.Name = "Label1";
		this.Label1.Size = new System.Drawing.Size(257, 29);
		this.Label1.TabIndex = 2;
		this.Label1.Text = "RETUR PENJUALAN";
		this.Label20.AutoSize = true;
		this.Label20.Location = new System.Drawing.Point(23, 26);
		this.Label20.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label20.Name = "Label20";
		this.Label20.Size = new System.Drawing.Size(88, 17);
		this.Label20.TabIndex = 220;
		this.Label20.Text = "Banyak item:";
		this.txtharga.Location = new System.Drawing.Point(365, 33);
		this.txtharga.Margin = new System.Windows.Forms.Padding(2);
		this.txtharga.Name = "txtharga";
		this.txtharga.Size = new System.Drawing.Size(112, 23);
		this.txtharga.TabIndex = 191;
		this.txtharga.Text = "0";
		this.txtharga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.Label15.AutoSize = true;
		this.Label15.Location = new System.Drawing.Point(362, 14);
		this.Label15.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label15.Name = "Label15";
		this.Label15.Size = new System.Drawing.Size(44, 17);
		this.Label15.TabIndex = 219;
		this.Label15.Text = "Harga";
		this.ListView1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
		this.ListView1.Dock = System.Windows.Forms.DockStyle.Fill;
		this.ListView1.FullRowSelect = true;
		this.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
		this.ListView1.Location = new System.Drawing.Point(0, 0);
		this.ListView1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.ListView1.Name = "ListView1";
		this.ListView1.Size = new System.Drawing.Size(1073, 433);
		this.ListView1.TabIndex = 218;
		this.ListView1.UseCompatibleStateImageBehavior = false;
		this.txtbiaya.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.txtbiaya.Location = new System.Drawing.Point(866, 2);
		this.txtbiaya.Margin = new System.Windows.Forms.Padding(2);
		this.txtbiaya.Name = "txtbiaya";
		this.txtbiaya.Size = new System.Drawing.Size(154, 23);
		this.txtbiaya.TabIndex = 217;
		this.txtbiaya.Text = "0";
		this.txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
		this.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label19.AutoSize = true;
		this.Label19.Font = new System.Drawing.Font("Tahoma", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
		this.Label19.Location = new System.Drawing.Point(838, 83);
		this.Label19.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label19.Name = "Label19";
		this.Label19.Size = new System.Drawing.Size(24, 24);
		this.Label19.TabIndex = 216;
		this.Label19.Text = "::";
		this.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label18.AutoSize = true;
		this.Label18.Location = new System.Drawing.Point(838, 58);
		this.Label18.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label18.Name = "Label18";
		this.Label18.Size = new System.Drawing.Size(18, 17);
		this.Label18.TabIndex = 215;
		this.Label18.Text = "::";
		this.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label16.AutoSize = true;
		this.Label16.Location = new System.Drawing.Point(838, 7);
		this.Label16.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label16.Name = "Label16";
		this.Label16.Size = new System.Drawing.Size(18, 17);
		this.Label16.TabIndex = 213;
		this.Label16.Text = "::";
		this.lblitem.AutoSize = true;
		this.lblitem.Location = new System.Drawing.Point(146, 26);
		this.lblitem.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.lblitem.Name = "lblitem";
		this.lblitem.Size = new System.Drawing.Size(16, 17);
		this.lblitem.TabIndex = 212;
		this.lblitem.Text = "0";
		this.lblitem.TextAlign = System.Drawing.ContentAlignment.TopRight;
		this.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label14.AutoSize = true;
		this.Label14.Font = new System.Drawing.Font("Tahoma", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
		this.Label14.Location = new System.Drawing.Point(775, 83);
		this.Label14.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label14.Name = "Label14";
		this.Label14.Size = new System.Drawing.Size(60, 24);
		this.Label14.TabIndex = 211;
		this.Label14.Text = "Total";
		this.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label12.AutoSize = true;
		this.Label12.Location = new System.Drawing.Point(775, 35);
		this.Label12.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label12.Name = "Label12";
		this.Label12.Size = new System.Drawing.Size(66, 17);
		this.Label12.TabIndex = 209;
		this.Label12.Text = "Sub Total";
		this.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label11.AutoSize = true;
		this.Label11.Location = new System.Drawing.Point(774, 7);
		this.Label11.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label11.Name = "Label11";
		this.Label11.Size = new System.Drawing.Size(40, 17);
		this.Label11.TabIndex = 208;
		this.Label11.Text = "Biaya";
		this.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label17.AutoSize = true;
		this.Label17.Location = new System.Drawing.Point(838, 35);
		this.Label17.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label17.Name = "Label17";
		this.Label17.Size = new System.Drawing.Size(18, 17);
		this.Label17.TabIndex = 214;
		this.Label17.Text = "::";
		this.Label8.AutoSize = true;
		this.Label8.Location = new System.Drawing.Point(669, 37);
		this.Label8.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label8.Name = "Label8";
		this.Label8.Size = new System.Drawing.Size(22, 17);
		this.Label8.TabIndex = 204;
		this.Label8.Text = "%";
		this.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
		this.Label13.AutoSize = true;
		this.Label13.Location = new System.Drawing.Point(775, 58);
		this.Label13.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label13.Name = "Label13";
		this.Label13.Size = new System.Drawing.Size(41, 17);
		this.Label13.TabIndex = 210;
		this.Label13.Text = "Pajak";
		this.cbosatuan.EditValue = "";
		this.cbosatuan.Location = new System.Drawing.Point(481, 34);
		this.cbosatuan.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		this.cbosatuan.Name = "cbosatuan";
		this.cbosatuan.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.cbosatuan.Size = new System.Drawing.Size(78, 22);
		this.cbosatuan.TabIndex = 224;
		this.Panel3.Controls.Add(this.lookupsales);
		this.Panel3.Controls.Add(this.Label25);
		this.Panel3.Controls.Add(this.Label9);
		this.Panel3.Controls.Add(this.CheckBox1);
		this.Panel3.Controls.Add(this.Label10);
		this.Panel3.Controls.Add(this.txtkodepo);
		this.Panel3.Controls.Add(this.Label23);
		this.Panel3.Controls.Add(this.lookupsupplier);
		this.Panel3.Controls.Add(this.Label21);
		this.Panel3.Controls.Add(this.LookUpEdit2);
		this.Panel3.Controls.Add(this.dttanggal);
		this.Panel3.Controls.Add(this.Label22);
		this.Panel3.Controls.Add(this.LookUpEdit1);
		this.Panel3.Dock = System.Windows.Forms.DockStyle.Left;
		this.Panel3.Location = new System.Drawing.Point(0, 39);
		this.Panel3.Name = "Panel3";
		this.Panel3.Size = new System.Drawing.Size(285, 615);
		this.Panel3.TabIndex = 225;
		this.lookupsales.Location = new System.Drawing.Point(106, 91);
		this.lookupsales.Margin = new System.Windows.Forms.Padding(2);
		this.lookupsales.Name = "lookupsales";
		this.lookupsales.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
		this.lookupsales.Properties.Appearance.Options.UseFont = true;
		this.lookupsales.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.lookupsales.Size = new System.Drawing.Size(174, 24);
		this.lookupsales.TabIndex = 228;
		this.Label25.AutoSize = true;
		this.Label25.Location = new System.Drawing.Point(11, 96);
		this.Label25.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label25.Name = "Label25";
		this.Label25.Size = new System.Drawing.Size(38, 17);
		this.Label25.TabIndex = 227;
		this.Label25.Text = "Sales";
		this.Panel4.Controls.Add(this.LookUpEdit3);
		this.Panel4.Controls.Add(this.Label24);
		this.Panel4.Controls.Add(this.Label2);
		this.Panel4.Controls.Add(this.Label15);
		this.Panel4.Controls.Add(this.txtharga);
		this.Panel4.Controls.Add(this.cbosatuan);
		this.Panel4.Controls.Add(this.Label3);
		this.Panel4.Controls.Add(this.txtnmbarang);
		this.Panel4.Controls.Add(this.txttotal);
		this.Panel4.Controls.Add(this.txtpotongan);
		this.Panel4.Controls.Add(this.txtqty);
		this.Panel4.Controls.Add(this.txtdiskon3);
		this.Panel4.Controls.Add(this.Label8);
		this.Panel4.Controls.Add(this.txtdiskon2);
		this.Panel4.Controls.Add(this.Label4);
		this.Panel4.Controls.Add(this.txtdiskon1);
		this.Panel4.Controls.Add(this.Label5);
		this.Panel4.Controls.Add(this.Label7);
		this.Panel4.Controls.Add(this.Label6);
		this.Panel4.Dock = System.Windows.Forms.DockStyle.Top;
		this.Panel4.Location = new System.Drawing.Point(285, 39);
		this.Panel4.Name = "Panel4";
		this.Panel4.Size = new System.Drawing.Size(1073, 66);
		this.Panel4.TabIndex = 226;
		this.LookUpEdit3.Location = new System.Drawing.Point(910, 34);
		this.LookUpEdit3.Name = "LookUpEdit3";
		this.LookUpEdit3.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]
		{
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
		});
		this.LookUpEdit3.Size = new System.Drawing.Size(110, 22);
		this.LookUpEdit3.TabIndex = 226;
		this.Label24.AutoSize = true;
		this.Label24.Location = new System.Drawing.Point(907, 14);
		this.Label24.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
		this.Label24.Name = "Label24";
		this.Label24.Size = new System.Drawing.Size(56, 17);
		this.Label24.TabIndex = 225;
		this.Label24.Text = "Gudang";
		this.Panel5.Controls.Add(this.txtbiaya);
		this.Panel5.Controls.Add(this.Label13);
		this.Panel5.Controls.Add(this.Label17);
		this.Panel5.Controls.Add(this.Label11);
		this.Panel5.Controls.Add(this.lbltotal);
		this.Panel5.Controls.Add(this.Label12);
		this.Panel5.Controls.Add(this.lblsubtotal);
		this.Panel5.Controls.Add(this.Label14);
		this.Panel5.Controls.Add(this.lblpajak);
		this.Panel5.Controls.Add(this.Label16);
		this.Panel5.Controls.Add(this.Label18);
		this.Panel5.Controls.Add(this.Label19);
		this.Panel5.Controls.Add(this.Label20);
		this.Panel5.Controls.Add(this.lblitem);
		this.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom;
		this.Panel5.Location = new System.Drawing.Point(285, 538);
		this.Panel5.Name = "Panel5";
		this.Panel5.Size = new System.Drawing.Size(1073, 116);
		this.Panel5.TabIndex = 227;
		this.Panel6.Controls.Add(this.ListView1);
		this.Panel6.Dock = System.Windows.Forms.DockStyle.Fill;
		this.Panel6.Location = new System.Drawing.Point(285, 105);
		this.Panel6.Name = "Panel6";
		this.Panel6.Size = new System.Drawing.Size(1073, 433);
		this.Panel6.TabIndex = 228;
		base.AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
		base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
		base.ClientSize = new System.Drawing.Size(1358, 721);
		base.Controls.Add(this.Panel6);
		base.Controls.Add(this.Panel5);
		base.Controls.Add(this.Panel4);
		base.Controls.Add(this.Panel3);
		base.Controls.Add(this.Panel2);
		base.Controls.Add(this.Panel1);
		base.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
		base.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
		base.Name = "FEDITRETURPENJUALAN";
		base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
		this.Text = "EDIT RETUR PENJUALAN";
		this.Panel2.ResumeLayout(false);
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit2.Properties).EndInit();
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit1.Properties).EndInit();
		((System.ComponentModel.ISupportInitialize)this.lookupsupplier.Properties).EndInit();
		this.Panel1.ResumeLayout(false);
		this.Panel1.PerformLayout();
		((System.ComponentModel.ISupportInitialize)this.cbosatuan.Properties).EndInit();
		this.Panel3.ResumeLayout(false);
		this.Panel3.PerformLayout();
		((System.ComponentModel.ISupportInitialize)this.lookupsales.Properties).EndInit();
		this.Panel4.ResumeLayout(false);
		this.Panel4.PerformLayout();
		((System.ComponentModel.ISupportInitialize)this.LookUpEdit3.Properties).EndInit();
		this.Panel5.ResumeLayout(false);
		this.Panel5.PerformLayout();
		this.Panel6.ResumeLayout(false);
		base.ResumeLayout(false);
	}

	/// <summary>
	/// Fills the warehouse lookup LookUpEdit3 with active locations (dlt = '0'), keyed by
	/// kodelokasi and showing lokasi. isitabel stores the selected kodelokasi with each new line.
	/// </summary>
	public void isilookupgudang()
	{
		DataTable dataTable = new DataTable();
		try
		{
			Koneksi.bukaDB();
			Koneksi.ds = new DataSet();
			Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where dlt = '0' order by kodelokasi";
			// The adapter opens and closes its own command, so the shared Koneksi.sqlCommand is
			// left untouched. The using block disposes the adapter even if Fill throws.
			using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
			{
				mySqlDataAdapter.Fill(dataTable);
			}
		}
		catch (Exception projectError)
		{
            // On a query error the message is shown and execution continues, so the lookup is then
            // bound to whatever the DataTable holds.
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		LookUpEdit lookUpEdit = LookUpEdit3;
		// The data source is cleared before it is reassigned, so the editor rebuilds its columns
		// from the new table rather than reusing the previous binding.
		lookUpEdit.Properties.DataSource = null;
		lookUpEdit.Properties.DataSource = dataTable;
		lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
		lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
		lookUpEdit.Properties.AutoSearchColumnIndex = 1;
		lookUpEdit.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
		lookUpEdit.Properties.BestFit();
		// Closes the shared reader that an earlier command may have left open, so later commands
		// on the same connection can run.
		Koneksi.sqlReader.Close();
		// Selects the first location, so a line added without touching the warehouse box still
		// carries a kodelokasi.
		LookUpEdit3.ItemIndex = 0;
	}

	/// <summary>
	/// Must run just before saving. It sets kodepi from LookUpEdit1's kodesi column only when
	/// "Potong Faktur" is checked; otherwise the header is saved with an empty kodesi.
	/// </summary>
	public void cekkodepi()
	{
		if (CheckBox1.Checked)
		{
			// Convert.ToString turns a null column value into an empty string, so an empty invoice
			// lookup gives "" rather than an exception.
			kodepi = Convert.ToString(LookUpEdit1.GetColumnValue("kodesi"));
		}
		else
		{
			kodepi = "";
		}
	}

	/// <summary>
	/// Loads the saved detail lines of the return in txtkodepo from vwdatarecordsrdetail into
	/// ListView1, sorted by item name, then recalculates totals through hitungsub. The caller sets
	/// txtkodepo first, because that text is the only filter.
	/// </summary>
	public void data_record()
	{
		try
		{
			Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi, id from vwdatarecordsrdetail where kodesr = @kodesr order by namabarang", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
			// The reader is opened and closed at once. Only the adapter's Fill, which runs the
			// same command again, supplies the rows.
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
			Koneksi.ds = new DataSet();
			Koneksi.sqlReader.Close();
			Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdatarecordsrdetail");
			ListView1.Items.Clear();
			// The loop bounds are inclusive: with 3 rows num is 2, so i takes 0, 1 and 2. With no
			// rows num is -1 and the loop is skipped, which leaves the list empty.
			int num = Koneksi.ds.Tables[0].Rows.Count - 1;
			for (int i = 0; i <= num; i++)
			{
				int num2 = Koneksi.ds.Tables[0].Columns.Count - 1;
				for (int j = 0; j <= num2; j++)
				{
					// Query column j goes to slot j. Columns 0 to 16 match the headers created by
					// list_view, and the id column lands in slot 17 with no header.
					itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
				}
				ListViewItem value = new ListViewItem(itemcool);
				ListView1.Items.Add(value);
			}
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		// Runs after the try block, so the totals are recalculated even when loading fails and the
		// list has just been cleared.
		hitungsub();
	}

	/// <summary>
	/// Builds the next return code as "SR" + two-digit year + two-digit month + last two characters
	/// of the division caption + a six-digit counter. Rows are read in ascending order of their
	/// last six characters, so the last one read holds the highest counter. That counter plus one
	/// is zero-padded to six digits.
	/// </summary>
	public void kodeotomatis()
	{
		string bulan = Strings.Format(DateAndTime.Now, "MM");
		string tahun = Strings.Format(DateAndTime.Now, "yy");
		Koneksi.bukaDB();
		Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
		Koneksi.sqlCommand.CommandType = CommandType.Text;
		Koneksi.sqlCommand.CommandText = "Select * from trsrheader where left(kodesr, 8)= @prefix order by right(kodesr, 6) asc";
		Koneksi.sqlCommand.Parameters.Clear();
		// The prefix is 8 characters, matching left(kodesr, 8) in the query, so each month and
		// division has its own counter.
		Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2));
		Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
		if (Koneksi.sqlReader.HasRows)
		{
			while (Koneksi.sqlReader.Read())
			{
				// Each Read overwrites the text box, so after the loop it holds the code of the
				// last, and highest, row.
				txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodesr"]);
			}
			// Val reads the last six characters as a number. For example, "000041" gives 41, and
			// adding 1 gives "42".
			txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1.0);
			if (Strings.Len(txtkodepo.Text) == 1)
			{
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "00000" + txtkodepo.Text;
			}
			else if (Strings.Len(txtkodepo.Text) == 2)
			{
				// A two-digit counter gets four zeros: "42" becomes "000042", appended to the
				// prefix. The branches above and below pad lengths 1 to 6 in the same way.
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "0000" + txtkodepo.Text;
			}
			else if (Strings.Len(txtkodepo.Text) == 3)
			{
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "000" + txtkodepo.Text;
			}
			else if (Strings.Len(txtkodepo.Text) == 4)
			{
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "00" + txtkodepo.Text;
			}
			else if (Strings.Len(txtkodepo.Text) == 5)
			{
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "0" + txtkodepo.Text;
			}
			else if (Strings.Len(txtkodepo.Text) == 6)
			{
				txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "" + txtkodepo.Text;
			}
		}
		else
		{
			// When the month and division have no returns yet, numbering starts at 000001.
			txtkodepo.Text = "SR" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "000001";
		}
		Koneksi.sqlReader.Close();
	}

	/// <summary>
	/// Fills LookUpEdit2 with active accounts. Button1_Click saves the chosen account's kodeakun as
	/// the header's kodeakuntotal.
	/// </summary>
	public void isilookupakun()
	{
		DataTable dataTable = new DataTable();
		try
		{
			Koneksi.bukaDB();
			Koneksi.ds = new DataSet();
			Koneksi.tabel = "select kodeakun, namaakun from msakun where left(kodeakun, 2) <> '  ' and dlt = '0' order by kodeakun";
			using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
			{
				mySqlDataAdapter.Fill(dataTable);
			}
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		LookUpEdit lookUpEdit = LookUpEdit2;
		lookUpEdit.Properties.DataSource = null;
		lookUpEdit.Properties.DataSource = dataTable;
		// Both the value and the display member are namaakun, so EditValue holds the account name.
		// That is why Button1_Click reads the code through GetColumnValue("kodeakun") instead of
		// using EditValue.
		lookUpEdit.Properties.ValueMember = dataTable.Columns[1].ColumnName;
		lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
		lookUpEdit.Properties.AutoSearchColumnIndex = 1;
		lookUpEdit.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
		lookUpEdit.Properties.BestFit();
		Koneksi.sqlReader.Close();
		// Pre-selects the first account, so the save step finds a kodeakun column value even if
		// the user never opens the list.
		LookUpEdit2.ItemIndex = 0;
	}

	/// <summary>
	/// Fills LookUpEdit1 with the selected customer's credit invoices (status 'KREDIT') from
	/// vwsiheader. It reads kodepelanggan from lookupsupplier, so the customer lookup must already
	/// be bound. lookupsupplier_EditValueChanged calls it again whenever the customer changes.
	/// </summary>
	public void isipihutang()
	{
		DataTable dataTable = new DataTable();
		try
		{
			Koneksi.bukaDB();
			Koneksi.ds = new DataSet();
			// format(total,0) returns the total as formatted text, not as a number.
			// LookUpEdit1_EditValueChanged therefore converts it back with PenjualanHelper.Angka
			// before comparing.
			Koneksi.tabel = "select kodesi, tanggalfaktur, format(total,0) as total from vwsiheader where status = 'KREDIT' and kodepelanggan = @kodepelanggan";
			// The customer code is read inside the try block, so a failure to read it is caught
			// and reported like a query error.
			string kodepelanggan = lookupsupplier.GetColumnValue("kodepelanggan").ToString();
			using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
			{
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodepelanggan", kodepelanggan);
				mySqlDataAdapter.Fill(dataTable);
			}
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		LookUpEdit lookUpEdit = LookUpEdit1;
		lookUpEdit.Properties.DataSource = null;
		lookUpEdit.Properties.DataSource = dataTable;
		// Both members are kodesi: the invoice code is both the stored value and the shown text,
		// and cekkodepi reads it from the kodesi column.
		lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
		lookUpEdit.Properties.DisplayMember = dataTable.Columns[0].ColumnName;
		lookUpEdit.Properties.AutoSearchColumnIndex = 1;
		lookUpEdit.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
		lookUpEdit.Properties.BestFit();
		Koneksi.sqlReader.Close();
		LookUpEdit1.ItemIndex = 0;
	}

	/// <summary>
	/// Fills the customer lookup (lookupsupplier) with active customers. The jalursales column is
	/// included because isisales filters salespeople by that route.
	/// </summary>
	public void isilookupsupplier()
	{
		DataTable dataTable = new DataTable();
		try
		{
			Koneksi.bukaDB();
			Koneksi.ds = new DataSet();
			Koneksi.tabel = "select kodepelanggan, namapelanggan, alamat, telp, jalursales from mspelanggan where dlt = '0' order by kodepelanggan";
			using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
			{
				mySqlDataAdapter.Fill(dataTable);
			}
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		LookUpEdit lookUpEdit = lookupsupplier;
		lookUpEdit.Properties.DataSource = null;
		lookUpEdit.Properties.DataSource = dataTable;
		lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
		lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
		lookUpEdit.Properties.AutoSearchColumnIndex = 1;
		lookUpEdit.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
		lookUpEdit.Properties.BestFit();
		Koneksi.sqlReader.Close();
		// Setting ItemIndex makes the first customer the default, so isipihutang and isisales have
		// a customer to read when Load calls them next.
		lookupsupplier.ItemIndex = 0;
	}

	/// <summary>
	/// Creates the 17 detail columns once; calling it again would add duplicates. The index of each
	/// column is the SubItems index used everywhere: 0 item code, 2 qty, 9 total, 10 PPN flag, 11
	/// tax, 12 to 14 accounts, 15 konversi (width 0, hidden) and 16 location.
	/// </summary>
	public void list_view()
	{
		ListView1.View = View.Details;
		ListView1.GridLines = true;
		ListView1.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("Nama Barang", 200, HorizontalAlignment.Left);
		ListView1.Columns.Add("Qty", 80, HorizontalAlignment.Right);
		ListView1.Columns.Add("Satuan", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
		ListView1.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
		ListView1.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
		ListView1.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
		ListView1.Columns.Add("Potongan", 100, HorizontalAlignment.Right);
		ListView1.Columns.Add("Total Harga", 100, HorizontalAlignment.Right);
		ListView1.Columns.Add("PPN", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("Pajak Detail", 100, HorizontalAlignment.Right);
		ListView1.Columns.Add("KA Penjualan", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("KA HPP", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("KA Persediaan", 100, HorizontalAlignment.Left);
		ListView1.Columns.Add("konversi", 0, HorizontalAlignment.Right);
		ListView1.Columns.Add("Lokasi", 100, HorizontalAlignment.Left);
	}

	/// <summary>
	/// Reads the three header account codes for the 'RETUR PENJUALAN' form from mssetupakun. It
	/// uses the shared Koneksi.sqlCommand, closing the reader first, so it needs a reader from an
	/// earlier call on an open connection. When several rows match, the last one read wins; when
	/// none match, the field keeps its earlier value.
	/// </summary>
	public void isiakunheader()
	{
		Koneksi.sqlReader.Close();
		Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
		Koneksi.sqlCommand.CommandType = CommandType.Text;
		Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN BIAYA'";
		Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
		if (Koneksi.sqlReader.HasRows)
		{
			while (Koneksi.sqlReader.Read())
			{
				KODEAKUNBIAYA = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
		}
		Koneksi.sqlReader.Close();
		Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
		Koneksi.sqlCommand.CommandType = CommandType.Text;
		Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN PPN'";
		Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
		if (Koneksi.sqlReader.HasRows)
		{
			while (Koneksi.sqlReader.Read())
			{
				KODEAKUNPPN = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
		}
		Koneksi.sqlReader.Close();
		Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
		Koneksi.sqlCommand.CommandType = CommandType.Text;
		Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN RETUR'";
		Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
		if (Koneksi.sqlReader.HasRows)
		{
			while (Koneksi.sqlReader.Read())
			{
				KODEAKUNTOTAL = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
		}
		Koneksi.sqlReader.Close();
	}

	/// <summary>
	/// Every keystroke in the item name refreshes the item's accounts and unit list. Setting the
	/// name from the picker or from a ListView row triggers the same refresh.
	/// </summary>
	private void TextBox1_TextChanged(object sender, EventArgs e)
	{
		isiakun();
		isisatuan();
	}

	/// <summary>
	/// Filters the item picker grid by name or barcode. Spaces become % wildcards, so "red cup"
	/// becomes like '%red%cup%' and matches words in that order with text in between. Single quotes
	/// are doubled so the filter string stays valid.
	/// </summary>
	public void cari_barang()
	{
		string value = txtnmbarang.Text.Replace(" ", "%").Replace("'", "''");
		MyProject.Forms.FLISTBARANGRETURJUAL.GridView1.ActiveFilterString = "[NamaBarang] like '%" + value + "%' or [Barcode] like '%" + value + "%' ";
	}

	/// <summary>
	/// Enter in the item name box tags the shared transaction type as "SR", narrows the picker with
	/// the current text, and brings it to the front. The picker is expected to fill in the chosen
	/// item.
	/// </summary>
	private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			Koneksi.transaksi = "SR";
			cari_barang();
			MyProject.Forms.FLISTBARANGRETURJUAL.Show();
			MyProject.Forms.FLISTBARANGRETURJUAL.Focus();
		}
	}

	/// <summary>
	/// Closes only after a Yes answer; lines entered but not yet saved are discarded.
	/// </summary>
	private void Button2_Click(object sender, EventArgs e)
	{
		if (Interaction.MsgBox("Yakin Ingin Keluar Dari SR?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
		{
			Close();
		}
	}

	/// <summary>
	/// An emptied discount box is reset to "0". That assignment raises this event again, so the
	/// outer call runs hitungtotal a second time with the same value.
	/// </summary>
	private void txtdiskon1_TextChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(txtdiskon1.Text, "", false) == 0)
		{
			txtdiskon1.Text = Conversions.ToString(0);
		}
		hitungtotal();
	}

	private void txtdiskon2_TextChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(txtdiskon2.Text, "", false) == 0)
		{
			txtdiskon2.Text = Conversions.ToString(0);
		}
		hitungtotal();
	}

	private void txtdiskon3_TextChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(txtdiskon3.Text, "", false) == 0)
		{
			txtdiskon3.Text = Conversions.ToString(0);
		}
		hitungtotal();
	}

	/// <summary>
	/// Computes the line tax from the line total in txttotal. When the shared Koneksi.PPN flag is
	/// "Y", the tax is 10% rounded to a whole number by FormatNumber with 0 decimals: a total of
	/// 12340 gives 1234. Any other flag gives 0.
	/// </summary>
	public void hitungpajakdetail()
	{
		if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
		{
			pajak_detail = Conversions.ToDecimal(Strings.FormatNumber(0.1 * (double)Conversions.ToDecimal(txttotal.Text), 0));
		}
		else
		{
			pajak_detail = 0m;
		}
	}

	/// <summary>
	/// Appends the editor values as one ListView row, in the column order set by list_view. The tax
	/// is computed first so the row gets the current pajak_detail. The location comes from
	/// LookUpEdit3's kodelokasi, and an 18th subitem holds the return code, which has no column.
	/// </summary>
	public void isitabel()
	{
		hitungpajakdetail();
		ListViewItem listViewItem = new ListViewItem();
		// The item code is taken from the shared Koneksi.kodebarang, not from an editor. It must
		// already be set, by the item picker or by ListView1_DoubleClick, before the line is
		// added.
		listViewItem.Text = Koneksi.kodebarang;
		listViewItem.SubItems.Add(txtnmbarang.Text);
		listViewItem.SubItems.Add(txtqty.Text);
		listViewItem.SubItems.Add(cbosatuan.Text);
		listViewItem.SubItems.Add(txtharga.Text);
		listViewItem.SubItems.Add(txtdiskon1.Text);
		listViewItem.SubItems.Add(txtdiskon2.Text);
		listViewItem.SubItems.Add(txtdiskon3.Text);
		listViewItem.SubItems.Add(txtpotongan.Text);
		listViewItem.SubItems.Add(txttotal.Text);
		listViewItem.SubItems.Add(Koneksi.PPN);
		listViewItem.SubItems.Add(Conversions.ToString(pajak_detail));
		listViewItem.SubItems.Add(kodeakunpenjualan);
		listViewItem.SubItems.Add(kodeakunhpp);
		listViewItem.SubItems.Add(kodeakunpersediaan);
		listViewItem.SubItems.Add(Conversions.ToString(konversi));
		listViewItem.SubItems.Add(RuntimeHelpers.GetObjectValue(LookUpEdit3.GetColumnValue("kodelokasi")).ToString());
		listViewItem.SubItems.Add(txtkodepo.Text);
		ListView1.Items.Add(listViewItem);
	}

	/// <summary>
	/// Resets the line editors after a line is added. Clearing Koneksi.kodebarang means the next
	/// line needs a fresh item choice. Setting each number box to "0" raises its TextChanged
	/// handler, so the totals are recalculated as the boxes reset.
	/// </summary>
	public void bersihdetail()
	{
		Koneksi.kodebarang = "";
		txtnmbarang.Text = "";
		txtqty.Text = Conversions.ToString(0);
		((CollectionBase)cbosatuan.Properties.Items).Clear();
		txtharga.Text = Conversions.ToString(0);
		txtdiskon1.Text = Conversions.ToString(0);
		txtdiskon2.Text = Conversions.ToString(0);
		txtdiskon3.Text = Conversions.ToString(0);
		txtpotongan.Text = Conversions.ToString(0);
		txttotal.Text = Conversions.ToString(0);
	}

	private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar != '\r')
		{
			return;
		}
		if (Operators.CompareString(cbosatuan.Text, "", false) == 0)
		{
			// Enter on an empty unit box takes the first unit in the list. This needs at least one
			// unit, which is loaded when an item name is entered.
			cbosatuan.Text = Conversions.ToString(cbosatuan.Properties.Items[0]);
		}
		txtdiskon1.Focus();
	}

	/// <summary>
	/// Enter on the deduction field ends line entry. With no item name, focus returns to the name
	/// and nothing is added. Otherwise the line is appended, and only then are the editors cleared,
	/// because isitabel reads them. The item count and totals are then updated.
	/// </summary>
	private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			if (Operators.CompareString(txtnmbarang.Text, "", false) == 0)
			{
				txtnmbarang.Focus();
				return;
			}
			isitabel();
			bersihdetail();
			lblitem.Text = Conversions.ToString(ListView1.Items.Count);
			hitungsub();
		}
	}

	/// <summary>
	/// "Potong Faktur" enables invoice selection only while checked. cekkodepi and the save check
	/// also read the checkbox, so unchecking it drops the invoice link at save time.
	/// </summary>
	private void CheckBox1_CheckedChanged(object sender, EventArgs e)
	{
		if (CheckBox1.Checked)
		{
			LookUpEdit1.Enabled = true;
		}
		else
		{
			LookUpEdit1.Enabled = false;
		}
	}

	/// <summary>
	/// Moves the selected row back into the editors for changes and removes it from the list. The
	/// user re-adds it with Enter on the deduction field. Every value is read before Remove,
	/// because the row is gone afterwards.
	/// </summary>
	private void ListView1_DoubleClick(object sender, EventArgs e)
	{
		Koneksi.kodebarang = ListView1.SelectedItems[0].SubItems[0].Text;
		txtnmbarang.Text = ListView1.SelectedItems[0].SubItems[1].Text;
		// Numbers go through ToDecimal and back to text, so they are shown in the current number
		// format; each assignment also raises that box's TextChanged handler.
		txtqty.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[2].Text));
		cbosatuan.Text = ListView1.SelectedItems[0].SubItems[3].Text;
		txtharga.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[4].Text));
		txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[5].Text));
		txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[6].Text));
		txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[7].Text));
		txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[8].Text));
		txttotal.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[9].Text));
		// The row's own PPN flag is put back into the shared Koneksi.PPN, so re-adding the line
		// recomputes tax with the flag it had.
		Koneksi.PPN = ListView1.SelectedItems[0].SubItems[10].Text;
		pajak_detail = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[11].Text);
		// These assignments come after txtnmbarang.Text is set, so the row's stored account codes
		// are what remain in the fields after the name-change handler has run.
		kodeakunpenjualan = ListView1.SelectedItems[0].SubItems[12].Text;
		kodeakunhpp = ListView1.SelectedItems[0].SubItems[13].Text;
		kodeakunpersediaan = ListView1.SelectedItems[0].SubItems[14].Text;
		konversi = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[15].Text);
		LookUpEdit3.EditValue = ListView1.SelectedItems[0].SubItems[16].Text;
		ListView1.SelectedItems[0].Remove();
		// The count label and totals are updated right away, so the removed line no longer counts
		// until it is added again.
		lblitem.Text = Conversions.ToString(ListView1.Items.Count);
		hitungsub();
	}

	/// <summary>
	/// Writes a history row for a newly created return with edit count 0. The status is "SIMPAN
	/// SALES RETUR-" followed by the customer's display text. A failure is shown but does not undo
	/// the save that came before.
	/// </summary>
	public void tambahtrhistori()
	{
		Koneksi.sqlReader.Close();
		try
		{
			Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
			Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
			Koneksi.sqlCommand.Parameters.AddWithValue("@status", "SIMPAN SALES RETUR-" + lookupsupplier.Text);
			// The timestamp is formatted as yyyy-MM-dd HH:mm:ss text so MySQL reads it as a
			// datetime no matter what the local date format is.
			Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		Koneksi.sqlReader.Close();
	}

	/// <summary>
	/// Adds a history row marked as an edit. ambiledit loads the latest edit count for this code;
	/// for example, if the last row had 2, Koneksi.editan becomes 3 and the new row stores 3. A
	/// failed insert is reported and skipped.
	/// </summary>
	public void edittrhistori()
	{
		ambiledit();
		Koneksi.editan++;
		Koneksi.sqlReader.Close();
		try
		{
			Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
			Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
			Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT SALES RETUR-" + lookupsupplier.Text);
			Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(Koneksi.editan));
			Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		Koneksi.sqlReader.Close();
	}

	/// <summary>
	/// Sets Koneksi.editan to the jumlahedit of the newest history row for the return code, or 0
	/// when there is none. edittrhistori relies on that value, and the reset to 0 keeps a count
	/// from another document from being carried over.
	/// </summary>
	public void ambiledit()
	{
		Koneksi.sqlReader.Close();
		Koneksi.bukaDB();
		Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
		Koneksi.sqlCommand.CommandType = CommandType.Text;
		Koneksi.editan = 0;
		Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
		// Parameters are cleared because Koneksi.sqlCommand is shared; a parameter left over from
		// an earlier use would otherwise stay on the command.
		Koneksi.sqlCommand.Parameters.Clear();
		Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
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
	/// Saves the return. When "Potong Faktur" is checked, a return total above the chosen invoice
	/// total stops the save before anything is written; for example, an invoice of 1,500,000
	/// against a return of 1,600,000 is rejected. The setup accounts and invoice code are then
	/// loaded, and the existing header decides between insert and update.
	/// </summary>
	private void Button1_Click(object sender, EventArgs e)
	{
		if (CheckBox1.Checked && totalfaktur < Conversions.ToDecimal(lbltotal.Text))
		{
			Interaction.MsgBox("Mohon Perhatikan Kembali Nilai Returan!", MsgBoxStyle.Information);
			return;
		}
		isiakunheader();
		cekkodepi();
		Koneksi.bukaDB();
		Koneksi.sqlCommand = new MySqlCommand("Select * from trsrheader where kodesr = @kodesr", Koneksi.sqlConnection);
		Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
		Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
		Koneksi.sqlReader.Read();
		// A missing header means a new return: insert it. Otherwise the else branch updates the
		// existing header.
		if (!Koneksi.sqlReader.HasRows)
		{
			Koneksi.sqlReader.Close();
			// The header insert runs outside the transaction. If it fails, the method returns with
			// nothing else written.
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("insert into trsrheader (kodesr, tanggalcreated, kodepelanggan, kodesi, biaya, subtotal, pajak, total, tanggaledit, tanggalfaktur, kodeakunbiaya, kodeakunpajak, kodeakuntotal, kodeakunretur, kodedivisi, kodesales) values(@kodesr, @tanggalcreated, @kodepelanggan, @kodesi, @biaya, @subtotal, @pajak, @total, @tanggaledit, @tanggalfaktur, @kodeakunbiaya, @kodeakunpajak, @kodeakuntotal, @kodeakunretur, @kodedivisi, @kodesales)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", kodepi ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(txtbiaya.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToString(Conversions.ToDecimal(lblsubtotal.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToString(Conversions.ToDecimal(lblpajak.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(lbltotal.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", KODEAKUNBIAYA ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", KODEAKUNPPN ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpEdit2.GetColumnValue("kodeakun").ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunretur", KODEAKUNTOTAL ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", Conversions.ToString(MyProject.Forms.Form1.divisi.Caption));
				// Reads kodesales from the salesperson lookup; a salesperson must be selected for
				// the header to be written.
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesales", lookupsales.GetColumnValue("kodesales").ToString());
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception projectError)
			{
                ProjectData.SetProjectError(projectError);
				Exception ex = projectError;
				Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
				Koneksi.sqlReader.Close();
				return;
			}
			Koneksi.sqlReader.Close();
			// Detail rows are replaced inside one transaction: the old lines are deleted and every
			// ListView row is inserted again. An error in any statement rolls back all of them, so
			// the old lines stay intact.
			var trans = Koneksi.sqlConnection.BeginTransaction();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("delete from trsrdetail where kodesr = @kodesr", Koneksi.sqlConnection, trans);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception projectError2)
			{
                ProjectData.SetProjectError(projectError2);
				Exception ex2 = projectError2;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
				Koneksi.sqlReader.Close();
				trans.Rollback();
				return;
			}
			Koneksi.sqlReader.Close();
			int num = ListView1.Items.Count - 1;
			// One insert per ListView row, reading fixed column positions 0 and 2 to 16. Column 1,
			// the item name, is not stored here.
			for (int i = 0; i <= num; i++)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("insert into trsrdetail(kodesr, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodesr, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[i].SubItems[0].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[2].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", ListView1.Items[i].SubItems[3].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[4].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[5].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[6].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[7].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[8].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[9].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", ListView1.Items[i].SubItems[10].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[11].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", ListView1.Items[i].SubItems[12].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", ListView1.Items[i].SubItems[13].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", ListView1.Items[i].SubItems[14].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[15].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", ListView1.Items[i].SubItems[16].Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception projectError3)
				{
                    ProjectData.SetProjectError(projectError3);
					Exception ex3 = projectError3;
					Interaction.MsgBox(ex3.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}
				Koneksi.sqlReader.Close();
			}
			// The commit happens only after every row is inserted; history is logged only for a
			// successful new return.
			trans.Commit();
			tambahtrhistori();
			Koneksi.sqlReader.Close();
		}
		else
		{
			// Existing return: the edit count is read first, then the header is updated. dlt = '0'
			// marks the header as not deleted again.
			ambiledit();
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("update trsrheader set kodepelanggan = @kodepelanggan, kodesi = @kodesi, biaya = @biaya, subtotal = @subtotal, pajak = @pajak, total = @total, tanggaledit = @tanggaledit, tanggalfaktur = @tanggalfaktur, kodeakunbiaya = @kodeakunbiaya, kodeakunpajak = @kodeakunpajak, kodeakuntotal = @kodeakuntotal, kodeakunretur = @kodeakunretur, kodedivisi = @kodedivisi, kodesales = @kodesales, dlt = '0' where kodesr = @kodesr", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", kodepi ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(txtbiaya.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToString(Conversions.ToDecimal(lblsubtotal.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToString(Conversions.ToDecimal(lblpajak.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(lbltotal.Text)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", KODEAKUNBIAYA ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", KODEAKUNPPN ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpEdit2.GetColumnValue("kodeakun").ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunretur", KODEAKUNTOTAL ?? "");
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", MyProject.Forms.Form1.divisi.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesales", lookupsales.GetColumnValue("kodesales").ToString());
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception projectError4)
			{
                ProjectData.SetProjectError(projectError4);
				Exception ex4 = projectError4;
				Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
				Koneksi.sqlReader.Close();
				return;
			}
			Koneksi.sqlReader.Close();
			// Same replace-all pattern as the insert path: the delete and all inserts share one
			// transaction, and any failure rolls back to the previous lines.
			var trans = Koneksi.sqlConnection.BeginTransaction();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("delete from trsrdetail where kodesr = @kodesr", Koneksi.sqlConnection, trans);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception projectError5)
			{
                ProjectData.SetProjectError(projectError5);
				Exception ex5 = projectError5;
				Interaction.MsgBox(ex5.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
				Koneksi.sqlReader.Close();
				trans.Rollback();
				return;
			}
			Koneksi.sqlReader.Close();
			int num2 = ListView1.Items.Count - 1;
			for (int j = 0; j <= num2; j++)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("insert into trsrdetail(kodesr, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodesr, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodesr", txtkodepo.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[j].SubItems[0].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[2].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", ListView1.Items[j].SubItems[3].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[4].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[5].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[6].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[7].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[8].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[9].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", ListView1.Items[j].SubItems[10].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[11].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", ListView1.Items[j].SubItems[12].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", ListView1.Items[j].SubItems[13].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", ListView1.Items[j].SubItems[14].Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[j].SubItems[15].Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", ListView1.Items[j].SubItems[16].Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception projectError6)
				{
                    ProjectData.SetProjectError(projectError6);
					Exception ex6 = projectError6;
					Interaction.MsgBox(ex6.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}
				Koneksi.sqlReader.Close();
			}
			Koneksi.sqlReader.Close();
			trans.Commit();
		}
		Koneksi.sqlReader.Close();
		// Both paths continue here. The code is passed to the print form through
		// Koneksi.kodeprint, and ShowDialog blocks until printing is closed. The edit history row
		// is written after that, so a new return logs both a SIMPAN row and an EDIT row. The
		// return list is then reloaded before this form closes.
		Koneksi.kodeprint = txtkodepo.Text;
		MyProject.Forms.FCETAKRETURPENJUALAN.ShowDialog();
		edittrhistori();
		MyProject.Forms.FLISTRETURPENJUALAN.data_record();
		Close();
	}

	/// <summary>
	/// Fills the salesperson lookup with active salespeople whose route equals the selected
	/// customer's jalursales, then selects the first. It runs after isilookupsupplier at load and
	/// again on every customer change.
	/// </summary>
	public void isisales()
	{
		DataTable dataTable = new DataTable();
		try
		{
			Koneksi.bukaDB();
			Koneksi.ds = new DataSet();
			Koneksi.tabel = "select kodesales, namasales, kodejalur from vwsales where status = 'AKTIF' and kodejalur = @kodejalur";
			using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
			{
				// Convert.ToString turns a missing route into an empty string, so the query gets
				// an empty route instead of failing.
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodejalur", Convert.ToString(lookupsupplier.GetColumnValue("jalursales")));
				mySqlDataAdapter.Fill(dataTable);
			}
		}
		catch (Exception projectError)
		{
            ProjectData.SetProjectError(projectError);
			Exception ex = projectError;
			Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
		}
		LookUpEdit lookUpEdit = lookupsales;
		lookUpEdit.Properties.DataSource = null;
		lookUpEdit.Properties.DataSource = dataTable;
		lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
		lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
		lookUpEdit.Properties.AutoSearchColumnIndex = 1;
		lookUpEdit.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
		lookUpEdit.Properties.BestFit();
		Koneksi.sqlReader.Close();
		lookupsales.ItemIndex = 0;
	}

	/// <summary>
	/// Load order matters: the columns are created first, and the customers are loaded before the
	/// invoice and sales lookups that read the selected customer's columns.
	/// </summary>
	private void FEDITRETURPENJUALAN_Load(object sender, EventArgs e)
	{
		list_view();
		isilookupsupplier();
		isilookupakun();
		isipihutang();
		isisales();
		isilookupgudang();
	}

	/// <summary>
	/// Enter on quantity moves focus to the price, which then moves to the unit, the three
	/// discounts and the deduction in turn.
	/// </summary>
	private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			txtharga.Focus();
		}
	}

	/// <summary>
	/// A new customer refreshes both lists that depend on it: the customer's credit invoices and
	/// the salespeople on the customer's route.
	/// </summary>
	private void lookupsupplier_EditValueChanged(object sender, EventArgs e)
	{
		isipihutang();
		isisales();
	}

	private void Panel4_Paint(object sender, PaintEventArgs e)
	{
	}

	/// <summary>
	/// Keeps totalfaktur in sync with the chosen invoice. The total arrives as formatted text from
	/// isipihutang and is converted back to a number for the save check.
	/// </summary>
	private void LookUpEdit1_EditValueChanged(object sender, EventArgs e)
	{
		totalfaktur = PenjualanHelper.Angka(Convert.ToString(LookUpEdit1.GetColumnValue("total")));
	}

	private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
	{
	}

	private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			cbosatuan.Focus();
		}
	}

	private void txtdiskon2_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			txtdiskon3.Focus();
		}
	}

	/// <summary>
	/// Enter on discount 1 moves to discount 2; discount 2 then moves to discount 3, and discount 3
	/// moves to the deduction field.
	/// </summary>
	private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			txtdiskon2.Focus();
		}
	}

	private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
	{
		if (e.KeyChar == '\r')
		{
			txtpotongan.Focus();
		}
	}
}
