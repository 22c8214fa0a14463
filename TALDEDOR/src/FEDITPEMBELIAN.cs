/*
 * Edits or creates one purchase invoice: a header (supplier, number, dates, cost, totals) and a
 * list of item lines, all saved to MySQL tables through the shared Koneksi connection. An item
 * line is built in the top entry row. Entering an item name opens a product search, and leaving
 * the box loads the item's units, its last three prices from this supplier and its account codes.
 * Changing the unit pulls the conversion factor and unit price, and pressing Enter in the cut box
 * commits the line into ListView1. ListView1 is both the display and the data store: its 22
 * columns, many hidden, carry every value the save needs. Double-clicking a line pulls it back
 * into the entry row. The save button rewrites the header and all detail rows in one transaction,
 * then links the order, logs history, pushes cost prices to msbarang and refreshes the list forms.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public partial class FEDITPEMBELIAN : DevExpress.XtraEditors.XtraForm
    {
        private IContainer components;
        /// <summary>
        /// Each backing field below is read and written only through the same-named property
        /// further down. Properties whose setters attach event handlers move those handlers from
        /// the old control instance to the new one.
        /// </summary>
        [AccessedThroughProperty("Panel3")]
        private Panel _Panel3;
        [AccessedThroughProperty("Label1")]
        private Label _Label1;
        [AccessedThroughProperty("Panel1")]
        private Panel _Panel1;
        [AccessedThroughProperty("Button2")]
        private Button _Button2;
        [AccessedThroughProperty("Button1")]
        private Button _Button1;
        [AccessedThroughProperty("txtnoasli")]
        private TextBox _txtnoasli;
        [AccessedThroughProperty("Label23")]
        private Label _Label23;
        [AccessedThroughProperty("dtjatuhtempo")]
        private DateTimePicker _dtjatuhtempo;
        [AccessedThroughProperty("dttanggal")]
        private DateTimePicker _dttanggal;
        [AccessedThroughProperty("Label22")]
        private Label _Label22;
        [AccessedThroughProperty("Label21")]
        private Label _Label21;
        [AccessedThroughProperty("lookupsupplier")]
        private DevExpress.XtraEditors.LookUpEdit _lookupsupplier;
        [AccessedThroughProperty("txtkodepo")]
        private TextBox _txtkodepo;
        [AccessedThroughProperty("Label10")]
        private Label _Label10;
        [AccessedThroughProperty("Label9")]
        private Label _Label9;
        [AccessedThroughProperty("Panel2")]
        private Panel _Panel2;
        [AccessedThroughProperty("Panel4")]
        private Panel _Panel4;
        [AccessedThroughProperty("lbltotal")]
        private DevExpress.XtraEditors.LabelControl _lbltotal;
        [AccessedThroughProperty("lblsubtotal")]
        private DevExpress.XtraEditors.LabelControl _lblsubtotal;
        [AccessedThroughProperty("GridControl2")]
        private DevExpress.XtraGrid.GridControl _GridControl2;
        [AccessedThroughProperty("GridView2")]
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView2;
        [AccessedThroughProperty("Label20")]
        private Label _Label20;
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
        [AccessedThroughProperty("Label13")]
        private Label _Label13;
        [AccessedThroughProperty("Label12")]
        private Label _Label12;
        [AccessedThroughProperty("Label11")]
        private Label _Label11;
        [AccessedThroughProperty("Label17")]
        private Label _Label17;
        [AccessedThroughProperty("Panel5")]
        private Panel _Panel5;
        [AccessedThroughProperty("cbosatuan")]
        private DevExpress.XtraEditors.ComboBoxEdit _cbosatuan;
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
        [AccessedThroughProperty("Label5")]
        private Label _Label5;
        [AccessedThroughProperty("Label4")]
        private Label _Label4;
        [AccessedThroughProperty("Label7")]
        private Label _Label7;
        [AccessedThroughProperty("Label6")]
        private Label _Label6;
        [AccessedThroughProperty("Label3")]
        private Label _Label3;
        [AccessedThroughProperty("Label2")]
        private Label _Label2;
        [AccessedThroughProperty("txtharga")]
        private TextBox _txtharga;
        [AccessedThroughProperty("Label15")]
        private Label _Label15;
        [AccessedThroughProperty("Label8")]
        private Label _Label8;
        [AccessedThroughProperty("Panel6")]
        private Panel _Panel6;
        [AccessedThroughProperty("Label24")]
        private Label _Label24;
        [AccessedThroughProperty("LookUpEdit1")]
        private DevExpress.XtraEditors.LookUpEdit _LookUpEdit1;
        [AccessedThroughProperty("tanggalmasuk")]
        private DateTimePicker _tanggalmasuk;
        [AccessedThroughProperty("Label25")]
        private Label _Label25;
        [AccessedThroughProperty("lblpajak")]
        private TextBox _lblpajak;
        [AccessedThroughProperty("XtraTabControl1")]
        private DevExpress.XtraTab.XtraTabControl _XtraTabControl1;
        [AccessedThroughProperty("XtraTabPage1")]
        private DevExpress.XtraTab.XtraTabPage _XtraTabPage1;
        [AccessedThroughProperty("ListView1")]
        private ListView _ListView1;
        [AccessedThroughProperty("XtraTabPage2")]
        private DevExpress.XtraTab.XtraTabPage _XtraTabPage2;
        [AccessedThroughProperty("GridControl1")]
        private DevExpress.XtraGrid.GridControl _GridControl1;
        [AccessedThroughProperty("GridView1")]
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
        [AccessedThroughProperty("ColKodeBarang")]
        private DevExpress.XtraGrid.Columns.GridColumn _ColKodeBarang;
        [AccessedThroughProperty("NamaBarang")]
        private DevExpress.XtraGrid.Columns.GridColumn _NamaBarang;
        [AccessedThroughProperty("BatchNumber")]
        private DevExpress.XtraGrid.Columns.GridColumn _BatchNumber;
        [AccessedThroughProperty("TanggalProduksi")]
        private DevExpress.XtraGrid.Columns.GridColumn _TanggalProduksi;
        [AccessedThroughProperty("TanggalExpired")]
        private DevExpress.XtraGrid.Columns.GridColumn _TanggalExpired;
        [AccessedThroughProperty("Qty")]
        private DevExpress.XtraGrid.Columns.GridColumn _Qty;
        [AccessedThroughProperty("Satuan")]
        private DevExpress.XtraGrid.Columns.GridColumn _Satuan;
        [AccessedThroughProperty("KonversiBatch")]
        private DevExpress.XtraGrid.Columns.GridColumn _KonversiBatch;

        /// <summary>
        /// Header account codes. isiakunheader fills them from mssetupakun just before saving, and
        /// the header insert or update writes them out. They are null until that runs, and a lookup
        /// that finds no row keeps whatever value was there before.
        /// </summary>
        private string kodeakunbiaya;
        private string kodeakunppn;
        private string kodeakuntotal;
        /// <summary>
        /// Tax for the line being edited. hitungpajakdetail sets it before isitabel stores it in
        /// hidden subitem 11, and the double-click handler restores it from that subitem.
        /// </summary>
        private decimal pajak_detail;
        private decimal totalbayar;
        private decimal DPP;
        /// <summary>
        /// Per-item account codes, kept in hidden subitems 12 to 14 of each line. isiakun sets them
        /// when the item box is left, and the double-click handler restores them when a line is
        /// pulled back.
        /// </summary>
        private string kodeakunpenjualan;
        private string kodeakunhpp;
        private string kodeakunpersediaan;
        /// <summary>
        /// Discount account code. It is set by isiakunheader and also by the double-click handler
        /// from subitem 16. The save writes this single field into every detail row, whatever
        /// subitem 16 of that row holds.
        /// </summary>
        private string kodeakunpotongan;
        /// <summary>
        /// Row buffer of 101 slots shared by data_record and data_record_po. Each database row's
        /// columns are copied into the leading slots before a ListViewItem is built from the whole
        /// array.
        /// </summary>
        private string[] itemcool;
        /// <summary>
        /// Purchase price per unit for the selected unit, read from msbarangkonversi.hbkonversi by
        /// the unit handlers. cekharga compares the typed price against it.
        /// </summary>
        private decimal hbkonversi;
        /// <summary>
        /// Multiplier of the selected unit, from msbarangkonversi.konversi. It is stored in subitem
        /// 15 of each line, and bersihdetail resets it to 1 for the next item.
        /// </summary>
        private decimal konversi;
        /// <summary>
        /// Stock-cost figures for the current line. isitabel writes them into hidden subitems 18 to
        /// 20 right after calling hitung_hpp. updatehpp later copies subitem 20 into msbarang.hpp.
        /// </summary>
        public decimal sisastock;
        public decimal hbsebelum;
        public decimal hppbaru;
        /// <summary>
        /// Batch-check state for the line in the entry row. "N" means the line came back through a
        /// double-click, so cekbatchnumber skips the batch lookup. "Y" means the item is
        /// batch-tracked and the batch form was opened instead of adding the line. "" (set by
        /// bersihdetail) means not yet checked.
        /// </summary>
        public string bnumber;
        /// <summary>
        /// Batch table with eight columns. isigridview1 builds it and isibatchnumberedit binds it
        /// to GridControl1.
        /// </summary>
        private DataTable dt;
        private string ID;

        /// <summary>
        /// The Load handler is attached before the controls exist; this is fine because Load only
        /// fires when the form is shown, after InitializeComponent has run. itemcool gets 101
        /// slots, well above the 22 columns the detail queries return.
        /// </summary>
        public FEDITPEMBELIAN()
        {
            Load += FEDITPEMBELIAN_Load;
            itemcool = new string[101];
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the layout. Panel1 is the title bar at the top and Panel3 holds the save and exit
        /// buttons at the bottom. Panel2 on the left holds the header fields, Panel5 across the top
        /// holds the item entry row, and Panel4 across the bottom holds the price-history grid and
        /// the totals. Panel6 fills the rest with two tabs: ITEM (ListView1) and BATCHNUMBER
        /// (GridControl1). Panel6 is added to the form first so it is docked last and takes the
        /// leftover space. The entry row's TabIndex values 0 to 8 give the keyboard order: name,
        /// qty, price, unit, three discounts, cut, total.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(FEDITPEMBELIAN));
            Label1 = new Label();
            Panel1 = new Panel();
            Button2 = new Button();
            Button1 = new Button();
            Panel3 = new Panel();
            txtnoasli = new TextBox();
            Label23 = new Label();
            dtjatuhtempo = new DateTimePicker();
            dttanggal = new DateTimePicker();
            Label22 = new Label();
            Label21 = new Label();
            lookupsupplier = new DevExpress.XtraEditors.LookUpEdit();
            txtkodepo = new TextBox();
            Label10 = new Label();
            Label9 = new Label();
            Panel2 = new Panel();
            tanggalmasuk = new DateTimePicker();
            Label25 = new Label();
            Panel4 = new Panel();
            lblpajak = new TextBox();
            lbltotal = new DevExpress.XtraEditors.LabelControl();
            lblsubtotal = new DevExpress.XtraEditors.LabelControl();
            GridControl2 = new DevExpress.XtraGrid.GridControl();
            GridView2 = new DevExpress.XtraGrid.Views.Grid.GridView();
            Label20 = new Label();
            txtbiaya = new TextBox();
            Label19 = new Label();
            Label18 = new Label();
            Label16 = new Label();
            lblitem = new Label();
            Label14 = new Label();
            Label13 = new Label();
            Label12 = new Label();
            Label11 = new Label();
            Label17 = new Label();
            Panel5 = new Panel();
            LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            Label24 = new Label();
            cbosatuan = new DevExpress.XtraEditors.ComboBoxEdit();
            txttotal = new TextBox();
            txtpotongan = new TextBox();
            txtdiskon3 = new TextBox();
            txtdiskon2 = new TextBox();
            txtdiskon1 = new TextBox();
            txtqty = new TextBox();
            txtnmbarang = new TextBox();
            Label5 = new Label();
            Label4 = new Label();
            Label7 = new Label();
            Label6 = new Label();
            Label3 = new Label();
            Label2 = new Label();
            txtharga = new TextBox();
            Label15 = new Label();
            Label8 = new Label();
            Panel6 = new Panel();
            XtraTabControl1 = new DevExpress.XtraTab.XtraTabControl();
            XtraTabPage1 = new DevExpress.XtraTab.XtraTabPage();
            ListView1 = new ListView();
            XtraTabPage2 = new DevExpress.XtraTab.XtraTabPage();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            ColKodeBarang = new DevExpress.XtraGrid.Columns.GridColumn();
            NamaBarang = new DevExpress.XtraGrid.Columns.GridColumn();
            BatchNumber = new DevExpress.XtraGrid.Columns.GridColumn();
            TanggalProduksi = new DevExpress.XtraGrid.Columns.GridColumn();
            TanggalExpired = new DevExpress.XtraGrid.Columns.GridColumn();
            Qty = new DevExpress.XtraGrid.Columns.GridColumn();
            Satuan = new DevExpress.XtraGrid.Columns.GridColumn();
            KonversiBatch = new DevExpress.XtraGrid.Columns.GridColumn();
            Panel1.SuspendLayout();
            Panel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)lookupsupplier.Properties).BeginInit();
            Panel2.SuspendLayout();
            Panel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView2).BeginInit();
            Panel5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).BeginInit();
            Panel6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)XtraTabControl1).BeginInit();
            XtraTabControl1.SuspendLayout();
            XtraTabPage1.SuspendLayout();
            XtraTabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new Font("Microsoft Sans Serif", 13.8F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label1.Location = new Point(14, 11);
            Label1.Name = "Label1";
            Label1.Size = new Size(184, 32);
            Label1.TabIndex = 0;
            Label1.Text = "PEMBELIAN";
            // 
            // Panel1
            // 
            Panel1.BackColor = Color.FromArgb(192, 192, 255);
            Panel1.Controls.Add(Label1);
            Panel1.Dock = DockStyle.Top;
            Panel1.Location = new Point(0, 0);
            Panel1.Margin = new Padding(3, 2, 3, 2);
            Panel1.Name = "Panel1";
            Panel1.Size = new Size(1746, 55);
            Panel1.TabIndex = 0;
            // 
            // Button2
            // 
            Button2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Button2.Location = new Point(1620, 7);
            Button2.Margin = new Padding(3, 2, 3, 2);
            Button2.Name = "Button2";
            Button2.Size = new Size(112, 53);
            Button2.TabIndex = 136;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Location = new Point(23, 7);
            Button1.Margin = new Padding(3, 2, 3, 2);
            Button1.Name = "Button1";
            Button1.Size = new Size(153, 53);
            Button1.TabIndex = 135;
            Button1.Text = "SIMPAN";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Panel3
            // 
            Panel3.BackColor = Color.FromArgb(192, 192, 255);
            Panel3.Controls.Add(Button1);
            Panel3.Controls.Add(Button2);
            Panel3.Dock = DockStyle.Bottom;
            Panel3.Location = new Point(0, 782);
            Panel3.Margin = new Padding(4);
            Panel3.Name = "Panel3";
            Panel3.Size = new Size(1746, 74);
            Panel3.TabIndex = 1;
            // 
            // txtnoasli
            // 
            txtnoasli.Location = new Point(120, 100);
            txtnoasli.Margin = new Padding(3, 2, 3, 2);
            txtnoasli.Name = "txtnoasli";
            txtnoasli.Size = new Size(226, 27);
            txtnoasli.TabIndex = 163;
            // 
            // Label23
            // 
            Label23.AutoSize = true;
            Label23.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label23.Location = new Point(6, 100);
            Label23.Name = "Label23";
            Label23.Size = new Size(32, 22);
            Label23.TabIndex = 162;
            Label23.Text = "No";
            // 
            // dtjatuhtempo
            // 
            dtjatuhtempo.Format = DateTimePickerFormat.Short;
            dtjatuhtempo.Location = new Point(121, 182);
            dtjatuhtempo.Margin = new Padding(3, 4, 3, 4);
            dtjatuhtempo.Name = "dtjatuhtempo";
            dtjatuhtempo.Size = new Size(225, 27);
            dtjatuhtempo.TabIndex = 161;
            // 
            // dttanggal
            // 
            dttanggal.Format = DateTimePickerFormat.Short;
            dttanggal.Location = new Point(121, 141);
            dttanggal.Margin = new Padding(3, 4, 3, 4);
            dttanggal.Name = "dttanggal";
            dttanggal.Size = new Size(225, 27);
            dttanggal.TabIndex = 160;
            // 
            // Label22
            // 
            Label22.AutoSize = true;
            Label22.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label22.Location = new Point(6, 183);
            Label22.Name = "Label22";
            Label22.Size = new Size(76, 22);
            Label22.TabIndex = 159;
            Label22.Text = "Jth Tmp";
            // 
            // Label21
            // 
            Label21.AutoSize = true;
            Label21.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label21.Location = new Point(4, 142);
            Label21.Name = "Label21";
            Label21.Size = new Size(73, 22);
            Label21.TabIndex = 158;
            Label21.Text = "Tanggal";
            // 
            // lookupsupplier
            // 
            lookupsupplier.Location = new Point(121, 61);
            lookupsupplier.Margin = new Padding(3, 2, 3, 2);
            lookupsupplier.Name = "lookupsupplier";
            lookupsupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            lookupsupplier.Size = new Size(226, 32);
            lookupsupplier.TabIndex = 157;
            // 
            // txtkodepo
            // 
            txtkodepo.BackColor = Color.FromArgb(192, 255, 192);
            txtkodepo.Location = new Point(121, 25);
            txtkodepo.Margin = new Padding(3, 2, 3, 2);
            txtkodepo.Name = "txtkodepo";
            txtkodepo.Size = new Size(225, 27);
            txtkodepo.TabIndex = 155;
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label10.Location = new Point(4, 62);
            Label10.Name = "Label10";
            Label10.Size = new Size(73, 22);
            Label10.TabIndex = 156;
            Label10.Text = "Supplier";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label9.Location = new Point(4, 24);
            Label9.Name = "Label9";
            Label9.Size = new Size(60, 22);
            Label9.TabIndex = 154;
            Label9.Text = "No. PI";
            // 
            // Panel2
            // 
            Panel2.Controls.Add(tanggalmasuk);
            Panel2.Controls.Add(Label25);
            Panel2.Controls.Add(Label9);
            Panel2.Controls.Add(txtnoasli);
            Panel2.Controls.Add(Label10);
            Panel2.Controls.Add(Label23);
            Panel2.Controls.Add(txtkodepo);
            Panel2.Controls.Add(dtjatuhtempo);
            Panel2.Controls.Add(lookupsupplier);
            Panel2.Controls.Add(dttanggal);
            Panel2.Controls.Add(Label21);
            Panel2.Controls.Add(Label22);
            Panel2.Dock = DockStyle.Left;
            Panel2.Location = new Point(0, 55);
            Panel2.Margin = new Padding(4);
            Panel2.Name = "Panel2";
            Panel2.Size = new Size(366, 727);
            Panel2.TabIndex = 164;
            // 
            // tanggalmasuk
            // 
            tanggalmasuk.Format = DateTimePickerFormat.Short;
            tanggalmasuk.Location = new Point(120, 221);
            tanggalmasuk.Margin = new Padding(3, 4, 3, 4);
            tanggalmasuk.Name = "tanggalmasuk";
            tanggalmasuk.Size = new Size(225, 27);
            tanggalmasuk.TabIndex = 165;
            // 
            // Label25
            // 
            Label25.AutoSize = true;
            Label25.Font = new Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label25.Location = new Point(5, 223);
            Label25.Name = "Label25";
            Label25.Size = new Size(91, 22);
            Label25.TabIndex = 164;
            Label25.Text = "Tgl Masuk";
            // 
            // Panel4
            // 
            Panel4.Controls.Add(lblpajak);
            Panel4.Controls.Add(lbltotal);
            Panel4.Controls.Add(lblsubtotal);
            Panel4.Controls.Add(GridControl2);
            Panel4.Controls.Add(Label20);
            Panel4.Controls.Add(txtbiaya);
            Panel4.Controls.Add(Label19);
            Panel4.Controls.Add(Label18);
            Panel4.Controls.Add(Label16);
            Panel4.Controls.Add(lblitem);
            Panel4.Controls.Add(Label14);
            Panel4.Controls.Add(Label13);
            Panel4.Controls.Add(Label12);
            Panel4.Controls.Add(Label11);
            Panel4.Controls.Add(Label17);
            Panel4.Dock = DockStyle.Bottom;
            Panel4.Location = new Point(366, 623);
            Panel4.Margin = new Padding(4);
            Panel4.Name = "Panel4";
            Panel4.Size = new Size(1380, 159);
            Panel4.TabIndex = 165;
            // 
            // lblpajak
            // 
            lblpajak.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            lblpajak.Location = new Point(1219, 86);
            lblpajak.Margin = new Padding(3, 2, 3, 2);
            lblpajak.Name = "lblpajak";
            lblpajak.Size = new Size(145, 27);
            lblpajak.TabIndex = 168;
            lblpajak.Text = "0";
            lblpajak.TextAlign = HorizontalAlignment.Right;
            // 
            // lbltotal
            // 
            lbltotal.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            lbltotal.Appearance.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            lbltotal.Appearance.Options.UseFont = true;
            lbltotal.Appearance.Options.UseTextOptions = true;
            lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            lbltotal.Location = new Point(1197, 121);
            lbltotal.Margin = new Padding(3, 4, 3, 4);
            lbltotal.Name = "lbltotal";
            lbltotal.Size = new Size(167, 28);
            lbltotal.TabIndex = 167;
            lbltotal.Text = "0";
            // 
            // lblsubtotal
            // 
            lblsubtotal.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            lblsubtotal.Appearance.Options.UseTextOptions = true;
            lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            lblsubtotal.Location = new Point(1219, 52);
            lblsubtotal.Margin = new Padding(3, 4, 3, 4);
            lblsubtotal.Name = "lblsubtotal";
            lblsubtotal.Size = new Size(145, 28);
            lblsubtotal.TabIndex = 165;
            lblsubtotal.Text = "0";
            // 
            // GridControl2
            // 
            GridControl2.EmbeddedNavigator.Margin = new Padding(3, 2, 3, 2);
            GridControl2.Location = new Point(21, 12);
            GridControl2.MainView = GridView2;
            GridControl2.Margin = new Padding(3, 2, 3, 2);
            GridControl2.Name = "GridControl2";
            GridControl2.Size = new Size(588, 137);
            GridControl2.TabIndex = 153;
            GridControl2.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView2 });
            // 
            // GridView2
            // 
            GridView2.DetailHeight = 416;
            GridView2.GridControl = GridControl2;
            GridView2.Name = "GridView2";
            GridView2.OptionsView.ShowGroupPanel = false;
            // 
            // Label20
            // 
            Label20.AutoSize = true;
            Label20.Location = new Point(613, 17);
            Label20.Name = "Label20";
            Label20.Size = new Size(101, 19);
            Label20.TabIndex = 164;
            Label20.Text = "Banyak item:";
            // 
            // txtbiaya
            // 
            txtbiaya.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            txtbiaya.Location = new Point(1219, 21);
            txtbiaya.Margin = new Padding(3, 2, 3, 2);
            txtbiaya.Name = "txtbiaya";
            txtbiaya.Size = new Size(145, 27);
            txtbiaya.TabIndex = 163;
            txtbiaya.Text = "0";
            txtbiaya.TextAlign = HorizontalAlignment.Right;
            // 
            // Label19
            // 
            Label19.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label19.AutoSize = true;
            Label19.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label19.Location = new Point(1141, 120);
            Label19.Name = "Label19";
            Label19.Size = new Size(31, 29);
            Label19.TabIndex = 162;
            Label19.Text = "::";
            // 
            // Label18
            // 
            Label18.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label18.AutoSize = true;
            Label18.Location = new Point(1143, 91);
            Label18.Name = "Label18";
            Label18.Size = new Size(21, 19);
            Label18.TabIndex = 161;
            Label18.Text = "::";
            // 
            // Label16
            // 
            Label16.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label16.AutoSize = true;
            Label16.Location = new Point(1143, 24);
            Label16.Name = "Label16";
            Label16.Size = new Size(21, 19);
            Label16.TabIndex = 159;
            Label16.Text = "::";
            // 
            // lblitem
            // 
            lblitem.AutoSize = true;
            lblitem.Location = new Point(743, 17);
            lblitem.Name = "lblitem";
            lblitem.Size = new Size(18, 19);
            lblitem.TabIndex = 158;
            lblitem.Text = "0";
            lblitem.TextAlign = ContentAlignment.TopRight;
            // 
            // Label14
            // 
            Label14.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label14.AutoSize = true;
            Label14.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label14.Location = new Point(1053, 120);
            Label14.Name = "Label14";
            Label14.Size = new Size(74, 29);
            Label14.TabIndex = 157;
            Label14.Text = "Total";
            // 
            // Label13
            // 
            Label13.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label13.AutoSize = true;
            Label13.Location = new Point(1058, 91);
            Label13.Name = "Label13";
            Label13.Size = new Size(47, 19);
            Label13.TabIndex = 156;
            Label13.Text = "Pajak";
            // 
            // Label12
            // 
            Label12.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label12.AutoSize = true;
            Label12.Location = new Point(1058, 57);
            Label12.Name = "Label12";
            Label12.Size = new Size(77, 19);
            Label12.TabIndex = 155;
            Label12.Text = "Sub Total";
            // 
            // Label11
            // 
            Label11.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label11.AutoSize = true;
            Label11.Location = new Point(1054, 21);
            Label11.Name = "Label11";
            Label11.Size = new Size(76, 19);
            Label11.TabIndex = 154;
            Label11.Text = "Potongan";
            // 
            // Label17
            // 
            Label17.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Label17.AutoSize = true;
            Label17.Location = new Point(1142, 51);
            Label17.Name = "Label17";
            Label17.Size = new Size(21, 19);
            Label17.TabIndex = 160;
            Label17.Text = "::";
            // 
            // Panel5
            // 
            Panel5.Controls.Add(LookUpEdit1);
            Panel5.Controls.Add(Label24);
            Panel5.Controls.Add(cbosatuan);
            Panel5.Controls.Add(txttotal);
            Panel5.Controls.Add(txtpotongan);
            Panel5.Controls.Add(txtdiskon3);
            Panel5.Controls.Add(txtdiskon2);
            Panel5.Controls.Add(txtdiskon1);
            Panel5.Controls.Add(txtqty);
            Panel5.Controls.Add(txtnmbarang);
            Panel5.Controls.Add(Label5);
            Panel5.Controls.Add(Label4);
            Panel5.Controls.Add(Label7);
            Panel5.Controls.Add(Label6);
            Panel5.Controls.Add(Label3);
            Panel5.Controls.Add(Label2);
            Panel5.Controls.Add(txtharga);
            Panel5.Controls.Add(Label15);
            Panel5.Controls.Add(Label8);
            Panel5.Dock = DockStyle.Top;
            Panel5.Location = new Point(366, 55);
            Panel5.Margin = new Padding(4);
            Panel5.Name = "Panel5";
            Panel5.Size = new Size(1380, 63);
            Panel5.TabIndex = 166;
            // 
            // LookUpEdit1
            // 
            LookUpEdit1.Location = new Point(1224, 25);
            LookUpEdit1.Margin = new Padding(4);
            LookUpEdit1.Name = "LookUpEdit1";
            LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LookUpEdit1.Size = new Size(141, 32);
            LookUpEdit1.TabIndex = 172;
            // 
            // Label24
            // 
            Label24.AutoSize = true;
            Label24.Location = new Point(1220, 2);
            Label24.Name = "Label24";
            Label24.Size = new Size(64, 19);
            Label24.TabIndex = 171;
            Label24.Text = "Gudang";
            // 
            // cbosatuan
            // 
            cbosatuan.EditValue = "";
            cbosatuan.Location = new Point(591, 25);
            cbosatuan.Margin = new Padding(3, 4, 3, 4);
            cbosatuan.Name = "cbosatuan";
            cbosatuan.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            cbosatuan.Size = new Size(135, 32);
            cbosatuan.TabIndex = 3;
            // 
            // txttotal
            // 
            txttotal.Enabled = false;
            txttotal.Location = new Point(1058, 25);
            txttotal.Margin = new Padding(3, 2, 3, 2);
            txttotal.Name = "txttotal";
            txttotal.Size = new Size(158, 27);
            txttotal.TabIndex = 8;
            txttotal.Text = "0";
            txttotal.TextAlign = HorizontalAlignment.Right;
            // 
            // txtpotongan
            // 
            txtpotongan.Location = new Point(945, 25);
            txtpotongan.Margin = new Padding(3, 2, 3, 2);
            txtpotongan.Name = "txtpotongan";
            txtpotongan.Size = new Size(109, 27);
            txtpotongan.TabIndex = 7;
            txtpotongan.Text = "0";
            txtpotongan.TextAlign = HorizontalAlignment.Right;
            // 
            // txtdiskon3
            // 
            txtdiskon3.Location = new Point(852, 24);
            txtdiskon3.Margin = new Padding(3, 2, 3, 2);
            txtdiskon3.Name = "txtdiskon3";
            txtdiskon3.Size = new Size(61, 27);
            txtdiskon3.TabIndex = 6;
            txtdiskon3.Text = "0";
            txtdiskon3.TextAlign = HorizontalAlignment.Right;
            // 
            // txtdiskon2
            // 
            txtdiskon2.Location = new Point(795, 24);
            txtdiskon2.Margin = new Padding(3, 2, 3, 2);
            txtdiskon2.Name = "txtdiskon2";
            txtdiskon2.Size = new Size(52, 27);
            txtdiskon2.TabIndex = 5;
            txtdiskon2.Text = "0";
            txtdiskon2.TextAlign = HorizontalAlignment.Right;
            // 
            // txtdiskon1
            // 
            txtdiskon1.Location = new Point(732, 24);
            txtdiskon1.Margin = new Padding(3, 2, 3, 2);
            txtdiskon1.Name = "txtdiskon1";
            txtdiskon1.Size = new Size(57, 27);
            txtdiskon1.TabIndex = 4;
            txtdiskon1.Text = "0";
            txtdiskon1.TextAlign = HorizontalAlignment.Right;
            // 
            // txtqty
            // 
            txtqty.Location = new Point(363, 25);
            txtqty.Margin = new Padding(3, 2, 3, 2);
            txtqty.Name = "txtqty";
            txtqty.Size = new Size(108, 27);
            txtqty.TabIndex = 1;
            txtqty.Text = "0";
            txtqty.TextAlign = HorizontalAlignment.Right;
            // 
            // txtnmbarang
            // 
            txtnmbarang.Location = new Point(33, 26);
            txtnmbarang.Margin = new Padding(3, 2, 3, 2);
            txtnmbarang.Name = "txtnmbarang";
            txtnmbarang.Size = new Size(318, 27);
            txtnmbarang.TabIndex = 0;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new Point(732, 1);
            Label5.Name = "Label5";
            Label5.Size = new Size(57, 19);
            Label5.TabIndex = 161;
            Label5.Text = "Diskon";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(586, 1);
            Label4.Name = "Label4";
            Label4.Size = new Size(57, 19);
            Label4.TabIndex = 159;
            Label4.Text = "Satuan";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new Point(1054, 0);
            Label7.Name = "Label7";
            Label7.Size = new Size(45, 19);
            Label7.TabIndex = 165;
            Label7.Text = "Total";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new Point(941, 2);
            Label6.Name = "Label6";
            Label6.Size = new Size(76, 19);
            Label6.TabIndex = 163;
            Label6.Text = "Potongan";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(368, 2);
            Label3.Name = "Label3";
            Label3.Size = new Size(34, 19);
            Label3.TabIndex = 158;
            Label3.Text = "Qty";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(30, 2);
            Label2.Name = "Label2";
            Label2.Size = new Size(58, 19);
            Label2.TabIndex = 157;
            Label2.Text = "Barang";
            // 
            // txtharga
            // 
            txtharga.Location = new Point(477, 25);
            txtharga.Margin = new Padding(3, 2, 3, 2);
            txtharga.Name = "txtharga";
            txtharga.Size = new Size(109, 27);
            txtharga.TabIndex = 2;
            txtharga.Text = "0";
            txtharga.TextAlign = HorizontalAlignment.Right;
            // 
            // Label15
            // 
            Label15.AutoSize = true;
            Label15.Location = new Point(482, 2);
            Label15.Name = "Label15";
            Label15.Size = new Size(51, 19);
            Label15.TabIndex = 169;
            Label15.Text = "Harga";
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new Point(919, 26);
            Label8.Name = "Label8";
            Label8.Size = new Size(25, 19);
            Label8.TabIndex = 168;
            Label8.Text = "%";
            // 
            // Panel6
            // 
            Panel6.Controls.Add(XtraTabControl1);
            Panel6.Dock = DockStyle.Fill;
            Panel6.Location = new Point(366, 118);
            Panel6.Margin = new Padding(4);
            Panel6.Name = "Panel6";
            Panel6.Size = new Size(1380, 505);
            Panel6.TabIndex = 167;
            // 
            // XtraTabControl1
            // 
            XtraTabControl1.Dock = DockStyle.Fill;
            XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top;
            XtraTabControl1.Location = new Point(0, 0);
            XtraTabControl1.Name = "XtraTabControl1";
            XtraTabControl1.SelectedTabPage = XtraTabPage1;
            XtraTabControl1.Size = new Size(1380, 505);
            XtraTabControl1.TabIndex = 0;
            XtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] { XtraTabPage1, XtraTabPage2 });
            // 
            // XtraTabPage1
            // 
            XtraTabPage1.Controls.Add(ListView1);
            XtraTabPage1.Name = "XtraTabPage1";
            XtraTabPage1.Size = new Size(1346, 503);
            XtraTabPage1.Text = "ITEM";
            // 
            // ListView1
            // 
            ListView1.BackColor = Color.FromArgb(224, 224, 224);
            ListView1.Dock = DockStyle.Fill;
            ListView1.ForeColor = Color.Black;
            ListView1.FullRowSelect = true;
            ListView1.GridLines = true;
            ListView1.HideSelection = false;
            ListView1.Location = new Point(0, 0);
            ListView1.Margin = new Padding(3, 4, 3, 4);
            ListView1.Name = "ListView1";
            ListView1.Size = new Size(2019, 755);
            ListView1.TabIndex = 149;
            ListView1.UseCompatibleStateImageBehavior = false;
            ListView1.View = View.List;
            // 
            // XtraTabPage2
            // 
            XtraTabPage2.Controls.Add(GridControl1);
            XtraTabPage2.Name = "XtraTabPage2";
            XtraTabPage2.Size = new Size(1346, 503);
            XtraTabPage2.Text = "BATCHNUMBER";
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.Location = new Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(2019, 755);
            GridControl1.TabIndex = 0;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // GridView1
            // 
            GridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { ColKodeBarang, NamaBarang, BatchNumber, TanggalProduksi, TanggalExpired, Qty, Satuan, KonversiBatch });
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowGroupPanel = false;
            // 
            // ColKodeBarang
            // 
            ColKodeBarang.Caption = "KodeBarang";
            ColKodeBarang.FieldName = "KodeBarang";
            ColKodeBarang.MinWidth = 30;
            ColKodeBarang.Name = "ColKodeBarang";
            ColKodeBarang.UnboundDataType = typeof(string);
            ColKodeBarang.Visible = true;
            ColKodeBarang.VisibleIndex = 0;
            ColKodeBarang.Width = 126;
            // 
            // NamaBarang
            // 
            NamaBarang.Caption = "NamaBarang";
            NamaBarang.FieldName = "NamaBarang";
            NamaBarang.MinWidth = 30;
            NamaBarang.Name = "NamaBarang";
            NamaBarang.UnboundDataType = typeof(string);
            NamaBarang.Visible = true;
            NamaBarang.VisibleIndex = 1;
            NamaBarang.Width = 494;
            // 
            // BatchNumber
            // 
            BatchNumber.Caption = "BatchNumber";
            BatchNumber.FieldName = "BatchNumber";
            BatchNumber.MinWidth = 30;
            BatchNumber.Name = "BatchNumber";
            BatchNumber.UnboundDataType = typeof(string);
            BatchNumber.Visible = true;
            BatchNumber.VisibleIndex = 2;
            BatchNumber.Width = 148;
            // 
            // TanggalProduksi
            // 
            TanggalProduksi.Caption = "TanggalProduksi";
            TanggalProduksi.FieldName = "TanggalProduksi";
            TanggalProduksi.MinWidth = 30;
            TanggalProduksi.Name = "TanggalProduksi";
            TanggalProduksi.UnboundDataType = typeof(DateTime);
            TanggalProduksi.Visible = true;
            TanggalProduksi.VisibleIndex = 3;
            TanggalProduksi.Width = 149;
            // 
            // TanggalExpired
            // 
            TanggalExpired.Caption = "TanggalExpired";
            TanggalExpired.FieldName = "TanggalExpired";
            TanggalExpired.MinWidth = 30;
            TanggalExpired.Name = "TanggalExpired";
            TanggalExpired.UnboundDataType = typeof(DateTime);
            TanggalExpired.Visible = true;
            TanggalExpired.VisibleIndex = 4;
            TanggalExpired.Width = 154;
            // 
            // Qty
            // 
            Qty.Caption = "Qty";
            Qty.FieldName = "Qty";
            Qty.MinWidth = 30;
            Qty.Name = "Qty";
            Qty.UnboundDataType = typeof(decimal);
            Qty.Visible = true;
            Qty.VisibleIndex = 5;
            Qty.Width = 114;
            // 
            // Satuan
            // 
            Satuan.Caption = "Satuan";
            Satuan.FieldName = "Satuan";
            Satuan.MinWidth = 30;
            Satuan.Name = "Satuan";
            Satuan.UnboundDataType = typeof(string);
            Satuan.Visible = true;
            Satuan.VisibleIndex = 6;
            Satuan.Width = 123;
            // 
            // KonversiBatch
            // 
            KonversiBatch.Caption = "KonversiBatch";
            KonversiBatch.FieldName = "Konversi";
            KonversiBatch.MinWidth = 30;
            KonversiBatch.Name = "KonversiBatch";
            KonversiBatch.UnboundDataType = typeof(decimal);
            KonversiBatch.Width = 112;
            // 
            // FEDITPEMBELIAN
            // 
            AutoScaleDimensions = new SizeF(9F, 19F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1746, 856);
            Controls.Add(Panel6);
            Controls.Add(Panel5);
            Controls.Add(Panel4);
            Controls.Add(Panel2);
            Controls.Add(Panel3);
            Controls.Add(Panel1);
            IconOptions.Icon = (Icon)resources.GetObject("FEDITPEMBELIAN.IconOptions.Icon");
            Margin = new Padding(3, 4, 3, 4);
            Name = "FEDITPEMBELIAN";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "EDIT PEMBELIAN";
            WindowState = FormWindowState.Maximized;
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            Panel3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)lookupsupplier.Properties).EndInit();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
            Panel4.ResumeLayout(false);
            Panel4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl2).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView2).EndInit();
            Panel5.ResumeLayout(false);
            Panel5.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).EndInit();
            Panel6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)XtraTabControl1).EndInit();
            XtraTabControl1.ResumeLayout(false);
            XtraTabPage1.ResumeLayout(false);
            XtraTabPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ResumeLayout(false);
        }

        internal virtual Panel Panel3
        {
            get
            {
                return _Panel3;
            }

            // Each setter is marked Synchronized, so assigning the control locks the form
            // instance. This setter only stores the control; the setters below that attach
            // handlers do more.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel3 = value;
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

        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            // The exit handler is removed from the outgoing button before the new one is stored
            // and hooked up. This keeps a reassignment from leaving the handler on two buttons or
            // subscribed twice.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = Button2_Click;
                if (_Button2 != null)
                {
                    _Button2.Click -= handler;
                }

                _Button2 = value;
                if (_Button2 != null)
                {
                    _Button2.Click += handler;
                }
            }
        }

        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }

            // Button1_Click runs the whole save sequence; it is re-hooked here whenever the button
            // instance is replaced.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = Button1_Click;
                if (_Button1 != null)
                {
                    _Button1.Click -= handler;
                }

                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += handler;
                }
            }
        }

        internal virtual TextBox txtnoasli
        {
            get
            {
                return _txtnoasli;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtnoasli = value;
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

        internal virtual DateTimePicker dtjatuhtempo
        {
            get
            {
                return _dtjatuhtempo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtjatuhtempo = value;
            }
        }

        internal virtual DateTimePicker dttanggal
        {
            get
            {
                return _dttanggal;
            }

            // On Leave, the date picker runs the closed-books check in dttanggal_Leave.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = dttanggal_Leave;
                if (_dttanggal != null)
                {
                    _dttanggal.Leave -= handler;
                }

                _dttanggal = value;
                if (_dttanggal != null)
                {
                    _dttanggal.Leave += handler;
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

        internal virtual DevExpress.XtraEditors.LookUpEdit lookupsupplier
        {
            get
            {
                return _lookupsupplier;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lookupsupplier = value;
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

        internal virtual Panel Panel4
        {
            get
            {
                return _Panel4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel4 = value;
            }
        }

        internal virtual DevExpress.XtraEditors.LabelControl lbltotal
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

        internal virtual DevExpress.XtraEditors.LabelControl lblsubtotal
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

        internal virtual DevExpress.XtraGrid.GridControl GridControl2
        {
            get
            {
                return _GridControl2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridControl2 = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView2
        {
            get
            {
                return _GridView2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView2 = value;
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

        internal virtual TextBox txtbiaya
        {
            get
            {
                return _txtbiaya;
            }

            // Any edit of the cost box raises txtbiaya_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtbiaya_TextChanged;
                if (_txtbiaya != null)
                {
                    _txtbiaya.TextChanged -= handler;
                }

                _txtbiaya = value;
                if (_txtbiaya != null)
                {
                    _txtbiaya.TextChanged += handler;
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

        internal virtual DevExpress.XtraEditors.ComboBoxEdit cbosatuan
        {
            get
            {
                return _cbosatuan;
            }

            // Three handlers run the same msbarangkonversi lookup: two on SelectedIndexChanged and
            // one on TextChanged. Picking one unit from the list can therefore query the database
            // up to three times. KeyPress handles Enter, filling an empty unit with the first
            // choice.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = cbosatuan_SelectedIndexChanged_1;
                EventHandler handler2 = cbosatuan_SelectedIndexChanged;
                KeyPressEventHandler handler3 = cbosatuan_KeyPress;
                EventHandler handler4 = cbosatuan_TextChanged;
                if (_cbosatuan != null)
                {
                    _cbosatuan.SelectedIndexChanged -= handler;
                    _cbosatuan.SelectedIndexChanged -= handler2;
                    _cbosatuan.KeyPress -= handler3;
                    _cbosatuan.TextChanged -= handler4;
                }

                _cbosatuan = value;
                if (_cbosatuan != null)
                {
                    _cbosatuan.SelectedIndexChanged += handler;
                    _cbosatuan.SelectedIndexChanged += handler2;
                    _cbosatuan.KeyPress += handler3;
                    _cbosatuan.TextChanged += handler4;
                }
            }
        }

        internal virtual TextBox txttotal
        {
            get
            {
                return _txttotal;
            }

            // Changes to the line total, which is disabled for typing and set in code, raise
            // txttotal_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txttotal_TextChanged;
                if (_txttotal != null)
                {
                    _txttotal.TextChanged -= handler;
                }

                _txttotal = value;
                if (_txttotal != null)
                {
                    _txttotal.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtpotongan
        {
            get
            {
                return _txtpotongan;
            }

            // In the cut box, Enter commits the whole line through txtpotongan_KeyPress, and each
            // text change raises txtpotongan_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtpotongan_TextChanged;
                KeyPressEventHandler handler2 = txtpotongan_KeyPress;
                if (_txtpotongan != null)
                {
                    _txtpotongan.TextChanged -= handler;
                    _txtpotongan.KeyPress -= handler2;
                }

                _txtpotongan = value;
                if (_txtpotongan != null)
                {
                    _txtpotongan.TextChanged += handler;
                    _txtpotongan.KeyPress += handler2;
                }
            }
        }

        internal virtual TextBox txtdiskon3
        {
            get
            {
                return _txtdiskon3;
            }

            // In the third discount box, Enter moves focus to the cut box and text changes trigger
            // hitungtotal.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdiskon3_TextChanged;
                KeyPressEventHandler handler2 = txtdiskon3_KeyPress;
                if (_txtdiskon3 != null)
                {
                    _txtdiskon3.TextChanged -= handler;
                    _txtdiskon3.KeyPress -= handler2;
                }

                _txtdiskon3 = value;
                if (_txtdiskon3 != null)
                {
                    _txtdiskon3.TextChanged += handler;
                    _txtdiskon3.KeyPress += handler2;
                }
            }
        }

        internal virtual TextBox txtdiskon2
        {
            get
            {
                return _txtdiskon2;
            }

            // In the second discount box, Enter moves focus to the third discount and text changes
            // trigger hitungtotal.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdiskon2_TextChanged;
                KeyPressEventHandler handler2 = txtdiskon2_KeyPress;
                if (_txtdiskon2 != null)
                {
                    _txtdiskon2.TextChanged -= handler;
                    _txtdiskon2.KeyPress -= handler2;
                }

                _txtdiskon2 = value;
                if (_txtdiskon2 != null)
                {
                    _txtdiskon2.TextChanged += handler;
                    _txtdiskon2.KeyPress += handler2;
                }
            }
        }

        internal virtual TextBox txtdiskon1
        {
            get
            {
                return _txtdiskon1;
            }

            // In the first discount box, Enter moves focus to the second discount and text changes
            // raise txtdiskon1_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdiskon1_TextChanged;
                KeyPressEventHandler handler2 = txtdiskon1_KeyPress;
                if (_txtdiskon1 != null)
                {
                    _txtdiskon1.TextChanged -= handler;
                    _txtdiskon1.KeyPress -= handler2;
                }

                _txtdiskon1 = value;
                if (_txtdiskon1 != null)
                {
                    _txtdiskon1.TextChanged += handler;
                    _txtdiskon1.KeyPress += handler2;
                }
            }
        }

        internal virtual TextBox txtqty
        {
            get
            {
                return _txtqty;
            }

            // In the qty box, Enter moves focus to the price box and text changes raise
            // txtqty_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtqty_TextChanged;
                KeyPressEventHandler handler2 = txtqty_KeyPress;
                if (_txtqty != null)
                {
                    _txtqty.TextChanged -= handler;
                    _txtqty.KeyPress -= handler2;
                }

                _txtqty = value;
                if (_txtqty != null)
                {
                    _txtqty.TextChanged += handler;
                    _txtqty.KeyPress += handler2;
                }
            }
        }

        internal virtual TextBox txtnmbarang
        {
            get
            {
                return _txtnmbarang;
            }

            // The item name box has three handlers. TextChanged goes to the empty
            // TextBox1_TextChanged. Enter opens the product search, and Leave loads the units,
            // price history and accounts for Koneksi.kodebarang.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = TextBox1_TextChanged;
                KeyPressEventHandler handler2 = txtnmbarang_KeyPress;
                EventHandler handler3 = txtnmbarang_Leave;
                if (_txtnmbarang != null)
                {
                    _txtnmbarang.TextChanged -= handler;
                    _txtnmbarang.KeyPress -= handler2;
                    _txtnmbarang.Leave -= handler3;
                }

                _txtnmbarang = value;
                if (_txtnmbarang != null)
                {
                    _txtnmbarang.TextChanged += handler;
                    _txtnmbarang.KeyPress += handler2;
                    _txtnmbarang.Leave += handler3;
                }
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

        internal virtual TextBox txtharga
        {
            get
            {
                return _txtharga;
            }

            // In the price box, Enter moves focus to the unit box and text changes raise
            // txtharga_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtharga_TextChanged;
                KeyPressEventHandler handler2 = txtharga_KeyPress;
                if (_txtharga != null)
                {
                    _txtharga.TextChanged -= handler;
                    _txtharga.KeyPress -= handler2;
                }

                _txtharga = value;
                if (_txtharga != null)
                {
                    _txtharga.TextChanged += handler;
                    _txtharga.KeyPress += handler2;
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

        internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEdit1
        {
            get
            {
                return _LookUpEdit1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LookUpEdit1 = value;
            }
        }

        internal virtual DateTimePicker tanggalmasuk
        {
            get
            {
                return _tanggalmasuk;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _tanggalmasuk = value;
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

        internal virtual TextBox lblpajak
        {
            get
            {
                return _lblpajak;
            }

            // The tax box is editable, and its changes raise lblpajak_TextChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = lblpajak_TextChanged;
                if (_lblpajak != null)
                {
                    _lblpajak.TextChanged -= handler;
                }

                _lblpajak = value;
                if (_lblpajak != null)
                {
                    _lblpajak.TextChanged += handler;
                }
            }
        }

        internal virtual DevExpress.XtraTab.XtraTabControl XtraTabControl1
        {
            get
            {
                return _XtraTabControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabControl1 = value;
            }
        }

        internal virtual DevExpress.XtraTab.XtraTabPage XtraTabPage1
        {
            get
            {
                return _XtraTabPage1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabPage1 = value;
            }
        }

        internal virtual ListView ListView1
        {
            get
            {
                return _ListView1;
            }

            // Double-clicking a line in ListView1 pulls it back into the entry row; selection
            // changes raise ListView1_SelectedIndexChanged.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = ListView1_SelectedIndexChanged;
                EventHandler handler2 = ListView1_DoubleClick;
                if (_ListView1 != null)
                {
                    _ListView1.SelectedIndexChanged -= handler;
                    _ListView1.DoubleClick -= handler2;
                }

                _ListView1 = value;
                if (_ListView1 != null)
                {
                    _ListView1.SelectedIndexChanged += handler;
                    _ListView1.DoubleClick += handler2;
                }
            }
        }

        internal virtual DevExpress.XtraTab.XtraTabPage XtraTabPage2
        {
            get
            {
                return _XtraTabPage2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabPage2 = value;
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

        internal virtual DevExpress.XtraGrid.Columns.GridColumn ColKodeBarang
        {
            get
            {
                return _ColKodeBarang;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKodeBarang = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn NamaBarang
        {
            get
            {
                return _NamaBarang;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _NamaBarang = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn BatchNumber
        {
            get
            {
                return _BatchNumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BatchNumber = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn TanggalProduksi
        {
            get
            {
                return _TanggalProduksi;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TanggalProduksi = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn TanggalExpired
        {
            get
            {
                return _TanggalExpired;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TanggalExpired = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn Qty
        {
            get
            {
                return _Qty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Qty = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn Satuan
        {
            get
            {
                return _Satuan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Satuan = value;
            }
        }

        internal virtual DevExpress.XtraGrid.Columns.GridColumn KonversiBatch
        {
            get
            {
                return _KonversiBatch;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _KonversiBatch = value;
            }
        }

        /// <summary>
        /// list_view adds the 22 columns first so rows added later line up with their headers. Then
        /// the supplier and warehouse lookups and the batch table are built. Removing XtraTabPage2
        /// from TabPages hides the BATCHNUMBER tab, while the page and its grid stay alive for
        /// later use.
        /// </summary>
        private void FEDITPEMBELIAN_Load(object sender, EventArgs e)
        {
            list_view();
            isilookupsupplier();
            isilookupgudang();
            isigridview1();
            XtraTabControl1.TabPages.Remove(XtraTabPage2);
        }

        /// <summary>
        /// Copies the selected line back into the entry row and removes it from the list, so
        /// re-committing it does not create a duplicate. A row must be selected: SelectedItems[0]
        /// throws when the selection is empty. Subitem indexes follow the column order built in
        /// list_view.
        /// </summary>
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            Koneksi.kodebarang = ListView1.SelectedItems[0].SubItems[0].Text;
            txtnmbarang.Text = ListView1.SelectedItems[0].SubItems[1].Text;
            // Numeric subitems go through ToDecimal, so text that is not a number throws here,
            // after the code and name fields have already been changed.
            txtqty.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[2].Text));
            // Setting the unit text fires cbosatuan_TextChanged, which can overwrite txtharga and
            // konversi from msbarangkonversi. That is why the price (next line) and konversi
            // (subitem 15 below) are assigned after this, restoring the line's own stored values.
            cbosatuan.Text = ListView1.SelectedItems[0].SubItems[3].Text;
            txtharga.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[4].Text));
            txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[5].Text));
            txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[6].Text));
            txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[7].Text));
            txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[8].Text));
            txttotal.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[9].Text));
            // Koneksi.PPN is the shared "Y"/other flag that hitungpajakdetail reads when the line
            // is committed again.
            Koneksi.PPN = ListView1.SelectedItems[0].SubItems[10].Text;
            pajak_detail = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[11].Text);
            kodeakunpenjualan = ListView1.SelectedItems[0].SubItems[12].Text;
            kodeakunhpp = ListView1.SelectedItems[0].SubItems[13].Text;
            kodeakunpersediaan = ListView1.SelectedItems[0].SubItems[14].Text;
            konversi = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[15].Text);
            kodeakunpotongan = ListView1.SelectedItems[0].SubItems[16].Text;
            // Subitem 17 holds kodelokasi, the lookup's ValueMember, so assigning it as EditValue
            // selects the matching warehouse.
            LookUpEdit1.EditValue = ListView1.SelectedItems[0].SubItems[17].Text;
            // Setting "N" makes cekbatchnumber skip the batch lookup when this line is committed
            // again.
            bnumber = "N";
            // Until the line is committed again with Enter in the cut box, it is missing from
            // ListView1, and therefore from any save.
            ListView1.SelectedItems[0].Remove();
            // Totals are recomputed right away, so they no longer include the removed line.
            hitungsub();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // The form closes only on Yes. Lines entered but not saved are dropped with the form.
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari PO?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        public void cari_barang()
        {
            // Spaces become SQL-style wildcards and apostrophes are doubled so they survive inside
            // the quoted filter literal. For example, typing `gula pasir` gives `gula%pasir`, so
            // the filter is `like '%gula%pasir%'`: names or codes containing both words in that
            // order match.
            string kata = txtnmbarang.Text.Replace(" ", "%").Replace("'", "''");
            // The filter goes onto FLISTBARANGBELI's grid, so that form opens already narrowed to
            // matches on name or code.
            My.MyProject.Forms.FLISTBARANGBELI.GridView1.ActiveFilterString = "[NamaBarang] like '%" + kata + "%' or [KodeBarang] like '%" + kata + "%' ";
        }

        public void isigridview1()
        {
            // Columns added by name alone get the string type, so batch quantities and dates are
            // held as text in dt. Calling this again replaces dt with a new empty table.
            dt = new DataTable();
            dt.Columns.Add("KodeBarang");
            dt.Columns.Add("NamaBarang");
            dt.Columns.Add("BatchNumber");
            dt.Columns.Add("TanggalProduksi");
            dt.Columns.Add("TanggalExpired");
            dt.Columns.Add("Qty");
            dt.Columns.Add("Satuan");
            dt.Columns.Add("Konversi");
            // ForceInitialize makes the grid finish building its view now, so Columns["Qty"] can
            // be reached before any DataSource is bound.
            GridControl1.ForceInitialize();
            DevExpress.XtraGrid.Views.Grid.GridView view = GridView1;
            view.OptionsView.ShowFooter = true;
            // Adds a footer total and a group total for Qty with two decimals. For example, rows
            // holding 1.5 and 2 show 3.50.
            view.Columns["Qty"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Qty", "{0:n2}");
            view.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "Qty", view.Columns["Qty"], "{0:n2}");
        }

        /// <summary>
        /// Turns off editing for every column currently in the price-history grid. It only affects
        /// columns that exist when it runs, so it must run after a DataSource has created them.
        /// </summary>
        public void Read_only()
        {
            for (int i = 0; i <= GridView2.Columns.Count - 1; i++)
            {
                GridView2.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// Rebuilding dt before binding discards any batch rows held from an earlier item.
        /// </summary>
        public void isibatchnumberedit()
        {
            isigridview1();
            GridControl1.DataSource = dt;
        }

        /// <summary>
        /// Decides whether the line in the entry row needs batch entry. "N" (a line pulled back by
        /// double-click) skips the database lookup, and the "Y" test at the end then does not open
        /// the batch form.
        /// </summary>
        public void cekbatchnumber()
        {
            if (Operators.CompareString(bnumber, "N", false) == 0)
                return;
            try
            {
                Koneksi.bukaDB();
                // Uses its own disposable command rather than the shared Koneksi.sqlCommand, so it
                // leaves the shared command's text and parameters untouched.
                using (var cmd = new MySqlCommand("select batchnumber from msbarang where kodebarang = @kodebarang", Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                    // Only the exact, case-sensitive flag "Y" counts. A missing item, a DBNull
                    // flag or any other value gives "", because Convert.ToString maps null to "".
                    bnumber = Operators.CompareString(Convert.ToString(cmd.ExecuteScalar()), "Y", false) == 0 ? "Y" : "";
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            // A database error leaves bnumber unchanged from what it was before the call, so this
            // test then follows that old value.
            if (Operators.CompareString(bnumber, "Y", false) == 0)
            {
                var batch = My.MyProject.Forms.FEDITBATCHNUMBERBELI;
                batch.Show();
                // The batch form is shown, pointed at the current item code, and asked to load its
                // batch grid. txtpotongan_KeyPress then returns without adding the line.
                batch.lpbarang.EditValue = Koneksi.kodebarang;
                batch.isibatchnumberedit();
            }
        }

        /// <summary>
        /// Loads the warehouses of the division shown on Form1's divisi caption into LookUpEdit1.
        /// Only rows with dlt '0' are loaded, ordered by code.
        /// </summary>
        public void isilookupgudang()
        {
            DataTable tabel = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where kodedivisi = @kodedivisi and dlt = '0' order by kodelokasi";
                using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    adapter.SelectCommand.Parameters.AddWithValue("@kodedivisi", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.divisi).Caption);
                    adapter.Fill(tabel);
                }
                DevExpress.XtraEditors.LookUpEdit lookup = LookUpEdit1;
                // The DataSource is cleared before reassigning so the lookup rebinds to the new
                // table instead of keeping its old one.
                lookup.Properties.DataSource = null;
                lookup.Properties.DataSource = tabel;
                // Column 0 (kodelokasi) is the stored value and column 1 (lokasi) is what the user
                // sees. isitabel reads kodelokasi back with GetColumnValue.
                lookup.Properties.ValueMember = tabel.Columns[0].ColumnName;
                lookup.Properties.DisplayMember = tabel.Columns[1].ColumnName;
                lookup.Properties.AutoSearchColumnIndex = 1;
                lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
                lookup.Properties.BestFit();
                // ItemIndex 0 preselects the first warehouse in code order.
                lookup.ItemIndex = 0;
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Enter moves from qty to price. Together with the handlers below this forms the Enter
        /// chain: qty, price, unit, three discounts, cut, then commit.
        /// </summary>
        private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtharga.Focus();
            }
        }

        /// <summary>
        /// Looks up the conversion factor and unit price for the current item and unit. A match
        /// overwrites txtharga, hbkonversi and konversi. With no match all three keep their old
        /// values, and with several matching rows the last one read wins.
        /// </summary>
        private void cbosatuan_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select konversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and dlt = '0'";
                // The command object is shared across the form and the Koneksi helpers, so old
                // parameters must be cleared before adding new ones or names would repeat.
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        txtharga.Text = Conversions.ToString(Koneksi.sqlReader["hbkonversi"]);
                        hbkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                        konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cbosatuan.Focus();
            }
        }

        /// <summary>
        /// On Enter with an empty unit, the first unit loaded by isisatuan is filled in. Setting
        /// that text fires the unit lookup handlers, which bring in its price and conversion
        /// factor.
        /// </summary>
        private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (Operators.CompareString(cbosatuan.Text, "", false) == 0)
                {
                    // This needs at least one item in the list. After bersihdetail, and before
                    // isisatuan reloads the list, Items is empty and indexing it throws.
                    cbosatuan.Text = Conversions.ToString(cbosatuan.Properties.Items[0]);
                }
                txtdiskon1.Focus();
            }
        }

        private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtdiskon2.Focus();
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
        /// Any change to the second discount recomputes the line total through hitungtotal.
        /// </summary>
        private void txtdiskon2_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                txtpotongan.Focus();
            }
        }

        /// <summary>
        /// Any change to the third discount recomputes the line total the same way.
        /// </summary>
        private void txtdiskon3_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        /// <summary>
        /// Enter in the cut box commits the line in the entry row to ListView1.
        /// </summary>
        private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // A line with no item name is not committed; focus goes back to the name box
                // instead.
                if (Operators.CompareString(txtnmbarang.Text, "", false) == 0)
                {
                    txtnmbarang.Focus();
                    return;
                }
                // A batch-tracked item ("Y") stops here and the batch form takes over, so nothing
                // is added to ListView1 by this handler.
                cekbatchnumber();
                if (Operators.CompareString(bnumber, "Y", false) == 0)
                    return;
                // isitabel must read the entry row before bersihdetail clears it. The item count
                // and hitungsub then run on the updated list.
                isitabel();
                bersihdetail();
                lblitem.Text = Conversions.ToString(ListView1.Items.Count);
                hitungsub();
            }
        }

        /// <summary>
        /// Second handler on the same SelectedIndexChanged event, running the identical lookup. Its
        /// result is the same as the first handler's, with the last matching row winning.
        /// </summary>
        private void cbosatuan_SelectedIndexChanged(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select konversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        txtharga.Text = Conversions.ToString(Koneksi.sqlReader["hbkonversi"]);
                        hbkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                        konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Offers to store a changed purchase price. It acts only when txtharga differs from
        /// hbkonversi and the user answers Yes, and then writes the new price to msbarangkonversi
        /// for this item and unit. Non-numeric txtharga makes ToDecimal throw before the prompt
        /// appears.
        /// </summary>
        public void cekharga()
        {
            if (decimal.Compare(Conversions.ToDecimal(txtharga.Text), hbkonversi) != 0 && Interaction.MsgBox("Terjadi Perubahan Harga!, Update?", MsgBoxStyle.YesNo, "KONFIRMASI UPDATE") == MsgBoxResult.Yes)
            {
                // The shared reader is closed first because the connection cannot run a new
                // command while a reader is still open on it.
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.bukaDB();
                    Koneksi.sqlCommand = new MySqlCommand("update msbarangkonversi set hbkonversi = @hbkonversi where kodebarang = @kodebarang and satuan = @satuan", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@hbkonversi", Conversions.ToDecimal(txtharga.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                    // The update runs through ExecuteReader; the following Read just moves past
                    // the empty result.
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                    Koneksi.TutupDB();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    Exception err = ex;
                    Koneksi.TutupDB();
                    Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }
            }
        }

        /// <summary>
        /// Shows up to three past invoice prices for the selected supplier and current item, newest
        /// first, from vwhistorihargapi. The adapter runs on Koneksi.konek, while the open and
        /// close calls work on Koneksi's connection helpers.
        /// </summary>
        public void carihistory()
        {
            try
            {
                Koneksi.bukaDB();
                MySqlDataAdapter adapter = new MySqlDataAdapter("select tanggalfaktur as tgl, satuan, hargasatuan from vwhistorihargapi where kodesupplier = @kodesupplier and kodebarang = @kodebarang order by tanggalfaktur desc limit 3", Koneksi.konek);
                // The supplier code comes from the lookup's kodesupplier column, so a supplier
                // must be selected for the parameter to have a value.
                adapter.SelectCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
                adapter.SelectCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                DataTable tabel = new DataTable();
                adapter.Fill(tabel);
                GridControl2.DataSource = tabel;
                // The unit-price column is shown as a number with two decimals. For example, 12500
                // displays as 12,500.00 under a culture that groups with commas.
                GridView2.Columns["hargasatuan"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView2.Columns["hargasatuan"].DisplayFormat.FormatString = "N2";
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Reads the item's sales, cost and stock account codes from msbarang into the form fields
        /// that isitabel copies into subitems 12 to 14. If no undeleted row matches, the previous
        /// codes stay.
        /// </summary>
        public void isiakun()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from msbarang where kodebarang = @kodebarang and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakunpenjualan = Conversions.ToString(Koneksi.sqlReader["kodeakunpenjualan"]);
                        kodeakunhpp = Conversions.ToString(Koneksi.sqlReader["kodeakunhpp"]);
                        kodeakunpersediaan = Conversions.ToString(Koneksi.sqlReader["kodeakunpersediaan"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Fills the unit list with every undeleted unit defined for the current item in
        /// msbarangkonversi.
        /// </summary>
        public void isisatuan()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select satuan from msbarangkonversi where kodebarang = @kodebarang and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                // The list is cleared after the query runs but before reading. A new item
                // therefore never inherits the previous item's units, and with no rows the list
                // stays empty.
                cbosatuan.Properties.Items.Clear();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        cbosatuan.Properties.Items.Add(Koneksi.sqlReader["satuan"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Enter records "PI" in Koneksi.transaksi, then applies the name filter and shows the
        /// product search form in front.
        /// </summary>
        private void txtnmbarang_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                Koneksi.transaksi = "PI";
                cari_barang();
                My.MyProject.Forms.FLISTBARANGBELI.Show();
                My.MyProject.Forms.FLISTBARANGBELI.Focus();
            }
        }

        /// <summary>
        /// Loads the undeleted suppliers with code, name, address and phone into lookupsupplier,
        /// ordered by code. It is bound the same way as the warehouse lookup.
        /// </summary>
        public void isilookupsupplier()
        {
            DataTable tabel = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodesupplier, namasupplier, alamat, telp from mssupplier where dlt = '0' order by kodesupplier";
                using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    adapter.Fill(tabel);
                }
                DevExpress.XtraEditors.LookUpEdit lookup = lookupsupplier;
                lookup.Properties.DataSource = null;
                lookup.Properties.DataSource = tabel;
                // kodesupplier is the value member. Both the header save and carihistory read it
                // back with GetColumnValue("kodesupplier").
                lookup.Properties.ValueMember = tabel.Columns[0].ColumnName;
                lookup.Properties.DisplayMember = tabel.Columns[1].ColumnName;
                lookup.Properties.AutoSearchColumnIndex = 1;
                lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
                lookup.Properties.BestFit();
                lookup.ItemIndex = 0;
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Blocks invoice dates that fall in a closed accounting month. If mstutupbuku has an
        /// undeleted row for the picked month and year, the user is warned and the date is reset to
        /// now.
        /// </summary>
        private void dttanggal_Leave(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // Month and year are formatted from the picker, so only digits are built into the
                // query. A date in March of a year gives bulan '03' and the four-digit year.
                Koneksi.sqlCommand.CommandText = "select * from mstutupbuku where bulan = '" + Strings.Format(dttanggal.Value, "MM") + "' and tahun = '" + Strings.Format(dttanggal.Value, "yyyy") + "' and dlt = '0'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    // The warning and reset run once per matching row, so two closing rows for the
                    // same month show the message twice.
                    while (Koneksi.sqlReader.Read())
                    {
                        Interaction.MsgBox("Sudah Terdapat Tutup Buku", MsgBoxStyle.Information, "Perhatian");
                        dttanggal.Value = DateAndTime.Now;
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Same lookup as the selection handlers, but it fires on every text change, including each
        /// typed character. A partial unit name usually matches no row, which leaves price and
        /// conversion unchanged until the full unit is typed.
        /// </summary>
        private void cbosatuan_TextChanged(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select konversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        txtharga.Text = Conversions.ToString(Koneksi.sqlReader["hbkonversi"]);
                        hbkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                        konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// All three loads key on Koneksi.kodebarang. It must hold the chosen item when focus
        /// leaves the name box; bersihdetail clears it and the double-click handler sets it.
        /// </summary>
        private void txtnmbarang_Leave(object sender, EventArgs e)
        {
            isisatuan();
            carihistory();
            isiakun();
        }

        /// <summary>
        /// Sets this line's tax from the shared Koneksi.PPN flag: 10 percent of the line total when
        /// the flag is exactly "Y", otherwise zero.
        /// </summary>
        public void hitungpajakdetail()
        {
            if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
            {
                // The total goes through double for the multiplication. For example, 250000 gives
                // 0.1 × 250000 = 25000, so pajak_detail becomes 25000.
                pajak_detail = new decimal(0.1 * Convert.ToDouble(Conversions.ToDecimal(txttotal.Text)));
                return;
            }
            pajak_detail = 0m;
        }

        /// <summary>
        /// Adds the entry row as a new ListView1 line. Tax and cost figures are computed first so
        /// subitems 11 and 18 to 20 hold current values. The subitems are added in the exact order
        /// of the columns in list_view, which is the same order the save and the double-click
        /// handler index by, so any insert or removal here shifts every later index.
        /// </summary>
        public void isitabel()
        {
            hitungpajakdetail();
            hitung_hpp();
            ListViewItem item = new ListViewItem();
            item.Text = Koneksi.kodebarang;
            item.SubItems.Add(txtnmbarang.Text);
            item.SubItems.Add(txtqty.Text);
            item.SubItems.Add(cbosatuan.Text);
            item.SubItems.Add(txtharga.Text);
            item.SubItems.Add(txtdiskon1.Text);
            item.SubItems.Add(txtdiskon2.Text);
            item.SubItems.Add(txtdiskon3.Text);
            item.SubItems.Add(txtpotongan.Text);
            item.SubItems.Add(txttotal.Text);
            item.SubItems.Add(Koneksi.PPN);
            item.SubItems.Add(Conversions.ToString(pajak_detail));
            item.SubItems.Add(kodeakunpenjualan);
            item.SubItems.Add(kodeakunhpp);
            item.SubItems.Add(kodeakunpersediaan);
            item.SubItems.Add(Conversions.ToString(konversi));
            item.SubItems.Add(kodeakunpotongan);
            // Subitem 17 is the warehouse code taken from the lookup's kodelokasi column, not its
            // display text.
            item.SubItems.Add(LookUpEdit1.GetColumnValue("kodelokasi").ToString());
            item.SubItems.Add(Conversions.ToString(sisastock));
            item.SubItems.Add(Conversions.ToString(hbsebelum));
            item.SubItems.Add(Conversions.ToString(hppbaru));
            // The last subitem, under the "ID" header, receives the invoice number from txtkodepo.
            // Lines loaded by data_record hold trpidetail.ID in that slot instead.
            item.SubItems.Add(txtkodepo.Text);
            ListView1.Items.Add(item);
        }

        /// <summary>
        /// Resets the entry row for the next item. Clearing the text boxes fires their TextChanged
        /// handlers. The unit list is emptied but the unit text itself is left as it is.
        /// </summary>
        public void bersihdetail()
        {
            Koneksi.kodebarang = "";
            txtnmbarang.Text = "";
            txtqty.Text = "0";
            cbosatuan.Properties.Items.Clear();
            txtharga.Text = "0";
            txtdiskon1.Text = "0";
            txtdiskon2.Text = "0";
            txtdiskon3.Text = "0";
            txtpotongan.Text = "0";
            txttotal.Text = "0";
            // konversi goes back to 1 and bnumber to "" so the next item starts with a unit factor
            // of 1 and gets a fresh batch check.
            konversi = 1m;
            bnumber = "";
        }

        /// <summary>
        /// Defines the 22 columns of ListView1, whose positions are the subitem indexes used
        /// throughout the form. Only the first ten are visible; the rest have width 0 but still
        /// carry data for the save.
        /// </summary>
        public void list_view()
        {
            // Details view overrides the designer's List view so the columns and grid lines are
            // shown.
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Nama Barang", 250, HorizontalAlignment.Left);
            ListView1.Columns.Add("Qty", 80, HorizontalAlignment.Right);
            ListView1.Columns.Add("Satuan", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Potongan", 80, HorizontalAlignment.Right);
            ListView1.Columns.Add("Total Harga", 120, HorizontalAlignment.Right);
            // Zero-width columns hide their values from the user while keeping them in each item's
            // SubItems.
            ListView1.Columns.Add("PPN", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("Pajak Detail", 0, HorizontalAlignment.Right);
            ListView1.Columns.Add("KA Penjualan", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("KA HPP", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("KA Persediaan", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("konversi", 0, HorizontalAlignment.Right);
            ListView1.Columns.Add("KA Potongan", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("Lokasi", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("Sisa", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("HB sebelum", 0, HorizontalAlignment.Right);
            ListView1.Columns.Add("HPP", 0, HorizontalAlignment.Right);
            // Index 21 is the 22nd and last column; the save loop reads indexes up to 20.
            ListView1.Columns.Add("ID", 0, HorizontalAlignment.Left);
        }

        /// <summary>
        /// Proposes the next invoice number. The format is "PI", two-digit year, two-digit month,
        /// the last two characters of the division caption, then a six-digit running number. The
        /// running number comes from the highest existing number with the same eight-character
        /// prefix.
        /// </summary>
        public void kodeotomatis()
        {
            string bulan = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            try
            {
                Koneksi.bukaDB();
                // The prefix is always eight characters ("PI" + yy + MM + 2), which is why the
                // query compares left(kodepi, 8).
                string awalan = "PI" + tahun + bulan + Strings.Right(((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2);
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // Rows are ordered by their last six characters ascending, so the final row read
                // holds the highest running number.
                Koneksi.sqlCommand.CommandText = "Select * from trpiheader where left(kodepi, 8)= @awalan order by right(kodepi, 6) asc";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", awalan);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    // Each row overwrites the text box, leaving the last, highest code in it.
                    while (Koneksi.sqlReader.Read())
                    {
                        txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodepi"]);
                    }
                    // Val takes the trailing six digits and adds one. For example, "…000042" gives
                    // 43, and its text "43" is then padded.
                    txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1d);
                    // Left-pads to six digits by length. "43" has length 2 and gets "0000", giving
                    // the prefix plus "000043". At 999999 the next value, 1000000, has seven
                    // digits, matches no branch, and the box keeps just that bare number.
                    if (Strings.Len(txtkodepo.Text) == 1)
                    {
                        txtkodepo.Text = awalan + "00000" + txtkodepo.Text;
                    }
                    else if (Strings.Len(txtkodepo.Text) == 2)
                    {
                        txtkodepo.Text = awalan + "0000" + txtkodepo.Text;
                    }
                    else if (Strings.Len(txtkodepo.Text) == 3)
                    {
                        txtkodepo.Text = awalan + "000" + txtkodepo.Text;
                    }
                    else if (Strings.Len(txtkodepo.Text) == 4)
                    {
                        txtkodepo.Text = awalan + "00" + txtkodepo.Text;
                    }
                    else if (Strings.Len(txtkodepo.Text) == 5)
                    {
                        txtkodepo.Text = awalan + "0" + txtkodepo.Text;
                    }
                    else if (Strings.Len(txtkodepo.Text) == 6)
                    {
                        txtkodepo.Text = awalan + txtkodepo.Text;
                    }
                }
                else
                {
                    // With no invoice yet under this prefix, numbering starts at 000001.
                    txtkodepo.Text = awalan + "000001";
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Reloads ListView1 with the saved detail lines of the invoice number in txtkodepo. Each
        /// line gets its item name from msbarang, and lines are ordered by name. The query's 22
        /// columns match list_view's order, the last being trpidetail.ID.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("select a.kodebarang, b.namabarang, a.qty, a.satuan, a.hargasatuan, a.diskon1, a.diskon2, a.diskon3, a.potongan, a.hargatotal, a.PPN, a.pajakdetail, a.kodeakunpenjualan, a.kodeakunhpp, a.kodeakunpersediaan, a.konversi, a.kodeakunpotongan, a.kodelokasi, a.sisastock, a.hbterakhir, a.hpp, a.ID from trpidetail a inner join msbarang b on a.kodebarang = b.kodebarang where a.kodepi = @kodepi order by b.namabarang", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                // The reader is opened and then closed before Fill, because the adapter cannot use
                // the connection while a reader is still open on it.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trpidetail");
                // Existing lines are cleared first, so the list shows only what is stored for this
                // invoice.
                ListView1.Items.Clear();
                for (int baris = 0; baris <= Koneksi.ds.Tables[0].Rows.Count - 1; baris++)
                {
                    ListViewItem item;
                    // Copies every column of the row as text into the leading slots of itemcool.
                    for (int kolom = 0; kolom <= Koneksi.ds.Tables[0].Columns.Count - 1; kolom++)
                    {
                        itemcool[kolom] = Koneksi.ds.Tables[0].Rows[baris][kolom].ToString();
                    }
                    // The item is built from the whole buffer, so column 0 becomes the item text
                    // and the rest become subitems at the same indexes list_view defines.
                    item = new ListViewItem(itemcool);
                    ListView1.Items.Add(item);
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            // Totals are recomputed even if loading failed, so they match whatever the list now
            // holds.
            hitungsub();
        }

        /// <summary>
        /// Fills ListView1 from a purchase order's lines in vwpodetail, selected by kodepo =
        /// txtkodepo.Text. The column order is the same as data_record.
        /// </summary>
        public void data_record_po()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodeakunpotongan, kodelokasi, sisastock, hbterakhir, hpp, ID from vwpodetail where kodepo = @kodepo order by namabarang", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwpodetail");
                ListView1.Items.Clear();
                for (int baris = 0; baris <= Koneksi.ds.Tables[0].Rows.Count - 1; baris++)
                {
                    ListViewItem item;
                    for (int kolom = 0; kolom <= Koneksi.ds.Tables[0].Columns.Count - 1; kolom++)
                    {
                        itemcool[kolom] = Koneksi.ds.Tables[0].Rows[baris][kolom].ToString();
                    }
                    item = new ListViewItem(itemcool);
                    // hitung_hpp runs on each item before it is added, so each order line gets its
                    // cost figures as it is added to the list.
                    hitung_hpp(item);
                    ListView1.Items.Add(item);
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            hitungsub();
        }

        /// <summary>
        /// Computes the next edit count for this invoice in Koneksi.editan. It takes the jumlahedit
        /// of the newest xyz row for the code in txtkodepo and adds one.
        /// </summary>
        public void ambiledit()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // Starts from 0, so an invoice with no history rows gets 0 + 1 = 1.
                Koneksi.editan = 0;
                Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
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
                // For example, a newest row with jumlahedit 2 gives 3. The addition is checked, so
                // Int32 overflow throws instead of wrapping.
                Koneksi.editan = checked(Koneksi.editan + 1);
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Logs an 'EDIT PEMBELIAN' row in xyz with the user's code and name from Form1 and the
        /// count from ambiledit. Button1_Click has already called ambiledit once; the second call
        /// here reads the same newest row and yields the same number because nothing was inserted
        /// in between.
        /// </summary>
        public void edittrhistori()
        {
            ambiledit();
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'EDIT PEMBELIAN', @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.KODE).Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.NAMA).Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Koneksi.editan);
                // The time is passed as a formatted text timestamp in yyyy-MM-dd HH:mm:ss form.
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Logs a 'SIMPAN PEMBELIAN' row for a newly created invoice, with edit count 0.
        /// </summary>
        public void tambahtrhistori()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'SIMPAN PEMBELIAN', 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.KODE).Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.NAMA).Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Copies each line's new cost price (subitem 20) into msbarang.hpp for that item code. The
        /// first code missing from msbarang ends the loop, so lines after it are not updated.
        /// </summary>
        public void updatehpp()
        {
            // The shared reader left by earlier queries is closed first so the connection is free
            // for the per-line queries.
            Koneksi.sqlReader.Close();
            for (int i = 0; i <= ListView1.Items.Count - 1; i++)
            {
                try
                {
                    Koneksi.bukaDB();
                    Koneksi.sqlCommand = new MySqlCommand("select * from msbarang where kodebarang = @kodebarang", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[i].SubItems[0].Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    // Read advances to the first row; HasRows then decides between updating and
                    // stopping.
                    Koneksi.sqlReader.Read();
                    if (Koneksi.sqlReader.HasRows)
                    {
                        // The connection is closed and reopened before the update, because a
                        // reader is still open on it and the same connection cannot run a second
                        // command meanwhile.
                        Koneksi.TutupDB();
                        try
                        {
                            Koneksi.bukaDB();
                            Koneksi.sqlCommand = new MySqlCommand("update msbarang set hpp = @hpp where kodebarang = @kodebarang", Koneksi.sqlConnection);
                            // Subitem 20 is the "HPP" column filled by isitabel from hppbaru, or
                            // loaded from trpidetail.hpp.
                            Koneksi.sqlCommand.Parameters.AddWithValue("@hpp", Conversions.ToDecimal(ListView1.Items[i].SubItems[20].Text));
                            Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[i].SubItems[0].Text);
                            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                            Koneksi.TutupDB();
                        }
                        catch (Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            Exception err = ex;
                            Koneksi.TutupDB();
                            Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                            ProjectData.ClearProjectError();
                        }
                    }
                    else
                    {
                        // A missing item code stops the whole loop here.
                        Koneksi.TutupDB();
                        break;
                    }
                }
                catch (Exception ex2)
                {
                    ProjectData.SetProjectError(ex2);
                    Exception err2 = ex2;
                    Koneksi.TutupDB();
                    Interaction.MsgBox(err2.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }
            }
        }

        /// <summary>
        /// Turns null or DBNull into "" and anything else into its ToString text. The save uses it
        /// for the supplier code so an empty lookup becomes "".
        /// </summary>
        private string NilaiString(object value)
        {
            return value == null || Convert.IsDBNull(value) ? "" : value.ToString();
        }

        /// <summary>
        /// Null, DBNull and empty text give defaultValue (0 unless passed). Other values go through
        /// Conversions.ToDecimal with the current culture. For example, "" gives 0 and "12.5" gives
        /// 12.5 where "." is the decimal separator; text that is not a number throws.
        /// </summary>
        private decimal NilaiDecimal(object value, decimal defaultValue = 0m)
        {
            return value == null || Convert.IsDBNull(value) || Operators.CompareString(value.ToString(), "", false) == 0 ? defaultValue : Conversions.ToDecimal(value);
        }

        /// <summary>
        /// Writes the header and every detail line inside one MySQL transaction. For a new invoice
        /// the header is inserted; otherwise it is updated by kodepi. All detail rows for the
        /// invoice are then deleted and reinserted from ListView1. On any error everything is
        /// rolled back, a message is shown and false is returned; true means committed.
        /// </summary>
        private bool SimpanPembelianHeaderDetail(bool isBaru)
        {
            bool result;
            MySqlTransaction trans = null;
            // Now is taken once, so on insert tanggalcreated and tanggaledit get the same
            // timestamp.
            DateTime nowValue = Microsoft.VisualBasic.DateAndTime.Now;

            try
            {
                Koneksi.bukaDB();
                // Every command below is created with this transaction. The delete and the
                // reinserts therefore commit or roll back together with the header.
                trans = Koneksi.sqlConnection.BeginTransaction();

                // A new invoice is inserted with status "KREDIT" and the creation time. The update
                // branch below changes neither.
                if (isBaru)
                {
                    using (var insertHeaderCommand = new MySqlCommand(
                        "insert into trpiheader(kodepi, kodeasli, tanggalcreated, kodesupplier, status, biaya, tanggaledit, tanggalfaktur, tanggaljatuhtempo, kodeakunbiaya, kodeakunpajak, kodeakuntotal, kodedivisi, tanggalmasuk, subtotal, dpp, pajak, netto) values(@kodepi, @kodeasli, @tanggalcreated, @kodesupplier, @status, @biaya, @tanggaledit, @tanggalfaktur, @tanggaljatuhtempo, @kodeakunbiaya, @kodeakunpajak, @kodeakuntotal, @kodedivisi, @tanggalmasuk, @subtotal, @dpp, @pajak, @netto)",
                        Koneksi.sqlConnection,
                        trans))
                    {
                        insertHeaderCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                        insertHeaderCommand.Parameters.AddWithValue("@kodeasli", txtnoasli.Text);
                        insertHeaderCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(nowValue, "yyyy-MM-dd HH:mm:ss"));
                        insertHeaderCommand.Parameters.AddWithValue("@kodesupplier", NilaiString(lookupsupplier.GetColumnValue("kodesupplier")));
                        insertHeaderCommand.Parameters.AddWithValue("@status", "KREDIT");
                        insertHeaderCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
                        insertHeaderCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(nowValue, "yyyy-MM-dd HH:mm:ss"));
                        insertHeaderCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                        insertHeaderCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempo.Value, "yyyy-MM-dd"));
                        insertHeaderCommand.Parameters.AddWithValue("@kodeakunbiaya", kodeakunbiaya);
                        insertHeaderCommand.Parameters.AddWithValue("@kodeakunpajak", kodeakunppn);
                        insertHeaderCommand.Parameters.AddWithValue("@kodeakuntotal", kodeakuntotal);
                        insertHeaderCommand.Parameters.AddWithValue("@kodedivisi", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.divisi).Caption);
                        insertHeaderCommand.Parameters.AddWithValue("@tanggalmasuk", Strings.Format(tanggalmasuk.Value, "yyyy-MM-dd HH:mm:ss"));
                        insertHeaderCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                        // DPP is the subtotal minus the cost box. For example, subtotal 1,100,000
                        // with cost 100,000 gives dpp 1,000,000. Totals are read back from the
                        // on-screen labels, so they must already be up to date.
                        insertHeaderCommand.Parameters.AddWithValue("@dpp", decimal.Subtract(Conversions.ToDecimal(lblsubtotal.Text), Conversions.ToDecimal(txtbiaya.Text)));
                        insertHeaderCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
                        insertHeaderCommand.Parameters.AddWithValue("@netto", Conversions.ToDecimal(lbltotal.Text));
                        insertHeaderCommand.ExecuteNonQuery();
                    }
                }
                else
                {
                    // An existing invoice keeps its kodepi, creation time and status; every other
                    // header field is overwritten from the form.
                    using (var updateHeaderCommand = new MySqlCommand(
                        "update trpiheader set kodesupplier = @kodesupplier, kodeasli = @kodeasli, biaya = @biaya, tanggaledit = @tanggaledit, tanggalfaktur = @tanggalfaktur, tanggaljatuhtempo = @tanggaljatuhtempo, kodeakunbiaya = @kodeakunbiaya, kodeakunpajak = @kodeakunpajak, kodeakuntotal = @kodeakuntotal, kodedivisi = @kodedivisi, tanggalmasuk = @tanggalmasuk, subtotal = @subtotal, dpp = @dpp, pajak = @pajak, netto = @netto where kodepi = @kodepi",
                        Koneksi.sqlConnection,
                        trans))
                    {
                        updateHeaderCommand.Parameters.AddWithValue("@kodesupplier", NilaiString(lookupsupplier.GetColumnValue("kodesupplier")));
                        updateHeaderCommand.Parameters.AddWithValue("@kodeasli", txtnoasli.Text);
                        updateHeaderCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
                        updateHeaderCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(nowValue, "yyyy-MM-dd HH:mm:ss"));
                        updateHeaderCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                        updateHeaderCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempo.Value, "yyyy-MM-dd"));
                        updateHeaderCommand.Parameters.AddWithValue("@kodeakunbiaya", kodeakunbiaya);
                        updateHeaderCommand.Parameters.AddWithValue("@kodeakunpajak", kodeakunppn);
                        updateHeaderCommand.Parameters.AddWithValue("@kodeakuntotal", kodeakuntotal);
                        updateHeaderCommand.Parameters.AddWithValue("@kodedivisi", ((DevExpress.XtraBars.BarItem)My.MyProject.Forms.Form1.divisi).Caption);
                        updateHeaderCommand.Parameters.AddWithValue("@tanggalmasuk", Strings.Format(tanggalmasuk.Value, "yyyy-MM-dd HH:mm:ss"));
                        updateHeaderCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                        updateHeaderCommand.Parameters.AddWithValue("@dpp", decimal.Subtract(Conversions.ToDecimal(lblsubtotal.Text), Conversions.ToDecimal(txtbiaya.Text)));
                        updateHeaderCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
                        updateHeaderCommand.Parameters.AddWithValue("@netto", Conversions.ToDecimal(lbltotal.Text));
                        updateHeaderCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                        updateHeaderCommand.ExecuteNonQuery();
                    }
                }

                // All stored lines for this invoice are removed first. After the loop the table
                // holds exactly the lines now in ListView1; a line pulled out by double-click and
                // not committed again is gone.
                using (var deleteDetailCommand = new MySqlCommand(
                    "delete from trpidetail where kodepi = @kodepi",
                    Koneksi.sqlConnection,
                    trans))
                {
                    deleteDetailCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                    deleteDetailCommand.ExecuteNonQuery();
                }

                // Walks ListView1 in display order, reading values by the fixed subitem indexes
                // from list_view.
                int i = 0;
                while (i <= ListView1.Items.Count - 1)
                {
                    {
                        var item = ListView1.Items[i];
                        // Lines with an empty item code are skipped rather than saved.
                        if (Operators.CompareString(item.SubItems[0].Text, "", false) != 0)
                        {
                            using (var insertDetailCommand = new MySqlCommand(
                                "insert into trpidetail(kodepi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodeakunpotongan, kodelokasi, sisastock, hbterakhir, hpp) values(@kodepi, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @PPN, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodeakunpotongan, @kodelokasi, @sisastock, @hbterakhir, @hpp)",
                                Koneksi.sqlConnection,
                                trans))
                            {
                                insertDetailCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                                insertDetailCommand.Parameters.AddWithValue("@kodebarang", item.SubItems[0].Text);
                                // Numeric subitems go through NilaiDecimal, so an empty cell is
                                // saved as 0 and text that is not a number throws and rolls
                                // everything back.
                                insertDetailCommand.Parameters.AddWithValue("@qty", NilaiDecimal(item.SubItems[2].Text));
                                insertDetailCommand.Parameters.AddWithValue("@satuan", item.SubItems[3].Text);
                                insertDetailCommand.Parameters.AddWithValue("@hargasatuan", NilaiDecimal(item.SubItems[4].Text));
                                insertDetailCommand.Parameters.AddWithValue("@diskon1", NilaiDecimal(item.SubItems[5].Text));
                                insertDetailCommand.Parameters.AddWithValue("@diskon2", NilaiDecimal(item.SubItems[6].Text));
                                insertDetailCommand.Parameters.AddWithValue("@diskon3", NilaiDecimal(item.SubItems[7].Text));
                                insertDetailCommand.Parameters.AddWithValue("@potongan", NilaiDecimal(item.SubItems[8].Text));
                                insertDetailCommand.Parameters.AddWithValue("@hargatotal", NilaiDecimal(item.SubItems[9].Text));
                                insertDetailCommand.Parameters.AddWithValue("@PPN", item.SubItems[10].Text);
                                insertDetailCommand.Parameters.AddWithValue("@pajakdetail", NilaiDecimal(item.SubItems[11].Text));
                                insertDetailCommand.Parameters.AddWithValue("@kodeakunpenjualan", item.SubItems[12].Text);
                                insertDetailCommand.Parameters.AddWithValue("@kodeakunhpp", item.SubItems[13].Text);
                                insertDetailCommand.Parameters.AddWithValue("@kodeakunpersediaan", item.SubItems[14].Text);
                                insertDetailCommand.Parameters.AddWithValue("@konversi", NilaiDecimal(item.SubItems[15].Text));
                                // The discount account comes from the form field, so every line
                                // gets the same code regardless of its own subitem 16.
                                insertDetailCommand.Parameters.AddWithValue("@kodeakunpotongan", kodeakunpotongan);
                                // Subitem 17 is the warehouse code stored when the line was
                                // committed.
                                insertDetailCommand.Parameters.AddWithValue("@kodelokasi", item.SubItems[17].Text);
                                insertDetailCommand.Parameters.AddWithValue("@sisastock", NilaiDecimal(item.SubItems[18].Text));
                                insertDetailCommand.Parameters.AddWithValue("@hbterakhir", NilaiDecimal(item.SubItems[19].Text));
                                insertDetailCommand.Parameters.AddWithValue("@hpp", NilaiDecimal(item.SubItems[20].Text));
                                insertDetailCommand.ExecuteNonQuery();
                            }
                        }
                    }
                    i++;
                }

                // Nothing is permanent until this commit; an exception anywhere above leaves the
                // database as it was.
                trans.Commit();
                result = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                // Rollback is attempted only if the transaction was started. A failure during
                // rollback is swallowed so the user still sees the original error.
                try
                {
                    if (trans != null)
                        trans.Rollback();
                }
                catch (Exception rbErr)
                {
                    ProjectData.SetProjectError(rbErr);
                    ProjectData.ClearProjectError();
                }
                // Only err.Message is shown, after the rollback.
                Interaction.MsgBox("Simpan gagal. Data pembelian dibatalkan dan dikembalikan seperti semula.\r\n" + err.Message, MsgBoxStyle.OkOnly, null);
                result = false;
                ProjectData.ClearProjectError();
            }
            finally
            {
                // The connection is closed on every path, success or failure.
                Koneksi.TutupDB();
            }

            return result;
        }

        /// <summary>
        /// Runs the save sequence. It loads the header account codes, checks whether the invoice
        /// number already exists, and saves header and lines in one transaction. On success it then
        /// links the order, logs history, pushes cost prices, refreshes the list forms and closes.
        /// If the save fails, the form stays open with its data intact.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // This must run first: the header insert or update writes kodeakunbiaya, kodeakunppn
            // and kodeakuntotal, which only this call fills.
            isiakunheader();
            bool isBaru;

            try
            {
                Koneksi.bukaDB();
                using (var checkCommand = new MySqlCommand(
                    "select count(*) from trpiheader where kodepi = @kodepi",
                    Koneksi.sqlConnection))
                {
                    checkCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                    // No row with this kodepi means a new invoice (insert); any existing row means
                    // an update.
                    isBaru = Convert.ToInt32(checkCommand.ExecuteScalar()) == 0;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err2 = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err2.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
                // If the existence check fails, the message is shown and nothing is saved.
                return;
            }
            Koneksi.TutupDB();

            // For an existing invoice the next edit count is computed before saving. edittrhistori
            // computes it again after the save and arrives at the same number.
            if (!isBaru)
            {
                ambiledit();
            }

            // Everything after this runs only when the transaction committed.
            if (SimpanPembelianHeaderDetail(isBaru))
            {
                try
                {
                    Koneksi.bukaDB();
                    // Writes this invoice number onto the purchase order kodepo. This runs after
                    // the commit and outside the transaction, so a failure here leaves the invoice
                    // saved and only shows a message.
                    Koneksi.sqlCommand = new MySqlCommand("update trpoheader set kodepi = @kodepi where kodepo = @kodepo", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", kodepo);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                    Koneksi.TutupDB();
                }
                catch (Exception ex3)
                {
                    ProjectData.SetProjectError(ex3);
                    Exception err3 = ex3;
                    Koneksi.TutupDB();
                    Interaction.MsgBox(err3.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }

                // New invoices log a 'SIMPAN PEMBELIAN' row and existing ones an 'EDIT PEMBELIAN'
                // row with the next edit count.
                if (isBaru)
                {
                    tambahtrhistori();
                }
                else
                {
                    edittrhistori();
                }
                // Cost prices are pushed to msbarang only after the invoice itself is saved.
                updatehpp();
                // The purchase list is always reloaded. The order list is reloaded only when the
                // invoice came from an order, that is, when kodepo is not empty.
                My.MyProject.Forms.FLISTPEMBELIAN.data_record();
                if (kodepo != "") My.MyProject.Forms.FLISTORDERPEMBELIAN.data_record();
                Close();
            }
        }

        public void data_record_batch()
        {
        }

        /// <summary>
        /// Loads the four header account codes: cost, VAT, discount and payment. Each comes from
        /// mssetupakun rows for form 'PEMBELIAN', looked up by their deskripsi text. Each lookup
        /// has its own try block, so one failure shows a message and the rest still run. A missing
        /// row leaves that field unchanged, and with several rows the last one read wins.
        /// </summary>
        public void isiakunheader()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // This and the three lookups below use fixed query text with no parameters, so
                // they need no Parameters.Clear. Any parameters left on the shared command are not
                // referenced by this query.
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN BIAYA'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakunbiaya = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN PPN'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        // The VAT account goes into kodeakunppn, which the header saves as
                        // kodeakunpajak.
                        kodeakunppn = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN POTONGAN'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        // The discount account set here is the value the save writes into every
                        // detail line.
                        kodeakunpotongan = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN BAYAR'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        // The 'KODE AKUN BAYAR' account is stored in kodeakuntotal and saved as
                        // the header's kodeakuntotal.
                        kodeakuntotal = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception err = ex;
                Koneksi.TutupDB();
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }
    }
}
