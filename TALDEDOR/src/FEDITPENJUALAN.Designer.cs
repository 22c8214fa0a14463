namespace TALDEDOR
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    partial class FEDITPENJUALAN
    {
        private System.ComponentModel.IContainer components;

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FEDITPENJUALAN));
            this.lbltotal = new DevExpress.XtraEditors.LabelControl();
            this.lblpajak = new DevExpress.XtraEditors.LabelControl();
            this.lblsubtotal = new DevExpress.XtraEditors.LabelControl();
            this.Label1 = new System.Windows.Forms.Label();
            this.GridView2 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.GridControl2 = new DevExpress.XtraGrid.GridControl();
            this.txttotal = new System.Windows.Forms.TextBox();
            this.txtpotongan = new System.Windows.Forms.TextBox();
            this.txtdiskon3 = new System.Windows.Forms.TextBox();
            this.txtdiskon2 = new System.Windows.Forms.TextBox();
            this.txtdiskon1 = new System.Windows.Forms.TextBox();
            this.txtqty = new System.Windows.Forms.TextBox();
            this.txtnmbarang = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.Panel1 = new System.Windows.Forms.Panel();
            this.Label20 = new System.Windows.Forms.Label();
            this.txtharga = new System.Windows.Forms.TextBox();
            this.Label15 = new System.Windows.Forms.Label();
            this.kodepelanggan = new System.Windows.Forms.ListView();
            this.txtbiaya = new System.Windows.Forms.TextBox();
            this.Label19 = new System.Windows.Forms.Label();
            this.Label18 = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.lblitem = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Button2 = new System.Windows.Forms.Button();
            this.Button1 = new System.Windows.Forms.Button();
            this.Label17 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.cbosatuan = new DevExpress.XtraEditors.ComboBoxEdit();
            this.Panel2 = new System.Windows.Forms.Panel();
            this.Panel3 = new System.Windows.Forms.Panel();
            this.Label26 = new System.Windows.Forms.Label();
            this.Label25 = new System.Windows.Forms.Label();
            this.lblpiutang = new System.Windows.Forms.Label();
            this.lblstatus = new System.Windows.Forms.Label();
            this.lblkodepelanggan = new System.Windows.Forms.Label();
            this.CheckBox1 = new System.Windows.Forms.CheckBox();
            this.Button3 = new System.Windows.Forms.Button();
            this.lookupsales = new DevExpress.XtraEditors.LookUpEdit();
            this.Label23 = new System.Windows.Forms.Label();
            this.dtjatuhtempo = new System.Windows.Forms.DateTimePicker();
            this.dttanggal = new System.Windows.Forms.DateTimePicker();
            this.Label22 = new System.Windows.Forms.Label();
            this.Label21 = new System.Windows.Forms.Label();
            this.lookupsupplier = new DevExpress.XtraEditors.LookUpEdit();
            this.txtkodepo = new System.Windows.Forms.TextBox();
            this.Label10 = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.Panel4 = new System.Windows.Forms.Panel();
            this.Panel5 = new System.Windows.Forms.Panel();
            this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            this.Label24 = new System.Windows.Forms.Label();
            this.Panel6 = new System.Windows.Forms.Panel();
            this.txttotal.TextChanged += new System.EventHandler(this.txttotal_TextChanged);
            this.txtpotongan.TextChanged += new System.EventHandler(this.txtpotongan_TextChanged);
            this.txtpotongan.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtpotongan_KeyPress);
            this.txtdiskon3.TextChanged += new System.EventHandler(this.txtdiskon3_TextChanged);
            this.txtdiskon3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtdiskon3_KeyPress);
            this.txtdiskon2.TextChanged += new System.EventHandler(this.txtdiskon2_TextChanged);
            this.txtdiskon2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtdiskon2_KeyPress);
            this.txtdiskon1.TextChanged += new System.EventHandler(this.txtdiskon1_TextChanged);
            this.txtdiskon1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtdiskon1_KeyPress);
            this.txtqty.TextChanged += new System.EventHandler(this.txtqty_TextChanged);
            this.txtqty.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtqty_KeyPress);
            this.txtqty.Leave += new System.EventHandler(this.txtqty_Leave);
            this.txtnmbarang.TextChanged += new System.EventHandler(this.TextBox1_TextChanged);
            this.txtnmbarang.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TextBox1_KeyPress);
            this.txtnmbarang.Leave += new System.EventHandler(this.txtnmbarang_Leave);
            this.txtharga.TextChanged += new System.EventHandler(this.txtharga_TextChanged);
            this.txtharga.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtharga_KeyPress);
            this.txtharga.Leave += new System.EventHandler(this.txtharga_Leave);
            this.kodepelanggan.DoubleClick += new System.EventHandler(this.ListView1_DoubleClick);
            this.kodepelanggan.SelectedIndexChanged += new System.EventHandler(this.kodepelanggan_SelectedIndexChanged);
            this.txtbiaya.TextChanged += new System.EventHandler(this.txtbiaya_TextChanged);
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.cbosatuan.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cbosatuan_KeyPress);
            this.cbosatuan.SelectedIndexChanged += new System.EventHandler(this.cbosatuan_SelectedIndexChanged_1);
            this.lookupsales.EditValueChanged += new System.EventHandler(this.lookupsales_EditValueChanged);
            this.dttanggal.Leave += new System.EventHandler(this.dttanggal_Leave);
            this.lookupsupplier.EditValueChanged += new System.EventHandler(this.lookupsupplier_EditValueChanged_1);
            this.LookUpEdit1.EditValueChanged += new System.EventHandler(this.LookUpEdit1_EditValueChanged);
            this.Button3.Click += new System.EventHandler(this.Button3_Click);
            ((System.ComponentModel.ISupportInitialize)(this.GridView2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl2)).BeginInit();
            this.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbosatuan.Properties)).BeginInit();
            this.Panel2.SuspendLayout();
            this.Panel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lookupsales.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupsupplier.Properties)).BeginInit();
            this.Panel4.SuspendLayout();
            this.Panel5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).BeginInit();
            this.Panel6.SuspendLayout();
            this.SuspendLayout();
            // 
            // lbltotal
            // 
            this.lbltotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lbltotal.Appearance.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbltotal.Appearance.Options.UseFont = true;
            this.lbltotal.Appearance.Options.UseTextOptions = true;
            this.lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lbltotal.Location = new System.Drawing.Point(1550, 134);
            this.lbltotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lbltotal.Name = "lbltotal";
            this.lbltotal.Size = new System.Drawing.Size(249, 38);
            this.lbltotal.TabIndex = 189;
            this.lbltotal.Text = "0";
            // 
            // lblpajak
            // 
            this.lblpajak.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblpajak.Appearance.Options.UseTextOptions = true;
            this.lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lblpajak.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblpajak.Location = new System.Drawing.Point(1550, 97);
            this.lblpajak.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lblpajak.Name = "lblpajak";
            this.lblpajak.Size = new System.Drawing.Size(249, 38);
            this.lblpajak.TabIndex = 188;
            this.lblpajak.Text = "0";
            // 
            // lblsubtotal
            // 
            this.lblsubtotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblsubtotal.Appearance.Options.UseTextOptions = true;
            this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblsubtotal.Location = new System.Drawing.Point(1550, 59);
            this.lblsubtotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lblsubtotal.Name = "lblsubtotal";
            this.lblsubtotal.Size = new System.Drawing.Size(249, 38);
            this.lblsubtotal.TabIndex = 187;
            this.lblsubtotal.Text = "0";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label1.Location = new System.Drawing.Point(15, 14);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(248, 42);
            this.Label1.TabIndex = 2;
            this.Label1.Text = "PENJUALAN";
            // 
            // GridView2
            // 
            this.GridView2.DetailHeight = 547;
            this.GridView2.FixedLineWidth = 3;
            this.GridView2.GridControl = this.GridControl2;
            this.GridView2.Name = "GridView2";
            this.GridView2.OptionsView.ShowGroupPanel = false;
            // 
            // GridControl2
            // 
            this.GridControl2.Location = new System.Drawing.Point(38, 23);
            this.GridControl2.MainView = this.GridView2;
            this.GridControl2.Name = "GridControl2";
            this.GridControl2.Size = new System.Drawing.Size(840, 180);
            this.GridControl2.TabIndex = 169;
            this.GridControl2.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.GridView2});
            // 
            // txttotal
            // 
            this.txttotal.Enabled = false;
            this.txttotal.Location = new System.Drawing.Point(1479, 72);
            this.txttotal.Name = "txttotal";
            this.txttotal.Size = new System.Drawing.Size(177, 33);
            this.txttotal.TabIndex = 168;
            this.txttotal.Text = "0";
            this.txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtpotongan
            // 
            this.txtpotongan.Location = new System.Drawing.Point(1269, 72);
            this.txtpotongan.Name = "txtpotongan";
            this.txtpotongan.Size = new System.Drawing.Size(175, 33);
            this.txtpotongan.TabIndex = 9;
            this.txtpotongan.Text = "0";
            this.txtpotongan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtdiskon3
            // 
            this.txtdiskon3.Location = new System.Drawing.Point(1131, 70);
            this.txtdiskon3.Name = "txtdiskon3";
            this.txtdiskon3.Size = new System.Drawing.Size(83, 33);
            this.txtdiskon3.TabIndex = 6;
            this.txtdiskon3.Text = "0";
            this.txtdiskon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtdiskon2
            // 
            this.txtdiskon2.Location = new System.Drawing.Point(1053, 70);
            this.txtdiskon2.Name = "txtdiskon2";
            this.txtdiskon2.Size = new System.Drawing.Size(69, 33);
            this.txtdiskon2.TabIndex = 5;
            this.txtdiskon2.Text = "0";
            this.txtdiskon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtdiskon1
            // 
            this.txtdiskon1.Location = new System.Drawing.Point(960, 70);
            this.txtdiskon1.Name = "txtdiskon1";
            this.txtdiskon1.Size = new System.Drawing.Size(83, 33);
            this.txtdiskon1.TabIndex = 4;
            this.txtdiskon1.Text = "0";
            this.txtdiskon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtqty
            // 
            this.txtqty.Location = new System.Drawing.Point(485, 70);
            this.txtqty.Name = "txtqty";
            this.txtqty.Size = new System.Drawing.Size(136, 33);
            this.txtqty.TabIndex = 1;
            this.txtqty.Text = "0";
            this.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtnmbarang
            // 
            this.txtnmbarang.Location = new System.Drawing.Point(38, 70);
            this.txtnmbarang.Name = "txtnmbarang";
            this.txtnmbarang.Size = new System.Drawing.Size(431, 33);
            this.txtnmbarang.TabIndex = 0;
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(960, 41);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(73, 25);
            this.Label5.TabIndex = 162;
            this.Label5.Text = "Diskon";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(824, 38);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(77, 25);
            this.Label4.TabIndex = 160;
            this.Label4.Text = "Satuan";
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(1474, 41);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(58, 25);
            this.Label7.TabIndex = 166;
            this.Label7.Text = "Total";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(1260, 41);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(100, 25);
            this.Label6.TabIndex = 164;
            this.Label6.Text = "Potongan";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(492, 41);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(44, 25);
            this.Label3.TabIndex = 159;
            this.Label3.Text = "Qty";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(43, 41);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(79, 25);
            this.Label2.TabIndex = 157;
            this.Label2.Text = "Barang";
            // 
            // Panel1
            // 
            this.Panel1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            this.Panel1.Controls.Add(this.Label1);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel1.Location = new System.Drawing.Point(0, 0);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(2328, 73);
            this.Panel1.TabIndex = 153;
            // 
            // Label20
            // 
            this.Label20.AutoSize = true;
            this.Label20.Location = new System.Drawing.Point(912, 23);
            this.Label20.Name = "Label20";
            this.Label20.Size = new System.Drawing.Size(134, 25);
            this.Label20.TabIndex = 186;
            this.Label20.Text = "Banyak item:";
            // 
            // txtharga
            // 
            this.txtharga.Location = new System.Drawing.Point(631, 70);
            this.txtharga.Name = "txtharga";
            this.txtharga.Size = new System.Drawing.Size(177, 33);
            this.txtharga.TabIndex = 2;
            this.txtharga.Text = "0";
            this.txtharga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label15
            // 
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(638, 41);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(68, 25);
            this.Label15.TabIndex = 185;
            this.Label15.Text = "Harga";
            // 
            // kodepelanggan
            // 
            this.kodepelanggan.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(224)))), ((int)(((byte)(224)))));
            this.kodepelanggan.Dock = System.Windows.Forms.DockStyle.Fill;
            this.kodepelanggan.FullRowSelect = true;
            this.kodepelanggan.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            this.kodepelanggan.HideSelection = false;
            this.kodepelanggan.Location = new System.Drawing.Point(0, 0);
            this.kodepelanggan.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.kodepelanggan.Name = "kodepelanggan";
            this.kodepelanggan.Size = new System.Drawing.Size(1863, 600);
            this.kodepelanggan.TabIndex = 184;
            this.kodepelanggan.UseCompatibleStateImageBehavior = false;
            // 
            // txtbiaya
            // 
            this.txtbiaya.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtbiaya.Location = new System.Drawing.Point(1550, 19);
            this.txtbiaya.Name = "txtbiaya";
            this.txtbiaya.Size = new System.Drawing.Size(246, 33);
            this.txtbiaya.TabIndex = 183;
            this.txtbiaya.Text = "0";
            this.txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label19
            // 
            this.Label19.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label19.AutoSize = true;
            this.Label19.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label19.Location = new System.Drawing.Point(1486, 141);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(41, 39);
            this.Label19.TabIndex = 182;
            this.Label19.Text = "::";
            // 
            // Label18
            // 
            this.Label18.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label18.AutoSize = true;
            this.Label18.Location = new System.Drawing.Point(1486, 98);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(26, 25);
            this.Label18.TabIndex = 181;
            this.Label18.Text = "::";
            // 
            // Label16
            // 
            this.Label16.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(1486, 23);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(26, 25);
            this.Label16.TabIndex = 179;
            this.Label16.Text = "::";
            // 
            // lblitem
            // 
            this.lblitem.AutoSize = true;
            this.lblitem.Location = new System.Drawing.Point(1095, 23);
            this.lblitem.Name = "lblitem";
            this.lblitem.Size = new System.Drawing.Size(23, 25);
            this.lblitem.TabIndex = 178;
            this.lblitem.Text = "0";
            this.lblitem.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label14
            // 
            this.Label14.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label14.AutoSize = true;
            this.Label14.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label14.Location = new System.Drawing.Point(1373, 141);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(99, 39);
            this.Label14.TabIndex = 177;
            this.Label14.Text = "Total";
            // 
            // Label13
            // 
            this.Label13.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(1373, 98);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(62, 25);
            this.Label13.TabIndex = 176;
            this.Label13.Text = "Pajak";
            // 
            // Label12
            // 
            this.Label12.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(1371, 59);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(101, 25);
            this.Label12.TabIndex = 175;
            this.Label12.Text = "Sub Total";
            // 
            // Label11
            // 
            this.Label11.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(1373, 23);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(62, 25);
            this.Label11.TabIndex = 174;
            this.Label11.Text = "Biaya";
            // 
            // Button2
            // 
            this.Button2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Button2.Location = new System.Drawing.Point(2160, 19);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(149, 70);
            this.Button2.TabIndex = 173;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            this.Button1.Location = new System.Drawing.Point(19, 19);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(149, 70);
            this.Button1.TabIndex = 172;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            // 
            // Label17
            // 
            this.Label17.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label17.AutoSize = true;
            this.Label17.Location = new System.Drawing.Point(1485, 59);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(26, 25);
            this.Label17.TabIndex = 180;
            this.Label17.Text = "::";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(1224, 75);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(33, 25);
            this.Label8.TabIndex = 7;
            this.Label8.Text = "%";
            // 
            // cbosatuan
            // 
            this.cbosatuan.EditValue = "";
            this.cbosatuan.Location = new System.Drawing.Point(818, 72);
            this.cbosatuan.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.cbosatuan.Name = "cbosatuan";
            this.cbosatuan.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbosatuan.Size = new System.Drawing.Size(135, 40);
            this.cbosatuan.TabIndex = 3;
            // 
            // Panel2
            // 
            this.Panel2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            this.Panel2.Controls.Add(this.Button1);
            this.Panel2.Controls.Add(this.Button2);
            this.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel2.ForeColor = System.Drawing.Color.Black;
            this.Panel2.Location = new System.Drawing.Point(0, 1021);
            this.Panel2.Margin = new System.Windows.Forms.Padding(5);
            this.Panel2.Name = "Panel2";
            this.Panel2.Size = new System.Drawing.Size(2328, 106);
            this.Panel2.TabIndex = 197;
            // 
            // Panel3
            // 
            this.Panel3.Controls.Add(this.Label26);
            this.Panel3.Controls.Add(this.Label25);
            this.Panel3.Controls.Add(this.lblpiutang);
            this.Panel3.Controls.Add(this.lblstatus);
            this.Panel3.Controls.Add(this.lblkodepelanggan);
            this.Panel3.Controls.Add(this.CheckBox1);
            this.Panel3.Controls.Add(this.Button3);
            this.Panel3.Controls.Add(this.lookupsales);
            this.Panel3.Controls.Add(this.Label23);
            this.Panel3.Controls.Add(this.dtjatuhtempo);
            this.Panel3.Controls.Add(this.dttanggal);
            this.Panel3.Controls.Add(this.Label22);
            this.Panel3.Controls.Add(this.Label21);
            this.Panel3.Controls.Add(this.lookupsupplier);
            this.Panel3.Controls.Add(this.txtkodepo);
            this.Panel3.Controls.Add(this.Label10);
            this.Panel3.Controls.Add(this.Label9);
            this.Panel3.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel3.Location = new System.Drawing.Point(0, 73);
            this.Panel3.Margin = new System.Windows.Forms.Padding(5);
            this.Panel3.Name = "Panel3";
            this.Panel3.Size = new System.Drawing.Size(465, 948);
            this.Panel3.TabIndex = 174;
            // 
            // Label26
            // 
            this.Label26.AutoSize = true;
            this.Label26.ForeColor = System.Drawing.Color.Red;
            this.Label26.Location = new System.Drawing.Point(19, 242);
            this.Label26.Name = "Label26";
            this.Label26.Size = new System.Drawing.Size(83, 25);
            this.Label26.TabIndex = 231;
            this.Label26.Text = "Piutang";
            // 
            // Label25
            // 
            this.Label25.AutoSize = true;
            this.Label25.ForeColor = System.Drawing.Color.Red;
            this.Label25.Location = new System.Drawing.Point(19, 182);
            this.Label25.Name = "Label25";
            this.Label25.Size = new System.Drawing.Size(129, 25);
            this.Label25.TabIndex = 230;
            this.Label25.Text = "Jumlah Nota";
            // 
            // lblpiutang
            // 
            this.lblpiutang.AutoSize = true;
            this.lblpiutang.ForeColor = System.Drawing.Color.Red;
            this.lblpiutang.Location = new System.Drawing.Point(153, 242);
            this.lblpiutang.Name = "lblpiutang";
            this.lblpiutang.Size = new System.Drawing.Size(20, 25);
            this.lblpiutang.TabIndex = 229;
            this.lblpiutang.Text = "-";
            // 
            // lblstatus
            // 
            this.lblstatus.AutoSize = true;
            this.lblstatus.ForeColor = System.Drawing.Color.Red;
            this.lblstatus.Location = new System.Drawing.Point(153, 182);
            this.lblstatus.Name = "lblstatus";
            this.lblstatus.Size = new System.Drawing.Size(20, 25);
            this.lblstatus.TabIndex = 228;
            this.lblstatus.Text = "-";
            // 
            // lblkodepelanggan
            // 
            this.lblkodepelanggan.AutoSize = true;
            this.lblkodepelanggan.ForeColor = System.Drawing.Color.Red;
            this.lblkodepelanggan.Location = new System.Drawing.Point(153, 137);
            this.lblkodepelanggan.Name = "lblkodepelanggan";
            this.lblkodepelanggan.Size = new System.Drawing.Size(20, 25);
            this.lblkodepelanggan.TabIndex = 227;
            this.lblkodepelanggan.Text = "-";
            // 
            // CheckBox1
            // 
            this.CheckBox1.AutoSize = true;
            this.CheckBox1.Checked = true;
            this.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked;
            this.CheckBox1.Location = new System.Drawing.Point(16, 604);
            this.CheckBox1.Name = "CheckBox1";
            this.CheckBox1.Size = new System.Drawing.Size(88, 29);
            this.CheckBox1.TabIndex = 174;
            this.CheckBox1.Text = "Print";
            this.CheckBox1.UseVisualStyleBackColor = true;
            // 
            // Button3
            // 
            this.Button3.Location = new System.Drawing.Point(16, 552);
            this.Button3.Margin = new System.Windows.Forms.Padding(5);
            this.Button3.Name = "Button3";
            this.Button3.Size = new System.Drawing.Size(422, 44);
            this.Button3.TabIndex = 201;
            this.Button3.Text = "Cek Nomor SI";
            this.Button3.UseVisualStyleBackColor = true;
            // 
            // lookupsales
            // 
            this.lookupsales.Location = new System.Drawing.Point(151, 381);
            this.lookupsales.Name = "lookupsales";
            this.lookupsales.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lookupsales.Properties.Appearance.Options.UseFont = true;
            this.lookupsales.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupsales.Size = new System.Drawing.Size(286, 44);
            this.lookupsales.TabIndex = 226;
            // 
            // Label23
            // 
            this.Label23.AutoSize = true;
            this.Label23.Location = new System.Drawing.Point(16, 389);
            this.Label23.Name = "Label23";
            this.Label23.Size = new System.Drawing.Size(60, 25);
            this.Label23.TabIndex = 225;
            this.Label23.Text = "Sales";
            // 
            // dtjatuhtempo
            // 
            this.dtjatuhtempo.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dtjatuhtempo.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtjatuhtempo.Location = new System.Drawing.Point(155, 492);
            this.dtjatuhtempo.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.dtjatuhtempo.Name = "dtjatuhtempo";
            this.dtjatuhtempo.Size = new System.Drawing.Size(280, 36);
            this.dtjatuhtempo.TabIndex = 224;
            // 
            // dttanggal
            // 
            this.dttanggal.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dttanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dttanggal.Location = new System.Drawing.Point(155, 438);
            this.dttanggal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.dttanggal.Name = "dttanggal";
            this.dttanggal.Size = new System.Drawing.Size(280, 36);
            this.dttanggal.TabIndex = 223;
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Location = new System.Drawing.Point(16, 502);
            this.Label22.Name = "Label22";
            this.Label22.Size = new System.Drawing.Size(89, 25);
            this.Label22.TabIndex = 222;
            this.Label22.Text = "Jth Tmp";
            // 
            // Label21
            // 
            this.Label21.AutoSize = true;
            this.Label21.Location = new System.Drawing.Point(14, 447);
            this.Label21.Name = "Label21";
            this.Label21.Size = new System.Drawing.Size(87, 25);
            this.Label21.TabIndex = 221;
            this.Label21.Text = "Tanggal";
            // 
            // lookupsupplier
            // 
            this.lookupsupplier.Location = new System.Drawing.Point(154, 80);
            this.lookupsupplier.Name = "lookupsupplier";
            this.lookupsupplier.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lookupsupplier.Properties.Appearance.Options.UseFont = true;
            this.lookupsupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupsupplier.Size = new System.Drawing.Size(286, 44);
            this.lookupsupplier.TabIndex = 220;
            // 
            // txtkodepo
            // 
            this.txtkodepo.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtkodepo.Enabled = false;
            this.txtkodepo.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtkodepo.Location = new System.Drawing.Point(154, 27);
            this.txtkodepo.Name = "txtkodepo";
            this.txtkodepo.Size = new System.Drawing.Size(283, 36);
            this.txtkodepo.TabIndex = 218;
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(19, 81);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(110, 25);
            this.Label10.TabIndex = 219;
            this.Label10.Text = "Pelanggan";
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(19, 31);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(70, 25);
            this.Label9.TabIndex = 217;
            this.Label9.Text = "No. SI";
            // 
            // Panel4
            // 
            this.Panel4.Controls.Add(this.GridControl2);
            this.Panel4.Controls.Add(this.Label20);
            this.Panel4.Controls.Add(this.lblitem);
            this.Panel4.Controls.Add(this.Label11);
            this.Panel4.Controls.Add(this.lbltotal);
            this.Panel4.Controls.Add(this.Label17);
            this.Panel4.Controls.Add(this.lblpajak);
            this.Panel4.Controls.Add(this.Label12);
            this.Panel4.Controls.Add(this.lblsubtotal);
            this.Panel4.Controls.Add(this.Label13);
            this.Panel4.Controls.Add(this.Label14);
            this.Panel4.Controls.Add(this.Label16);
            this.Panel4.Controls.Add(this.Label18);
            this.Panel4.Controls.Add(this.Label19);
            this.Panel4.Controls.Add(this.txtbiaya);
            this.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel4.Location = new System.Drawing.Point(465, 790);
            this.Panel4.Margin = new System.Windows.Forms.Padding(5);
            this.Panel4.Name = "Panel4";
            this.Panel4.Size = new System.Drawing.Size(1863, 231);
            this.Panel4.TabIndex = 198;
            // 
            // Panel5
            // 
            this.Panel5.Controls.Add(this.LookUpEdit1);
            this.Panel5.Controls.Add(this.Label24);
            this.Panel5.Controls.Add(this.Label2);
            this.Panel5.Controls.Add(this.Label8);
            this.Panel5.Controls.Add(this.Label15);
            this.Panel5.Controls.Add(this.txtharga);
            this.Panel5.Controls.Add(this.cbosatuan);
            this.Panel5.Controls.Add(this.Label3);
            this.Panel5.Controls.Add(this.txttotal);
            this.Panel5.Controls.Add(this.Label6);
            this.Panel5.Controls.Add(this.txtpotongan);
            this.Panel5.Controls.Add(this.Label7);
            this.Panel5.Controls.Add(this.txtdiskon3);
            this.Panel5.Controls.Add(this.Label4);
            this.Panel5.Controls.Add(this.txtdiskon2);
            this.Panel5.Controls.Add(this.Label5);
            this.Panel5.Controls.Add(this.txtdiskon1);
            this.Panel5.Controls.Add(this.txtnmbarang);
            this.Panel5.Controls.Add(this.txtqty);
            this.Panel5.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel5.Location = new System.Drawing.Point(465, 73);
            this.Panel5.Margin = new System.Windows.Forms.Padding(5);
            this.Panel5.Name = "Panel5";
            this.Panel5.Size = new System.Drawing.Size(1863, 117);
            this.Panel5.TabIndex = 199;
            // 
            // LookUpEdit1
            // 
            this.LookUpEdit1.Location = new System.Drawing.Point(1666, 72);
            this.LookUpEdit1.Margin = new System.Windows.Forms.Padding(5);
            this.LookUpEdit1.Name = "LookUpEdit1";
            this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LookUpEdit1.Size = new System.Drawing.Size(189, 40);
            this.LookUpEdit1.TabIndex = 198;
            // 
            // Label24
            // 
            this.Label24.AutoSize = true;
            this.Label24.Location = new System.Drawing.Point(1661, 41);
            this.Label24.Name = "Label24";
            this.Label24.Size = new System.Drawing.Size(85, 25);
            this.Label24.TabIndex = 197;
            this.Label24.Text = "Gudang";
            // 
            // Panel6
            // 
            this.Panel6.Controls.Add(this.kodepelanggan);
            this.Panel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel6.Location = new System.Drawing.Point(465, 190);
            this.Panel6.Margin = new System.Windows.Forms.Padding(5);
            this.Panel6.Name = "Panel6";
            this.Panel6.Size = new System.Drawing.Size(1863, 600);
            this.Panel6.TabIndex = 200;
            // 
            // FEDITPENJUALAN
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(12F, 25F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(2328, 1127);
            this.Controls.Add(this.Panel6);
            this.Controls.Add(this.Panel5);
            this.Controls.Add(this.Panel4);
            this.Controls.Add(this.Panel3);
            this.Controls.Add(this.Panel2);
            this.Controls.Add(this.Panel1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.Name = "FEDITPENJUALAN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT PENJUALAN";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)(this.GridView2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl2)).EndInit();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbosatuan.Properties)).EndInit();
            this.Panel2.ResumeLayout(false);
            this.Panel3.ResumeLayout(false);
            this.Panel3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.lookupsales.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupsupplier.Properties)).EndInit();
            this.Panel4.ResumeLayout(false);
            this.Panel4.PerformLayout();
            this.Panel5.ResumeLayout(false);
            this.Panel5.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).EndInit();
            this.Panel6.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        internal DevExpress.XtraEditors.LabelControl lbltotal;
        internal DevExpress.XtraEditors.LabelControl lblpajak;
        internal DevExpress.XtraEditors.LabelControl lblsubtotal;
        internal System.Windows.Forms.Label Label1;
        internal DevExpress.XtraGrid.Views.Grid.GridView GridView2;
        internal DevExpress.XtraGrid.GridControl GridControl2;
        internal System.Windows.Forms.TextBox txttotal;
        internal System.Windows.Forms.TextBox txtpotongan;
        internal System.Windows.Forms.TextBox txtdiskon3;
        internal System.Windows.Forms.TextBox txtdiskon2;
        internal System.Windows.Forms.TextBox txtdiskon1;
        internal System.Windows.Forms.TextBox txtqty;
        internal System.Windows.Forms.TextBox txtnmbarang;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Panel Panel1;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.TextBox txtharga;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.ListView kodepelanggan;
        internal System.Windows.Forms.TextBox txtbiaya;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.Label Label18;
        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.Label lblitem;
        internal System.Windows.Forms.Label Label14;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Button Button2;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label Label8;
        internal DevExpress.XtraEditors.ComboBoxEdit cbosatuan;
        internal System.Windows.Forms.Panel Panel2;
        internal System.Windows.Forms.Panel Panel3;
        internal DevExpress.XtraEditors.LookUpEdit lookupsales;
        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.DateTimePicker dtjatuhtempo;
        internal System.Windows.Forms.DateTimePicker dttanggal;
        internal System.Windows.Forms.Label Label22;
        internal System.Windows.Forms.Label Label21;
        internal DevExpress.XtraEditors.LookUpEdit lookupsupplier;
        internal System.Windows.Forms.TextBox txtkodepo;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Panel Panel4;
        internal System.Windows.Forms.Panel Panel5;
        internal System.Windows.Forms.Panel Panel6;
        internal DevExpress.XtraEditors.LookUpEdit LookUpEdit1;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Button Button3;
        internal System.Windows.Forms.CheckBox CheckBox1;
        internal System.Windows.Forms.Label lblkodepelanggan;
        internal System.Windows.Forms.Label lblpiutang;
        internal System.Windows.Forms.Label lblstatus;
        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.Label Label25;
    }
}
