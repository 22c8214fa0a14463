using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class FEDITRETURPEMBELIAN : global::DevExpress.XtraEditors.XtraForm
	{
		internal DevExpress.XtraEditors.LabelControl lbltotal;
		internal DevExpress.XtraEditors.LabelControl lblsubtotal;
		internal System.Windows.Forms.Label Label1;
		internal DevExpress.XtraEditors.LabelControl lblpajak;
		internal DevExpress.XtraEditors.LookUpEdit lookupsupplier;
		internal System.Windows.Forms.TextBox txtkodepo;
		internal System.Windows.Forms.Label Label10;
		internal System.Windows.Forms.Label Label9;
		internal System.Windows.Forms.Panel Panel2;
		internal System.Windows.Forms.CheckBox CheckBox1;
		internal System.Windows.Forms.Label Label23;
		internal DevExpress.XtraEditors.LookUpEdit LookUpEdit2;
		internal DevExpress.XtraEditors.LookUpEdit LookUpEdit1;
		internal System.Windows.Forms.Label Label22;
		internal System.Windows.Forms.DateTimePicker dttanggal;
		internal System.Windows.Forms.Label Label21;
		internal System.Windows.Forms.TextBox txttotal;
		internal System.Windows.Forms.TextBox txtpotongan;
		internal System.Windows.Forms.TextBox txtdiskon3;
		internal System.Windows.Forms.TextBox txtdiskon2;
		internal System.Windows.Forms.TextBox txtdiskon1;
		internal System.Windows.Forms.TextBox txtqty;
		internal System.Windows.Forms.TextBox txtnmbarang;
		internal System.Windows.Forms.Label Label7;
		internal System.Windows.Forms.Label Label6;
		internal System.Windows.Forms.Label Label5;
		internal System.Windows.Forms.Label Label4;
		internal System.Windows.Forms.Label Label3;
		internal System.Windows.Forms.Label Label2;
		internal System.Windows.Forms.Panel Panel1;
		internal System.Windows.Forms.Label Label20;
		internal System.Windows.Forms.TextBox txtharga;
		internal System.Windows.Forms.Label Label15;
		internal System.Windows.Forms.ListView listview1;
		internal System.Windows.Forms.TextBox txtbiaya;
		internal System.Windows.Forms.Label Label19;
		internal System.Windows.Forms.Label Label18;
		internal System.Windows.Forms.Label Label16;
		internal System.Windows.Forms.Label lblitem;
		internal System.Windows.Forms.Label Label14;
		internal System.Windows.Forms.Label Label12;
		internal System.Windows.Forms.Label Label11;
		internal System.Windows.Forms.Button Button2;
		internal System.Windows.Forms.Button Button1;
		internal System.Windows.Forms.Label Label17;
		internal System.Windows.Forms.Label Label8;
		internal System.Windows.Forms.Label Label13;
		internal DevExpress.XtraEditors.ComboBoxEdit cbosatuan;
		internal System.Windows.Forms.Panel Panel3;
		internal System.Windows.Forms.Panel Panel4;
		internal System.Windows.Forms.Panel Panel5;
		internal System.Windows.Forms.Panel Panel6;
		internal DevExpress.XtraEditors.LookUpEdit LookUpEdit3;
		internal System.Windows.Forms.Label Label24;
		internal System.Windows.Forms.DateTimePicker dtpajak;
		internal System.Windows.Forms.Label Label27;
		internal System.Windows.Forms.Label Label26;
		internal System.Windows.Forms.TextBox txtnsfp;
		internal System.Windows.Forms.Label Label25;
		internal System.Windows.Forms.TextBox txtnoasli;
		internal System.Windows.Forms.Label Label28;
		internal System.Windows.Forms.TextBox txtnobeli;

		private decimal pajak_detail;
		private decimal totalbayar;
		private string kodeakunpenjualan;
		private string kodeakunhpp;
		private string kodeakunpersediaan;
		private string kodepi;
		private string[] itemcool = new string[101];
		private decimal DPP;
		private string KODEAKUNBIAYA;
		private string KODEAKUNTOTAL;
		private string KODEAKUNPPN;
		private decimal konversi;
		private decimal hbkonversi;
		private string id;

		public FEDITRETURPEMBELIAN()
		{
			Load += FEDITRETURPEMBELIAN2_Load;
			InitializeComponent();
		}

		//Form overrides dispose to clean up the component list.
		[global::System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			if (disposing && components is object)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;

		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FEDITRETURPEMBELIAN));
			lbltotal = new DevExpress.XtraEditors.LabelControl();
			lblsubtotal = new DevExpress.XtraEditors.LabelControl();
			Label1 = new System.Windows.Forms.Label();
			lblpajak = new DevExpress.XtraEditors.LabelControl();
			lookupsupplier = new DevExpress.XtraEditors.LookUpEdit();
			txtkodepo = new System.Windows.Forms.TextBox();
			Label10 = new System.Windows.Forms.Label();
			Label9 = new System.Windows.Forms.Label();
			Panel2 = new System.Windows.Forms.Panel();
			Button1 = new System.Windows.Forms.Button();
			Button2 = new System.Windows.Forms.Button();
			CheckBox1 = new System.Windows.Forms.CheckBox();
			Label23 = new System.Windows.Forms.Label();
			LookUpEdit2 = new DevExpress.XtraEditors.LookUpEdit();
			LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
			Label22 = new System.Windows.Forms.Label();
			dttanggal = new System.Windows.Forms.DateTimePicker();
			Label21 = new System.Windows.Forms.Label();
			txttotal = new System.Windows.Forms.TextBox();
			txtpotongan = new System.Windows.Forms.TextBox();
			txtdiskon3 = new System.Windows.Forms.TextBox();
			txtdiskon2 = new System.Windows.Forms.TextBox();
			txtdiskon1 = new System.Windows.Forms.TextBox();
			txtqty = new System.Windows.Forms.TextBox();
			txtnmbarang = new System.Windows.Forms.TextBox();
			Label7 = new System.Windows.Forms.Label();
			Label6 = new System.Windows.Forms.Label();
			Label5 = new System.Windows.Forms.Label();
			Label4 = new System.Windows.Forms.Label();
			Label3 = new System.Windows.Forms.Label();
			Label2 = new System.Windows.Forms.Label();
			Panel1 = new System.Windows.Forms.Panel();
			Label20 = new System.Windows.Forms.Label();
			txtharga = new System.Windows.Forms.TextBox();
			Label15 = new System.Windows.Forms.Label();
			listview1 = new System.Windows.Forms.ListView();
			txtbiaya = new System.Windows.Forms.TextBox();
			Label19 = new System.Windows.Forms.Label();
			Label18 = new System.Windows.Forms.Label();
			Label16 = new System.Windows.Forms.Label();
			lblitem = new System.Windows.Forms.Label();
			Label14 = new System.Windows.Forms.Label();
			Label12 = new System.Windows.Forms.Label();
			Label11 = new System.Windows.Forms.Label();
			Label17 = new System.Windows.Forms.Label();
			Label8 = new System.Windows.Forms.Label();
			Label13 = new System.Windows.Forms.Label();
			cbosatuan = new DevExpress.XtraEditors.ComboBoxEdit();
			Panel3 = new System.Windows.Forms.Panel();
			dtpajak = new System.Windows.Forms.DateTimePicker();
			Label27 = new System.Windows.Forms.Label();
			Label26 = new System.Windows.Forms.Label();
			txtnsfp = new System.Windows.Forms.TextBox();
			Label25 = new System.Windows.Forms.Label();
			txtnoasli = new System.Windows.Forms.TextBox();
			Panel4 = new System.Windows.Forms.Panel();
			Panel5 = new System.Windows.Forms.Panel();
			LookUpEdit3 = new DevExpress.XtraEditors.LookUpEdit();
			Label24 = new System.Windows.Forms.Label();
			Panel6 = new System.Windows.Forms.Panel();
			Label28 = new System.Windows.Forms.Label();
			txtnobeli = new System.Windows.Forms.TextBox();
			((System.ComponentModel.ISupportInitialize)lookupsupplier.Properties).BeginInit();
			Panel2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)LookUpEdit2.Properties).BeginInit();
			((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).BeginInit();
			Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).BeginInit();
			Panel3.SuspendLayout();
			Panel4.SuspendLayout();
			Panel5.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)LookUpEdit3.Properties).BeginInit();
			Panel6.SuspendLayout();
			SuspendLayout();

			lbltotal.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			lbltotal.Appearance.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			lbltotal.Appearance.Options.UseFont = true;
			lbltotal.Appearance.Options.UseTextOptions = true;
			lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			lbltotal.Location = new System.Drawing.Point(1512, 131);
			lbltotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			lbltotal.Name = "lbltotal";
			lbltotal.Size = new System.Drawing.Size(283, 38);
			lbltotal.TabIndex = 187;
			lbltotal.Text = "0";

			lblsubtotal.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			lblsubtotal.Appearance.Options.UseTextOptions = true;
			lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			lblsubtotal.Location = new System.Drawing.Point(1512, 45);
			lblsubtotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			lblsubtotal.Name = "lblsubtotal";
			lblsubtotal.Size = new System.Drawing.Size(283, 38);
			lblsubtotal.TabIndex = 185;
			lblsubtotal.Text = "0";

			Label1.AutoSize = true;
			Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			Label1.Location = new System.Drawing.Point(19, 14);
			Label1.Name = "Label1";
			Label1.Size = new System.Drawing.Size(385, 42);
			Label1.TabIndex = 2;
			Label1.Text = "RETUR PEMBELIAN";

			lblpajak.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			lblpajak.Appearance.Options.UseTextOptions = true;
			lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			lblpajak.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			lblpajak.Location = new System.Drawing.Point(1512, 84);
			lblpajak.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			lblpajak.Name = "lblpajak";
			lblpajak.Size = new System.Drawing.Size(283, 38);
			lblpajak.TabIndex = 186;
			lblpajak.Text = "0";

			lookupsupplier.Location = new System.Drawing.Point(135, 91);
			lookupsupplier.Name = "lookupsupplier";
			lookupsupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			lookupsupplier.Size = new System.Drawing.Size(353, 40);
			lookupsupplier.TabIndex = 24;
			lookupsupplier.EditValueChanged += lookupsupplier_EditValueChanged;

			txtkodepo.BackColor = System.Drawing.SystemColors.ActiveCaption;
			txtkodepo.Location = new System.Drawing.Point(135, 31);
			txtkodepo.Name = "txtkodepo";
			txtkodepo.Size = new System.Drawing.Size(350, 33);
			txtkodepo.TabIndex = 21;

			Label10.AutoSize = true;
			Label10.Location = new System.Drawing.Point(10, 97);
			Label10.Name = "Label10";
			Label10.Size = new System.Drawing.Size(89, 25);
			Label10.TabIndex = 21;
			Label10.Text = "Supplier";

			Label9.AutoSize = true;
			Label9.Location = new System.Drawing.Point(10, 34);
			Label9.Name = "Label9";
			Label9.Size = new System.Drawing.Size(75, 25);
			Label9.TabIndex = 3;
			Label9.Text = "No. PR";

			Panel2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255);
			Panel2.Controls.Add(Button1);
			Panel2.Controls.Add(Button2);
			Panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
			Panel2.Location = new System.Drawing.Point(0, 1019);
			Panel2.Name = "Panel2";
			Panel2.Size = new System.Drawing.Size(2328, 108);
			Panel2.TabIndex = 169;

			Button1.Location = new System.Drawing.Point(43, 20);
			Button1.Name = "Button1";
			Button1.Size = new System.Drawing.Size(149, 70);
			Button1.TabIndex = 170;
			Button1.Text = "SIMPAN";
			Button1.UseVisualStyleBackColor = true;
			Button1.Click += Button1_Click;

			Button2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Button2.Location = new System.Drawing.Point(2160, 20);
			Button2.Name = "Button2";
			Button2.Size = new System.Drawing.Size(149, 70);
			Button2.TabIndex = 171;
			Button2.Text = "KELUAR";
			Button2.UseVisualStyleBackColor = true;
			Button2.Click += Button2_Click;

			CheckBox1.AutoSize = true;
			CheckBox1.Location = new System.Drawing.Point(19, 478);
			CheckBox1.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			CheckBox1.Name = "CheckBox1";
			CheckBox1.Size = new System.Drawing.Size(175, 29);
			CheckBox1.TabIndex = 116;
			CheckBox1.Text = "Potong Faktur";
			CheckBox1.UseVisualStyleBackColor = true;
			CheckBox1.CheckedChanged += CheckBox1_CheckedChanged;

			Label23.AutoSize = true;
			Label23.Location = new System.Drawing.Point(14, 623);
			Label23.Name = "Label23";
			Label23.Size = new System.Drawing.Size(59, 25);
			Label23.TabIndex = 115;
			Label23.Text = "Akun";

			LookUpEdit2.Location = new System.Drawing.Point(135, 616);
			LookUpEdit2.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			LookUpEdit2.Name = "LookUpEdit2";
			LookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			LookUpEdit2.Size = new System.Drawing.Size(353, 40);
			LookUpEdit2.TabIndex = 114;

			LookUpEdit1.Enabled = false;
			LookUpEdit1.Location = new System.Drawing.Point(135, 544);
			LookUpEdit1.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			LookUpEdit1.Name = "LookUpEdit1";
			LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			LookUpEdit1.Size = new System.Drawing.Size(353, 40);
			LookUpEdit1.TabIndex = 113;

			Label22.AutoSize = true;
			Label22.Location = new System.Drawing.Point(14, 551);
			Label22.Name = "Label22";
			Label22.Size = new System.Drawing.Size(64, 25);
			Label22.TabIndex = 79;
			Label22.Text = "No PI";

			dttanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			dttanggal.Location = new System.Drawing.Point(135, 152);
			dttanggal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			dttanggal.Name = "dttanggal";
			dttanggal.Size = new System.Drawing.Size(350, 33);
			dttanggal.TabIndex = 78;
			dttanggal.ValueChanged += dttanggal_ValueChanged;
			dttanggal.Leave += dttanggal_Leave;

			Label21.AutoSize = true;
			Label21.Location = new System.Drawing.Point(10, 160);
			Label21.Name = "Label21";
			Label21.Size = new System.Drawing.Size(87, 25);
			Label21.TabIndex = 76;
			Label21.Text = "Tanggal";

			txttotal.Enabled = false;
			txttotal.Location = new System.Drawing.Point(1413, 47);
			txttotal.Name = "txttotal";
			txttotal.Size = new System.Drawing.Size(177, 33);
			txttotal.TabIndex = 167;
			txttotal.Text = "0";
			txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txttotal.TextChanged += txttotal_TextChanged;

			txtpotongan.Location = new System.Drawing.Point(1262, 47);
			txtpotongan.Name = "txtpotongan";
			txtpotongan.Size = new System.Drawing.Size(145, 33);
			txtpotongan.TabIndex = 166;
			txtpotongan.Text = "0";
			txtpotongan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtpotongan.TextChanged += txtpotongan_TextChanged;
			txtpotongan.KeyPress += txtpotongan_KeyPress;

			txtdiskon3.Location = new System.Drawing.Point(1150, 47);
			txtdiskon3.Name = "txtdiskon3";
			txtdiskon3.Size = new System.Drawing.Size(67, 33);
			txtdiskon3.TabIndex = 164;
			txtdiskon3.Text = "0";
			txtdiskon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtdiskon3.TextChanged += txtdiskon3_TextChanged;
			txtdiskon3.KeyPress += txtdiskon3_KeyPress;

			txtdiskon2.Location = new System.Drawing.Point(1068, 47);
			txtdiskon2.Name = "txtdiskon2";
			txtdiskon2.Size = new System.Drawing.Size(73, 33);
			txtdiskon2.TabIndex = 162;
			txtdiskon2.Text = "0";
			txtdiskon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtdiskon2.TextChanged += txtdiskon2_TextChanged;
			txtdiskon2.KeyPress += txtdiskon2_KeyPress;

			txtdiskon1.Location = new System.Drawing.Point(993, 47);
			txtdiskon1.Name = "txtdiskon1";
			txtdiskon1.Size = new System.Drawing.Size(66, 33);
			txtdiskon1.TabIndex = 160;
			txtdiskon1.Text = "0";
			txtdiskon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtdiskon1.TextChanged += txtdiskon1_TextChanged;
			txtdiskon1.KeyPress += txtdiskon1_KeyPress;

			txtqty.Location = new System.Drawing.Point(514, 47);
			txtqty.Name = "txtqty";
			txtqty.Size = new System.Drawing.Size(127, 33);
			txtqty.TabIndex = 154;
			txtqty.Text = "0";
			txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtqty.TextChanged += txtqty_TextChanged;
			txtqty.KeyPress += txtqty_KeyPress;

			txtnmbarang.Location = new System.Drawing.Point(62, 47);
			txtnmbarang.Name = "txtnmbarang";
			txtnmbarang.Size = new System.Drawing.Size(436, 33);
			txtnmbarang.TabIndex = 153;
			txtnmbarang.TextChanged += TextBox1_TextChanged;
			txtnmbarang.KeyPress += TextBox1_KeyPress;
			txtnmbarang.Invalidated += txtnmbarang_Invalidated;
			txtnmbarang.KeyUp += txtnmbarang_KeyUp;

			Label7.AutoSize = true;
			Label7.Location = new System.Drawing.Point(1407, 17);
			Label7.Name = "Label7";
			Label7.Size = new System.Drawing.Size(58, 25);
			Label7.TabIndex = 165;
			Label7.Text = "Total";

			Label6.AutoSize = true;
			Label6.Location = new System.Drawing.Point(1257, 17);
			Label6.Name = "Label6";
			Label6.Size = new System.Drawing.Size(100, 25);
			Label6.TabIndex = 163;
			Label6.Text = "Potongan";

			Label5.AutoSize = true;
			Label5.Location = new System.Drawing.Point(993, 17);
			Label5.Name = "Label5";
			Label5.Size = new System.Drawing.Size(73, 25);
			Label5.TabIndex = 161;
			Label5.Text = "Diskon";

			Label4.AutoSize = true;
			Label4.Location = new System.Drawing.Point(840, 17);
			Label4.Name = "Label4";
			Label4.Size = new System.Drawing.Size(77, 25);
			Label4.TabIndex = 159;
			Label4.Text = "Satuan";

			Label3.AutoSize = true;
			Label3.Location = new System.Drawing.Point(521, 17);
			Label3.Name = "Label3";
			Label3.Size = new System.Drawing.Size(44, 25);
			Label3.TabIndex = 158;
			Label3.Text = "Qty";

			Label2.AutoSize = true;
			Label2.Location = new System.Drawing.Point(65, 17);
			Label2.Name = "Label2";
			Label2.Size = new System.Drawing.Size(79, 25);
			Label2.TabIndex = 156;
			Label2.Text = "Barang";

			Panel1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255);
			Panel1.Controls.Add(Label1);
			Panel1.Dock = System.Windows.Forms.DockStyle.Top;
			Panel1.Location = new System.Drawing.Point(0, 0);
			Panel1.Name = "Panel1";
			Panel1.Size = new System.Drawing.Size(2328, 69);
			Panel1.TabIndex = 152;

			Label20.AutoSize = true;
			Label20.Location = new System.Drawing.Point(33, 14);
			Label20.Name = "Label20";
			Label20.Size = new System.Drawing.Size(134, 25);
			Label20.TabIndex = 184;
			Label20.Text = "Banyak item:";

			txtharga.Location = new System.Drawing.Point(651, 47);
			txtharga.Name = "txtharga";
			txtharga.Size = new System.Drawing.Size(184, 33);
			txtharga.TabIndex = 155;
			txtharga.Text = "0";
			txtharga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtharga.TextChanged += txtharga_TextChanged;
			txtharga.KeyPress += txtharga_KeyPress;

			Label15.AutoSize = true;
			Label15.Location = new System.Drawing.Point(658, 17);
			Label15.Name = "Label15";
			Label15.Size = new System.Drawing.Size(68, 25);
			Label15.TabIndex = 183;
			Label15.Text = "Harga";

			listview1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
			listview1.Dock = System.Windows.Forms.DockStyle.Fill;
			listview1.FullRowSelect = true;
			listview1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
			listview1.HideSelection = false;
			listview1.Location = new System.Drawing.Point(0, 0);
			listview1.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			listview1.Name = "listview1";
			listview1.Size = new System.Drawing.Size(1814, 676);
			listview1.TabIndex = 182;
			listview1.UseCompatibleStateImageBehavior = false;
			listview1.DoubleClick += ListView1_DoubleClick;

			txtbiaya.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			txtbiaya.Location = new System.Drawing.Point(1512, 3);
			txtbiaya.Name = "txtbiaya";
			txtbiaya.Size = new System.Drawing.Size(280, 33);
			txtbiaya.TabIndex = 181;
			txtbiaya.Text = "0";
			txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			txtbiaya.TextChanged += txtbiaya_TextChanged;

			Label19.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label19.AutoSize = true;
			Label19.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			Label19.Location = new System.Drawing.Point(1449, 134);
			Label19.Name = "Label19";
			Label19.Size = new System.Drawing.Size(41, 39);
			Label19.TabIndex = 180;
			Label19.Text = "::";

			Label18.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label18.AutoSize = true;
			Label18.Location = new System.Drawing.Point(1449, 94);
			Label18.Name = "Label18";
			Label18.Size = new System.Drawing.Size(26, 25);
			Label18.TabIndex = 179;
			Label18.Text = "::";

			Label16.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label16.AutoSize = true;
			Label16.Location = new System.Drawing.Point(1449, 14);
			Label16.Name = "Label16";
			Label16.Size = new System.Drawing.Size(26, 25);
			Label16.TabIndex = 177;
			Label16.Text = "::";

			lblitem.AutoSize = true;
			lblitem.Location = new System.Drawing.Point(216, 14);
			lblitem.Name = "lblitem";
			lblitem.Size = new System.Drawing.Size(23, 25);
			lblitem.TabIndex = 176;
			lblitem.Text = "0";
			lblitem.TextAlign = System.Drawing.ContentAlignment.TopRight;

			Label14.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label14.AutoSize = true;
			Label14.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			Label14.Location = new System.Drawing.Point(1339, 134);
			Label14.Name = "Label14";
			Label14.Size = new System.Drawing.Size(99, 39);
			Label14.TabIndex = 175;
			Label14.Text = "Total";

			Label12.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label12.AutoSize = true;
			Label12.Location = new System.Drawing.Point(1339, 59);
			Label12.Name = "Label12";
			Label12.Size = new System.Drawing.Size(101, 25);
			Label12.TabIndex = 173;
			Label12.Text = "Sub Total";

			Label11.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label11.AutoSize = true;
			Label11.Location = new System.Drawing.Point(1339, 14);
			Label11.Name = "Label11";
			Label11.Size = new System.Drawing.Size(62, 25);
			Label11.TabIndex = 172;
			Label11.Text = "Biaya";

			Label17.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label17.AutoSize = true;
			Label17.Location = new System.Drawing.Point(1449, 59);
			Label17.Name = "Label17";
			Label17.Size = new System.Drawing.Size(26, 25);
			Label17.TabIndex = 178;
			Label17.Text = "::";

			Label8.AutoSize = true;
			Label8.Location = new System.Drawing.Point(1217, 52);
			Label8.Name = "Label8";
			Label8.Size = new System.Drawing.Size(33, 25);
			Label8.TabIndex = 168;
			Label8.Text = "%";

			Label13.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
			Label13.AutoSize = true;
			Label13.Location = new System.Drawing.Point(1339, 94);
			Label13.Name = "Label13";
			Label13.Size = new System.Drawing.Size(62, 25);
			Label13.TabIndex = 174;
			Label13.Text = "Pajak";

			cbosatuan.EditValue = "";
			cbosatuan.Location = new System.Drawing.Point(845, 48);
			cbosatuan.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			cbosatuan.Name = "cbosatuan";
			cbosatuan.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			cbosatuan.Size = new System.Drawing.Size(141, 40);
			cbosatuan.TabIndex = 194;
			cbosatuan.KeyPress += cbosatuan_KeyPress;
			cbosatuan.SelectedIndexChanged += cbosatuan_SelectedIndexChanged_1;

			Panel3.Controls.Add(Label28);
			Panel3.Controls.Add(txtnobeli);
			Panel3.Controls.Add(dtpajak);
			Panel3.Controls.Add(Label27);
			Panel3.Controls.Add(Label26);
			Panel3.Controls.Add(txtnsfp);
			Panel3.Controls.Add(Label25);
			Panel3.Controls.Add(txtnoasli);
			Panel3.Controls.Add(Label9);
			Panel3.Controls.Add(Label23);
			Panel3.Controls.Add(txtkodepo);
			Panel3.Controls.Add(LookUpEdit1);
			Panel3.Controls.Add(Label22);
			Panel3.Controls.Add(dttanggal);
			Panel3.Controls.Add(lookupsupplier);
			Panel3.Controls.Add(LookUpEdit2);
			Panel3.Controls.Add(Label10);
			Panel3.Controls.Add(CheckBox1);
			Panel3.Controls.Add(Label21);
			Panel3.Dock = System.Windows.Forms.DockStyle.Left;
			Panel3.Location = new System.Drawing.Point(0, 69);
			Panel3.Margin = new System.Windows.Forms.Padding(5);
			Panel3.Name = "Panel3";
			Panel3.Size = new System.Drawing.Size(514, 950);
			Panel3.TabIndex = 195;

			dtpajak.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			dtpajak.Location = new System.Drawing.Point(135, 377);
			dtpajak.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			dtpajak.Name = "dtpajak";
			dtpajak.Size = new System.Drawing.Size(350, 33);
			dtpajak.TabIndex = 122;

			Label27.AutoSize = true;
			Label27.Location = new System.Drawing.Point(12, 385);
			Label27.Name = "Label27";
			Label27.Size = new System.Drawing.Size(98, 25);
			Label27.TabIndex = 121;
			Label27.Text = "Tgl Pajak";

			Label26.AutoSize = true;
			Label26.Location = new System.Drawing.Point(10, 281);
			Label26.Name = "Label26";
			Label26.Size = new System.Drawing.Size(119, 25);
			Label26.TabIndex = 120;
			Label26.Text = "NSFP Retur";

			txtnsfp.Location = new System.Drawing.Point(135, 273);
			txtnsfp.Name = "txtnsfp";
			txtnsfp.Size = new System.Drawing.Size(350, 33);
			txtnsfp.TabIndex = 119;

			Label25.AutoSize = true;
			Label25.Location = new System.Drawing.Point(10, 225);
			Label25.Name = "Label25";
			Label25.Size = new System.Drawing.Size(76, 25);
			Label25.TabIndex = 118;
			Label25.Text = "No Asli";

			txtnoasli.Location = new System.Drawing.Point(135, 217);
			txtnoasli.Name = "txtnoasli";
			txtnoasli.Size = new System.Drawing.Size(350, 33);
			txtnoasli.TabIndex = 117;

			Panel4.Controls.Add(lbltotal);
			Panel4.Controls.Add(Label13);
			Panel4.Controls.Add(Label17);
			Panel4.Controls.Add(Label11);
			Panel4.Controls.Add(lblsubtotal);
			Panel4.Controls.Add(Label12);
			Panel4.Controls.Add(lblpajak);
			Panel4.Controls.Add(Label14);
			Panel4.Controls.Add(Label16);
			Panel4.Controls.Add(Label18);
			Panel4.Controls.Add(Label19);
			Panel4.Controls.Add(txtbiaya);
			Panel4.Controls.Add(Label20);
			Panel4.Controls.Add(lblitem);
			Panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
			Panel4.Location = new System.Drawing.Point(514, 833);
			Panel4.Margin = new System.Windows.Forms.Padding(5);
			Panel4.Name = "Panel4";
			Panel4.Size = new System.Drawing.Size(1814, 186);
			Panel4.TabIndex = 117;

			Panel5.Controls.Add(LookUpEdit3);
			Panel5.Controls.Add(Label24);
			Panel5.Controls.Add(Label2);
			Panel5.Controls.Add(Label8);
			Panel5.Controls.Add(Label15);
			Panel5.Controls.Add(cbosatuan);
			Panel5.Controls.Add(txtharga);
			Panel5.Controls.Add(Label3);
			Panel5.Controls.Add(txttotal);
			Panel5.Controls.Add(Label4);
			Panel5.Controls.Add(txtpotongan);
			Panel5.Controls.Add(Label5);
			Panel5.Controls.Add(txtdiskon3);
			Panel5.Controls.Add(Label6);
			Panel5.Controls.Add(txtdiskon2);
			Panel5.Controls.Add(Label7);
			Panel5.Controls.Add(txtdiskon1);
			Panel5.Controls.Add(txtnmbarang);
			Panel5.Controls.Add(txtqty);
			Panel5.Dock = System.Windows.Forms.DockStyle.Top;
			Panel5.Location = new System.Drawing.Point(514, 69);
			Panel5.Margin = new System.Windows.Forms.Padding(5);
			Panel5.Name = "Panel5";
			Panel5.Size = new System.Drawing.Size(1814, 88);
			Panel5.TabIndex = 196;
			Panel5.Paint += Panel5_Paint;

			LookUpEdit3.Location = new System.Drawing.Point(1599, 48);
			LookUpEdit3.Margin = new System.Windows.Forms.Padding(5);
			LookUpEdit3.Name = "LookUpEdit3";
			LookUpEdit3.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			LookUpEdit3.Size = new System.Drawing.Size(189, 40);
			LookUpEdit3.TabIndex = 198;

			Label24.AutoSize = true;
			Label24.Location = new System.Drawing.Point(1594, 17);
			Label24.Name = "Label24";
			Label24.Size = new System.Drawing.Size(85, 25);
			Label24.TabIndex = 197;
			Label24.Text = "Gudang";

			Panel6.Controls.Add(listview1);
			Panel6.Dock = System.Windows.Forms.DockStyle.Fill;
			Panel6.Location = new System.Drawing.Point(514, 157);
			Panel6.Margin = new System.Windows.Forms.Padding(5);
			Panel6.Name = "Panel6";
			Panel6.Size = new System.Drawing.Size(1814, 676);
			Panel6.TabIndex = 183;

			Label28.AutoSize = true;
			Label28.Location = new System.Drawing.Point(10, 335);
			Label28.Name = "Label28";
			Label28.Size = new System.Drawing.Size(78, 25);
			Label28.TabIndex = 124;
			Label28.Text = "No Beli";

			txtnobeli.Location = new System.Drawing.Point(135, 327);
			txtnobeli.Name = "txtnobeli";
			txtnobeli.Size = new System.Drawing.Size(350, 33);
			txtnobeli.TabIndex = 123;

			AutoScaleDimensions = new System.Drawing.SizeF(12F, 25F);
			AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			ClientSize = new System.Drawing.Size(2328, 1127);
			Controls.Add(Panel6);
			Controls.Add(Panel5);
			Controls.Add(Panel4);
			Controls.Add(Panel3);
			Controls.Add(Panel2);
			Controls.Add(Panel1);
			Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
			Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
			Name = "FEDITRETURPEMBELIAN";
			StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			Text = "EDIT RETUR PEMBELIAN";
			WindowState = System.Windows.Forms.FormWindowState.Maximized;
			((System.ComponentModel.ISupportInitialize)lookupsupplier.Properties).EndInit();
			Panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)LookUpEdit2.Properties).EndInit();
			((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).EndInit();
			Panel1.ResumeLayout(false);
			Panel1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).EndInit();
			Panel3.ResumeLayout(false);
			Panel3.PerformLayout();
			Panel4.ResumeLayout(false);
			Panel4.PerformLayout();
			Panel5.ResumeLayout(false);
			Panel5.PerformLayout();
			((System.ComponentModel.ISupportInitialize)LookUpEdit3.Properties).EndInit();
			Panel6.ResumeLayout(false);
			ResumeLayout(false);
		}

		public void data_record()
		{
			try
			{
				Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi, ID from vwdatarecordprdetail where kodepr = @kodepr order by namabarang", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlAdapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.sqlCommand);
				Koneksi.ds = new DataSet();
				Koneksi.sqlReader.Close();
				Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdatarecordprdetail");
				listview1.Items.Clear();

				var loopTo = Koneksi.ds.Tables[0].Rows.Count - 1;

				for (int a = 0; a <= loopTo; a++)
				{
					var loopTo1 = Koneksi.ds.Tables[0].Columns.Count - 1;

					for (int b = 0; b <= loopTo1; b++)
						itemcool[b] = Koneksi.ds.Tables[0].Rows[a][b].ToString();
					ListViewItem lvItem = new ListViewItem(itemcool);
					listview1.Items.Add(lvItem);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			hitungsub();
		}

		public void cekkodepi()
		{
			if (CheckBox1.Checked)
			{
				kodepi = Convert.ToString(LookUpEdit1.GetColumnValue("kodepi"));
			}
			else
			{
				kodepi = "";
			}
		}

		public void kodeotomatis()
		{
			string bulan = Strings.Format(DateAndTime.Now, "MM");
			string tahun = Strings.Format(DateAndTime.Now, "yy");
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "Select * from trprheader where left(kodepr, 8)= @prefix order by right(kodepr, 6) asc";
			Koneksi.sqlCommand.Parameters.Clear();
			Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
					txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodepr"]);
				txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1);

				if (Strings.Len(txtkodepo.Text) == 1)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "00000" + txtkodepo.Text;
				}
				else if (Strings.Len(txtkodepo.Text) == 2)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "0000" + txtkodepo.Text;
				}
				else if (Strings.Len(txtkodepo.Text) == 3)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "000" + txtkodepo.Text;
				}
				else if (Strings.Len(txtkodepo.Text) == 4)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "00" + txtkodepo.Text;
				}
				else if (Strings.Len(txtkodepo.Text) == 5)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "0" + txtkodepo.Text;
				}
				else if (Strings.Len(txtkodepo.Text) == 6)
				{
					txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + txtkodepo.Text;
				}
			}
			else
			{
				txtkodepo.Text = "PR" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption, 2) + "000001";
			}

			Koneksi.sqlReader.Close();
		}

		public void isilookupakun()
		{
			var ds = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodeakun, namaakun from msakun where left(kodeakun, 2) <> '  ' and dlt = '0' order by kodeakun";
				using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(ds);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			LookUpEdit2.Properties.DataSource = null;
			LookUpEdit2.Properties.DataSource = ds;
			LookUpEdit2.Properties.ValueMember = ds.Columns[0].ColumnName;
			LookUpEdit2.Properties.DisplayMember = ds.Columns[1].ColumnName;
			LookUpEdit2.Properties.AutoSearchColumnIndex = 1;
			LookUpEdit2.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			LookUpEdit2.Properties.BestFit();
			Koneksi.sqlReader.Close();
			LookUpEdit2.ItemIndex = 0;
		}

		public void isihutang()
		{
			var ds = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodepi, tanggalfaktur, format(total,0) as hutang from vwpiheader where status = 'KREDIT' and kodesupplier = @kodesupplier";
				using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.SelectCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
					adapter.Fill(ds);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			LookUpEdit1.Properties.DataSource = null;
			LookUpEdit1.Properties.DataSource = ds;
			LookUpEdit1.Properties.ValueMember = ds.Columns[0].ColumnName;
			LookUpEdit1.Properties.DisplayMember = ds.Columns[0].ColumnName;
			LookUpEdit1.Properties.AutoSearchColumnIndex = 1;
			LookUpEdit1.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			LookUpEdit1.Properties.BestFit();
			Koneksi.sqlReader.Close();
			LookUpEdit1.ItemIndex = 0;
		}

		public void isilookupsupplier()
		{
			var ds = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodesupplier, namasupplier, alamat, telp from mssupplier where dlt = '0' order by kodesupplier";
				using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(ds);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			lookupsupplier.Properties.DataSource = null;
			lookupsupplier.Properties.DataSource = ds;
			lookupsupplier.Properties.ValueMember = ds.Columns[0].ColumnName;
			lookupsupplier.Properties.DisplayMember = ds.Columns[1].ColumnName;
			lookupsupplier.Properties.AutoSearchColumnIndex = 1;
			lookupsupplier.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			lookupsupplier.Properties.BestFit();
			Koneksi.sqlReader.Close();
			lookupsupplier.ItemIndex = 0;
		}

		public void list_view()
		{
			listview1.View = View.Details;
			listview1.GridLines = true;
			listview1.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
			listview1.Columns.Add("Nama Barang", 280, HorizontalAlignment.Left);
			listview1.Columns.Add("Qty", 80, HorizontalAlignment.Right);
			listview1.Columns.Add("Satuan", 100, HorizontalAlignment.Left);
			listview1.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
			listview1.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
			listview1.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
			listview1.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
			listview1.Columns.Add("Potongan", 100, HorizontalAlignment.Right);
			listview1.Columns.Add("Total Harga", 120, HorizontalAlignment.Right);
			listview1.Columns.Add("PPN", 0, HorizontalAlignment.Left);
			listview1.Columns.Add("Pajak Detail", 0, HorizontalAlignment.Right);
			listview1.Columns.Add("KA Penjualan", 0, HorizontalAlignment.Left);
			listview1.Columns.Add("KA HPP", 0, HorizontalAlignment.Left);
			listview1.Columns.Add("KA Persediaan", 0, HorizontalAlignment.Left);
			listview1.Columns.Add("Konversi", 0, HorizontalAlignment.Right);
			listview1.Columns.Add("Lokasi", 100, HorizontalAlignment.Left);
			listview1.Columns.Add("ID", 0, HorizontalAlignment.Left);
		}

		private void TextBox1_TextChanged(object sender, EventArgs e)
		{
			isisatuan();
			isiakun();
		}

		public void cari_barang()
		{
			string filter = txtnmbarang.Text.Replace(" ", "%").Replace("'", "''");
			TALDEDOR.My.MyProject.Forms.FLISTBARANGRETURBELI.GridView1.ActiveFilterString = "[NamaBarang] like '%" + filter + "%' or [Barcode] like '%" + filter + "%' ";
		}

		private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				Koneksi.transaksi = "PR";
				cari_barang();
				TALDEDOR.My.MyProject.Forms.FLISTBARANGRETURBELI.Show();
				TALDEDOR.My.MyProject.Forms.FLISTBARANGRETURBELI.Focus();
			}
		}

		private void Button2_Click(object sender, EventArgs e)
		{
			var psn = Interaction.MsgBox("Yakin Ingin Keluar Dari PO?", MsgBoxStyle.YesNo, "Exit");

			if (psn == MsgBoxResult.Yes)
			{

				Close();
			}
		}

		private void txtdiskon1_TextChanged(object sender, EventArgs e)
		{
			hitungtotal();
		}

		private void txtdiskon2_TextChanged(object sender, EventArgs e)
		{
			hitungtotal();
		}

		private void txtdiskon3_TextChanged(object sender, EventArgs e)
		{
			hitungtotal();
		}

		public void hitungpajakdetail()
		{
			if (Koneksi.PPN == "Y")
			{
				pajak_detail = Conversions.ToDecimal(Strings.FormatNumber(0.1 * Convert.ToDouble(Conversions.ToDecimal(txttotal.Text)), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault));
			}
			else
			{
				pajak_detail = 0;
			}
		}

		public void isitabel()
		{
			hitungpajakdetail();
			var s = new ListViewItem();
			s.Text = Koneksi.kodebarang;
			s.SubItems.Add(txtnmbarang.Text);
			s.SubItems.Add(txtqty.Text);
			s.SubItems.Add(cbosatuan.Text);
			s.SubItems.Add(txtharga.Text);
			s.SubItems.Add(txtdiskon1.Text);
			s.SubItems.Add(txtdiskon2.Text);
			s.SubItems.Add(txtdiskon3.Text);
			s.SubItems.Add(txtpotongan.Text);
			s.SubItems.Add(txttotal.Text);
			s.SubItems.Add(Koneksi.PPN);
			s.SubItems.Add(Conversions.ToString(pajak_detail));
			s.SubItems.Add(kodeakunpenjualan);
			s.SubItems.Add(kodeakunhpp);
			s.SubItems.Add(kodeakunpersediaan);
			s.SubItems.Add(Conversions.ToString(konversi));
			s.SubItems.Add(LookUpEdit3.GetColumnValue("kodelokasi").ToString());
			s.SubItems.Add(txtkodepo.Text);
			listview1.Items.Add(s);
		}

		public void bersihdetail()
		{
			Koneksi.kodebarang = "";
			txtnmbarang.Text = "";
			txtqty.Text = Conversions.ToString(0);
			cbosatuan.Properties.Items.Clear();
			txtharga.Text = Conversions.ToString(0);
			txtdiskon1.Text = Conversions.ToString(0);
			txtdiskon2.Text = Conversions.ToString(0);
			txtdiskon3.Text = Conversions.ToString(0);
			txtpotongan.Text = Conversions.ToString(0);
			txttotal.Text = Conversions.ToString(0);
		}

		private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				if (txtnmbarang.Text == "")
				{
					txtnmbarang.Focus();
				}
				else
				{
					isitabel();
					bersihdetail();
					lblitem.Text = Conversions.ToString(listview1.Items.Count);
					hitungsub();
				}
			}
		}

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

		private void ListView1_DoubleClick(object sender, EventArgs e)
		{
			Koneksi.kodebarang = listview1.SelectedItems[0].SubItems[0].Text;
			txtnmbarang.Text = listview1.SelectedItems[0].SubItems[1].Text;
			txtqty.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[2].Text));
			cbosatuan.Text = listview1.SelectedItems[0].SubItems[3].Text;
			txtharga.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[4].Text));
			txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[5].Text));
			txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[6].Text));
			txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[7].Text));
			txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[8].Text));
			txttotal.Text = Conversions.ToString(Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[9].Text));
			Koneksi.PPN = listview1.SelectedItems[0].SubItems[10].Text;
			pajak_detail = Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[11].Text);
			kodeakunpenjualan = listview1.SelectedItems[0].SubItems[12].Text;
			kodeakunhpp = listview1.SelectedItems[0].SubItems[13].Text;
			kodeakunpersediaan = listview1.SelectedItems[0].SubItems[14].Text;
			konversi = Conversions.ToDecimal(listview1.SelectedItems[0].SubItems[15].Text);
			LookUpEdit3.EditValue = listview1.SelectedItems[0].SubItems[16].Text;
			listview1.SelectedItems[0].Remove();
			lblitem.Text = Conversions.ToString(listview1.Items.Count);
			hitungsub();
			lbltotal.Text = Strings.Format(totalbayar + Conversions.ToDecimal(txtbiaya.Text), "###,###.##");
		}

		private void lbltotal_Click(object sender, EventArgs e)
		{

		}

		public void ambiledit()
		{
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.editan = 0;
			Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
			Koneksi.sqlCommand.Parameters.Clear();
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
					Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
			}
			Koneksi.sqlReader.Close();
			Koneksi.editan += 1;
		}

		public void edittrhistori()
		{
			ambiledit();
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'EDIT RETUR PEMBELIAN', @jumlahedit, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", TALDEDOR.My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(Koneksi.editan));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			Koneksi.sqlReader.Close();
		}

		public void tambahtrhistori()
		{
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'TAMBAH RETUR PEMBELIAN', 0, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", TALDEDOR.My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			Koneksi.sqlReader.Close();
		}

		private void Button1_Click(object sender, EventArgs e)
		{
			isiakunheader();
			cekkodepi();
			Koneksi.bukaDB();
			Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("Select * from trprheader where kodepr = @kodepr", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();

			if (!Koneksi.sqlReader.HasRows)
			{
				Koneksi.sqlReader.Close();
				try
				{
					string sql = "insert into trprheader( kodepr, tanggalcreated, kodesupplier, kodepi, biaya, subtotal, pajak, total, tanggaledit, tanggalfaktur, kodeakunbiaya, kodeakunpajak, kodeakuntotal, kodeakunretur, kodedivisi, nomorfaktur, kodeasli, tanggalpajak, nopembelian) values(@kodepr, @tanggalcreated, @kodesupplier, @kodepi, @biaya, @subtotal, @pajak, @total, @tanggaledit, @tanggalfaktur, @kodeakunbiaya, @kodeakunpajak, @kodeakuntotal, @kodeakunretur, @kodedivisi, @nomorfaktur, @kodeasli, @tanggalpajak, @nopembelian)";
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand(sql, Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepi", kodepi);
					Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDecimal(lbltotal.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", KODEAKUNBIAYA);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", KODEAKUNPPN);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpEdit2.GetColumnValue("kodeakun").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunretur", KODEAKUNTOTAL);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption);
					Koneksi.sqlCommand.Parameters.AddWithValue("@nomorfaktur", txtnsfp.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeasli", txtnoasli.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalpajak", Strings.Format(dtpajak.Value, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@nopembelian", txtnobeli.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					var ex2 = ex;
					Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					return;
				}

				Koneksi.sqlReader.Close();
				var trans = Koneksi.sqlConnection.BeginTransaction();
				try
				{
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trprdetail where kodepr = @kodepr", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					var ex2 = ex;
					Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}

				Koneksi.sqlReader.Close();

				var loopTo = listview1.Items.Count - 1;

				for (int a = 0; a <= loopTo; a++)
				{
					Koneksi.sqlReader.Close();
					try
					{
						Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trprdetail(kodepr, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodepr, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", listview1.Items[a].SubItems[0].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToDecimal(listview1.Items[a].SubItems[2].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", listview1.Items[a].SubItems[3].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToDecimal(listview1.Items[a].SubItems[4].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToDecimal(listview1.Items[a].SubItems[5].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToDecimal(listview1.Items[a].SubItems[6].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToDecimal(listview1.Items[a].SubItems[7].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(listview1.Items[a].SubItems[8].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToDecimal(listview1.Items[a].SubItems[9].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", listview1.Items[a].SubItems[10].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToDecimal(listview1.Items[a].SubItems[11].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", listview1.Items[a].SubItems[12].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", listview1.Items[a].SubItems[13].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", listview1.Items[a].SubItems[14].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToDecimal(listview1.Items[a].SubItems[15].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", listview1.Items[a].SubItems[16].Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						var ex2 = ex;
						Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}

					Koneksi.sqlReader.Close();
				}

				Koneksi.sqlReader.Close();
				trans.Commit();
				tambahtrhistori();

			}
			else
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("update trprheader set kodesupplier = @kodesupplier, kodepi = @kodepi, biaya = @biaya, subtotal = @subtotal, pajak = @pajak, total = @total, tanggaledit = @tanggaledit, tanggalfaktur = @tanggalfaktur, kodeakuntotal = @kodeakuntotal, kodeakunbiaya = @kodeakunbiaya, kodeakunpajak = @kodeakunpajak, kodeakunretur = @kodeakunretur, kodedivisi = @kodedivisi, nomorfaktur = @nomorfaktur, kodeasli = @kodeasli, tanggalpajak = @tanggalpajak, nopembelian = @nopembelian where kodepr = @kodepr", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepi", kodepi);
					Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDecimal(lbltotal.Text));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpEdit2.GetColumnValue("kodeakun").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", KODEAKUNBIAYA);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", KODEAKUNPPN);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunretur", KODEAKUNTOTAL);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption);
					Koneksi.sqlCommand.Parameters.AddWithValue("@nomorfaktur", txtnsfp.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeasli", txtnoasli.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalpajak", Strings.Format(dtpajak.Value, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@nopembelian", txtnobeli.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					var ex2 = ex;
					Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					return;
				}

				Koneksi.sqlReader.Close();
				var trans = Koneksi.sqlConnection.BeginTransaction();
				try
				{
					Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trprdetail where kodepr = @kodepr", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					var ex2 = ex;
					Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}

				Koneksi.sqlReader.Close();

				var loopTo1 = listview1.Items.Count - 1;

				for (int a = 0; a <= loopTo1; a++)
				{
					Koneksi.sqlReader.Close();
					try
					{
						Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trprdetail(kodepr, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodepr, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodepr", txtkodepo.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", listview1.Items[a].SubItems[0].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToDecimal(listview1.Items[a].SubItems[2].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", listview1.Items[a].SubItems[3].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToDecimal(listview1.Items[a].SubItems[4].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToDecimal(listview1.Items[a].SubItems[5].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToDecimal(listview1.Items[a].SubItems[6].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToDecimal(listview1.Items[a].SubItems[7].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(listview1.Items[a].SubItems[8].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToDecimal(listview1.Items[a].SubItems[9].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", listview1.Items[a].SubItems[10].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToDecimal(listview1.Items[a].SubItems[11].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", listview1.Items[a].SubItems[12].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", listview1.Items[a].SubItems[13].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", listview1.Items[a].SubItems[14].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToDecimal(listview1.Items[a].SubItems[15].Text));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", listview1.Items[a].SubItems[16].Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						var ex2 = ex;
						Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}

					Koneksi.sqlReader.Close();
				}

				Koneksi.sqlReader.Close();
				trans.Commit();
				edittrhistori();
			}

			Koneksi.sqlReader.Close();
			TALDEDOR.My.MyProject.Forms.FLISTRETURPEMBELIAN.data_record();
			this.Close();
		}

		public void isiakunheader()
		{
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN BIAYA'";
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
					KODEAKUNBIAYA = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
			Koneksi.sqlReader.Close();

			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN PPN'";
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
					KODEAKUNPPN = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
			Koneksi.sqlReader.Close();

			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN BAYAR'";
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
					KODEAKUNTOTAL = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
			}
			Koneksi.sqlReader.Close();
		}

		private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				if (string.IsNullOrEmpty(cbosatuan.Text))
				{
					cbosatuan.Text = Conversions.ToString(cbosatuan.Properties.Items[0]);
				}

				txtdiskon1.Focus();
			}
		}

		public void isilookupgudang()
		{
			var ds = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where kodedivisi = @kodedivisi and dlt = '0' order by kodelokasi";
				using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.SelectCommand.Parameters.AddWithValue("@kodedivisi", TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption);
					adapter.Fill(ds);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				var ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
				ProjectData.ClearProjectError();
			}

			LookUpEdit3.Properties.DataSource = null;
			LookUpEdit3.Properties.DataSource = ds;
			LookUpEdit3.Properties.ValueMember = ds.Columns[0].ColumnName;
			LookUpEdit3.Properties.DisplayMember = ds.Columns[1].ColumnName;
			LookUpEdit3.Properties.AutoSearchColumnIndex = 1;
			LookUpEdit3.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			LookUpEdit3.Properties.BestFit();
			Koneksi.sqlReader.Close();
			LookUpEdit3.ItemIndex = 0;
		}

		private void FEDITRETURPEMBELIAN2_Load(object sender, EventArgs e)
		{
			list_view();
			isilookupsupplier();
			isilookupakun();
			isilookupgudang();
		}

		private void Panel5_Paint(object sender, PaintEventArgs e)
		{

		}

		private void dttanggal_ValueChanged(object sender, EventArgs e)
		{
		}

		private void lookupsupplier_EditValueChanged(object sender, EventArgs e)
		{
			isihutang();
		}

		private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				txtharga.Focus();
			}
		}

		private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				cbosatuan.Focus();
			}
		}

		private void txtdiskon2_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				txtdiskon3.Focus();
			}
		}

		private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				txtdiskon2.Focus();
			}
		}

		private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
		{
			if ((e.KeyChar == '\r'))
			{
				txtpotongan.Focus();
			}
		}

		private void txtnmbarang_Invalidated(object sender, InvalidateEventArgs e)
		{

		}

		private void txtnmbarang_KeyUp(object sender, KeyEventArgs e)
		{

		}
	}
}
