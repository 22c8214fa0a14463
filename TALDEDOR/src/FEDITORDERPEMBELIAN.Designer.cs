namespace TALDEDOR {
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FEDITORDERPEMBELIAN : DevExpress.XtraEditors.XtraForm {

        // Class overrides Dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(FEDITORDERPEMBELIAN));
            this.lbltotal = new DevExpress.XtraEditors.LabelControl();
            this.lblpajak = new DevExpress.XtraEditors.LabelControl();
            this.lblsubtotal = new DevExpress.XtraEditors.LabelControl();
            this.Label20 = new System.Windows.Forms.Label();
            this.txtharga = new System.Windows.Forms.TextBox();
            this.Label15 = new System.Windows.Forms.Label();
            this.ListView1 = new System.Windows.Forms.ListView();
            this.txtbiaya = new System.Windows.Forms.TextBox();
            this.Label19 = new System.Windows.Forms.Label();
            this.Label18 = new System.Windows.Forms.Label();
            this.Label17 = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.lblitem = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Button2 = new System.Windows.Forms.Button();
            this.Button1 = new System.Windows.Forms.Button();
            this.Label8 = new System.Windows.Forms.Label();
            this.Panel2 = new System.Windows.Forms.Panel();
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
            this.GridControl2 = new DevExpress.XtraGrid.GridControl();
            this.GridView2 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.Label7 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.Panel1 = new System.Windows.Forms.Panel();
            this.Label1 = new System.Windows.Forms.Label();
            this.cbosatuan = new DevExpress.XtraEditors.ComboBoxEdit();
            this.Panel3 = new System.Windows.Forms.Panel();
            this.Panel4 = new System.Windows.Forms.Panel();
            this.Panel5 = new System.Windows.Forms.Panel();
            this.Panel6 = new System.Windows.Forms.Panel();
            this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            this.Label24 = new System.Windows.Forms.Label();
            this.Panel2.SuspendLayout();
            this.Panel1.SuspendLayout();
            this.Panel3.SuspendLayout();
            this.Panel4.SuspendLayout();
            this.Panel5.SuspendLayout();
            this.Panel6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.lookupsupplier.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.GridControl2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.GridView2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.cbosatuan.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.LookUpEdit1.Properties).BeginInit();
            this.SuspendLayout();
            this.lbltotal.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.lbltotal.Appearance.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbltotal.Appearance.Options.UseFont = true;
            this.lbltotal.Appearance.Options.UseTextOptions = true;
            this.lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lbltotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lbltotal.Location = new System.Drawing.Point(1541, 131);
            this.lbltotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lbltotal.Name = "lbltotal";
            this.lbltotal.Size = new System.Drawing.Size(252, 38);
            this.lbltotal.TabIndex = 192;
            this.lbltotal.Text = "0";

            this.lblpajak.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.lblpajak.Appearance.Options.UseTextOptions = true;
            this.lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lblpajak.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblpajak.Location = new System.Drawing.Point(1539, 94);
            this.lblpajak.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lblpajak.Name = "lblpajak";
            this.lblpajak.Size = new System.Drawing.Size(252, 38);
            this.lblpajak.TabIndex = 191;
            this.lblpajak.Text = "0";

            this.lblsubtotal.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.lblsubtotal.Appearance.Options.UseTextOptions = true;
            this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblsubtotal.Location = new System.Drawing.Point(1539, 55);
            this.lblsubtotal.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.lblsubtotal.Name = "lblsubtotal";
            this.lblsubtotal.Size = new System.Drawing.Size(252, 38);
            this.lblsubtotal.TabIndex = 190;
            this.lblsubtotal.Text = "0";

            this.Label20.AutoSize = true;
            this.Label20.Location = new System.Drawing.Point(866, 16);
            this.Label20.Name = "Label20";
            this.Label20.Size = new System.Drawing.Size(134, 25);
            this.Label20.TabIndex = 189;
            this.Label20.Text = "Banyak item:";

            this.txtharga.Location = new System.Drawing.Point(574, 44);
            this.txtharga.Name = "txtharga";
            this.txtharga.Size = new System.Drawing.Size(206, 33);
            this.txtharga.TabIndex = 159;
            this.txtharga.Text = "0";
            this.txtharga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(581, 16);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(68, 25);
            this.Label15.TabIndex = 188;
            this.Label15.Text = "Harga";

            this.ListView1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            this.ListView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ListView1.FullRowSelect = true;
            this.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            this.ListView1.HideSelection = false;
            this.ListView1.Location = new System.Drawing.Point(0, 0);
            this.ListView1.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.ListView1.Name = "ListView1";
            this.ListView1.Size = new System.Drawing.Size(1839, 664);
            this.ListView1.TabIndex = 187;
            this.ListView1.UseCompatibleStateImageBehavior = false;

            this.txtbiaya.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.txtbiaya.Location = new System.Drawing.Point(1531, 16);
            this.txtbiaya.Name = "txtbiaya";
            this.txtbiaya.Size = new System.Drawing.Size(259, 33);
            this.txtbiaya.TabIndex = 186;
            this.txtbiaya.Text = "0";
            this.txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.Label19.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label19.AutoSize = true;
            this.Label19.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label19.Location = new System.Drawing.Point(1491, 131);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(41, 39);
            this.Label19.TabIndex = 185;
            this.Label19.Text = "::";

            this.Label18.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label18.AutoSize = true;
            this.Label18.Location = new System.Drawing.Point(1493, 94);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(26, 25);
            this.Label18.TabIndex = 184;
            this.Label18.Text = "::";

            this.Label17.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label17.AutoSize = true;
            this.Label17.Location = new System.Drawing.Point(1493, 55);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(26, 25);
            this.Label17.TabIndex = 183;
            this.Label17.Text = "::";

            this.Label16.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(1493, 19);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(26, 25);
            this.Label16.TabIndex = 182;
            this.Label16.Text = "::";

            this.lblitem.AutoSize = true;
            this.lblitem.Location = new System.Drawing.Point(1051, 16);
            this.lblitem.Name = "lblitem";
            this.lblitem.Size = new System.Drawing.Size(23, 25);
            this.lblitem.TabIndex = 181;
            this.lblitem.Text = "0";
            this.lblitem.TextAlign = System.Drawing.ContentAlignment.TopRight;

            this.Label14.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label14.AutoSize = true;
            this.Label14.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label14.Location = new System.Drawing.Point(1378, 131);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(99, 39);
            this.Label14.TabIndex = 180;
            this.Label14.Text = "Total";

            this.Label13.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(1380, 94);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(62, 25);
            this.Label13.TabIndex = 179;
            this.Label13.Text = "Pajak";

            this.Label12.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(1380, 53);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(101, 25);
            this.Label12.TabIndex = 178;
            this.Label12.Text = "Sub Total";

            this.Label11.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(1380, 19);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(62, 25);
            this.Label11.TabIndex = 177;
            this.Label11.Text = "Biaya";

            this.Button2.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right));
            this.Button2.Location = new System.Drawing.Point(2160, 12);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(149, 70);
            this.Button2.TabIndex = 176;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;

            this.Button1.Location = new System.Drawing.Point(19, 12);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(149, 70);
            this.Button1.TabIndex = 175;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;

            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(1193, 44);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(33, 25);
            this.Label8.TabIndex = 173;
            this.Label8.Text = "%";

            this.Panel2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255);
            this.Panel2.Controls.Add(this.Button1);
            this.Panel2.Controls.Add(this.Button2);
            this.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel2.Location = new System.Drawing.Point(0, 1027);
            this.Panel2.Name = "Panel2";
            this.Panel2.Size = new System.Drawing.Size(2328, 100);
            this.Panel2.TabIndex = 174;

            this.lookupsupplier.Location = new System.Drawing.Point(137, 75);
            this.lookupsupplier.Name = "lookupsupplier";
            this.lookupsupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.lookupsupplier.Size = new System.Drawing.Size(343, 40);
            this.lookupsupplier.TabIndex = 24;

            this.txtkodepo.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.txtkodepo.Location = new System.Drawing.Point(135, 16);
            this.txtkodepo.Name = "txtkodepo";
            this.txtkodepo.Size = new System.Drawing.Size(342, 33);
            this.txtkodepo.TabIndex = 21;

            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(19, 80);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(89, 25);
            this.Label10.TabIndex = 21;
            this.Label10.Text = "Supplier";

            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(19, 20);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(77, 25);
            this.Label9.TabIndex = 3;
            this.Label9.Text = "No. PO";

            this.txttotal.Enabled = false;
            this.txttotal.Location = new System.Drawing.Point(1407, 41);
            this.txttotal.Name = "txttotal";
            this.txttotal.Size = new System.Drawing.Size(213, 33);
            this.txttotal.TabIndex = 171;
            this.txttotal.Text = "0";
            this.txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtpotongan.Location = new System.Drawing.Point(1229, 41);
            this.txtpotongan.Name = "txtpotongan";
            this.txtpotongan.Size = new System.Drawing.Size(169, 33);
            this.txtpotongan.TabIndex = 170;
            this.txtpotongan.Text = "0";
            this.txtpotongan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtdiskon3.Location = new System.Drawing.Point(1106, 44);
            this.txtdiskon3.Name = "txtdiskon3";
            this.txtdiskon3.Size = new System.Drawing.Size(67, 33);
            this.txtdiskon3.TabIndex = 168;
            this.txtdiskon3.Text = "0";
            this.txtdiskon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtdiskon2.Location = new System.Drawing.Point(1023, 44);
            this.txtdiskon2.Name = "txtdiskon2";
            this.txtdiskon2.Size = new System.Drawing.Size(76, 33);
            this.txtdiskon2.TabIndex = 166;
            this.txtdiskon2.Text = "0";
            this.txtdiskon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtdiskon1.Location = new System.Drawing.Point(941, 44);
            this.txtdiskon1.Name = "txtdiskon1";
            this.txtdiskon1.Size = new System.Drawing.Size(73, 33);
            this.txtdiskon1.TabIndex = 164;
            this.txtdiskon1.Text = "0";
            this.txtdiskon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtqty.Location = new System.Drawing.Point(429, 44);
            this.txtqty.Name = "txtqty";
            this.txtqty.Size = new System.Drawing.Size(136, 33);
            this.txtqty.TabIndex = 158;
            this.txtqty.Text = "0";
            this.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

            this.txtnmbarang.Location = new System.Drawing.Point(34, 44);
            this.txtnmbarang.Name = "txtnmbarang";
            this.txtnmbarang.Size = new System.Drawing.Size(381, 33);
            this.txtnmbarang.TabIndex = 157;

            this.GridControl2.Location = new System.Drawing.Point(19, 11);
            this.GridControl2.MainView = this.GridView2;
            this.GridControl2.Name = "GridControl2";
            this.GridControl2.Size = new System.Drawing.Size(840, 180);
            this.GridControl2.TabIndex = 172;
            this.GridControl2.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView2 });
            this.GridView2.DetailHeight = 547;
            this.GridView2.FixedLineWidth = 3;
            this.GridView2.GridControl = this.GridControl2;
            this.GridView2.Name = "GridView2";
            this.GridView2.OptionsView.ShowGroupPanel = false;

            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(1402, 9);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(58, 25);
            this.Label7.TabIndex = 169;
            this.Label7.Text = "Total";

            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(1176, 12);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(100, 25);
            this.Label6.TabIndex = 167;
            this.Label6.Text = "Potongan";

            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(936, 9);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(73, 25);
            this.Label5.TabIndex = 165;
            this.Label5.Text = "Diskon";

            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(785, 12);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(77, 25);
            this.Label4.TabIndex = 163;
            this.Label4.Text = "Satuan";

            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(423, 14);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(44, 25);
            this.Label3.TabIndex = 162;
            this.Label3.Text = "Qty";

            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(39, 16);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(79, 25);
            this.Label2.TabIndex = 160;
            this.Label2.Text = "Barang";

            this.Panel1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255);
            this.Panel1.Controls.Add(this.Label1);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel1.Location = new System.Drawing.Point(0, 0);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(2328, 78);
            this.Panel1.TabIndex = 156;

            this.Label1.AutoSize = true;
            this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label1.Location = new System.Drawing.Point(19, 14);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(391, 42);
            this.Label1.TabIndex = 2;
            this.Label1.Text = "ORDER PEMBELIAN";

            this.cbosatuan.EditValue = "";
            this.cbosatuan.Location = new System.Drawing.Point(790, 45);
            this.cbosatuan.Margin = new System.Windows.Forms.Padding(3, 5, 3, 5);
            this.cbosatuan.Name = "cbosatuan";
            this.cbosatuan.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.cbosatuan.Size = new System.Drawing.Size(139, 40);
            this.cbosatuan.TabIndex = 193;

            this.Panel3.Controls.Add(this.lookupsupplier);
            this.Panel3.Controls.Add(this.Label9);
            this.Panel3.Controls.Add(this.Label10);
            this.Panel3.Controls.Add(this.txtkodepo);
            this.Panel3.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel3.Location = new System.Drawing.Point(0, 78);
            this.Panel3.Margin = new System.Windows.Forms.Padding(5, 5, 5, 5);
            this.Panel3.Name = "Panel3";
            this.Panel3.Size = new System.Drawing.Size(489, 949);
            this.Panel3.TabIndex = 177;

            this.Panel4.Controls.Add(this.lbltotal);
            this.Panel4.Controls.Add(this.Label11);
            this.Panel4.Controls.Add(this.Label12);
            this.Panel4.Controls.Add(this.Label20);
            this.Panel4.Controls.Add(this.Label13);
            this.Panel4.Controls.Add(this.lblpajak);
            this.Panel4.Controls.Add(this.Label14);
            this.Panel4.Controls.Add(this.lblitem);
            this.Panel4.Controls.Add(this.lblsubtotal);
            this.Panel4.Controls.Add(this.Label16);
            this.Panel4.Controls.Add(this.Label17);
            this.Panel4.Controls.Add(this.Label18);
            this.Panel4.Controls.Add(this.Label19);
            this.Panel4.Controls.Add(this.txtbiaya);
            this.Panel4.Controls.Add(this.GridControl2);
            this.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel4.Location = new System.Drawing.Point(489, 830);
            this.Panel4.Margin = new System.Windows.Forms.Padding(5, 5, 5, 5);
            this.Panel4.Name = "Panel4";
            this.Panel4.Size = new System.Drawing.Size(1839, 197);
            this.Panel4.TabIndex = 194;

            this.Panel5.Controls.Add(this.LookUpEdit1);
            this.Panel5.Controls.Add(this.Label2);
            this.Panel5.Controls.Add(this.Label3);
            this.Panel5.Controls.Add(this.Label24);
            this.Panel5.Controls.Add(this.Label4);
            this.Panel5.Controls.Add(this.cbosatuan);
            this.Panel5.Controls.Add(this.Label5);
            this.Panel5.Controls.Add(this.txtharga);
            this.Panel5.Controls.Add(this.Label6);
            this.Panel5.Controls.Add(this.Label15);
            this.Panel5.Controls.Add(this.Label7);
            this.Panel5.Controls.Add(this.txtnmbarang);
            this.Panel5.Controls.Add(this.Label8);
            this.Panel5.Controls.Add(this.txtqty);
            this.Panel5.Controls.Add(this.txtdiskon1);
            this.Panel5.Controls.Add(this.txttotal);
            this.Panel5.Controls.Add(this.txtdiskon2);
            this.Panel5.Controls.Add(this.txtpotongan);
            this.Panel5.Controls.Add(this.txtdiskon3);
            this.Panel5.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel5.Location = new System.Drawing.Point(489, 78);
            this.Panel5.Margin = new System.Windows.Forms.Padding(5, 5, 5, 5);
            this.Panel5.Name = "Panel5";
            this.Panel5.Size = new System.Drawing.Size(1839, 88);
            this.Panel5.TabIndex = 195;

            this.Panel6.Controls.Add(this.ListView1);
            this.Panel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel6.Location = new System.Drawing.Point(489, 166);
            this.Panel6.Margin = new System.Windows.Forms.Padding(5, 5, 5, 5);
            this.Panel6.Name = "Panel6";
            this.Panel6.Size = new System.Drawing.Size(1839, 664);
            this.Panel6.TabIndex = 196;

            this.LookUpEdit1.Location = new System.Drawing.Point(1632, 41);
            this.LookUpEdit1.Margin = new System.Windows.Forms.Padding(5, 5, 5, 5);
            this.LookUpEdit1.Name = "LookUpEdit1";
            this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.LookUpEdit1.Size = new System.Drawing.Size(189, 40);
            this.LookUpEdit1.TabIndex = 196;

            this.Label24.AutoSize = true;
            this.Label24.Location = new System.Drawing.Point(1627, 9);
            this.Label24.Name = "Label24";
            this.Label24.Size = new System.Drawing.Size(85, 25);
            this.Label24.TabIndex = 195;
            this.Label24.Text = "Gudang";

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
            this.Name = "FEDITORDERPEMBELIAN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ORDER PEMBELIAN";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.lookupsupplier.Properties).EndInit();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.GridControl2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.GridView2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.cbosatuan.Properties).EndInit();
            this.Panel3.ResumeLayout(false);
            this.Panel3.PerformLayout();
            this.Panel4.ResumeLayout(false);
            this.Panel4.PerformLayout();
            this.Panel5.ResumeLayout(false);
            this.Panel5.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.LookUpEdit1.Properties).EndInit();
            this.Panel6.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        private DevExpress.XtraEditors.LabelControl _lbltotal;

        internal virtual DevExpress.XtraEditors.LabelControl lbltotal {
            get { return _lbltotal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lbltotal = value; }
        }

        private DevExpress.XtraEditors.LabelControl _lblpajak;

        internal virtual DevExpress.XtraEditors.LabelControl lblpajak {
            get { return _lblpajak; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lblpajak = value; }
        }

        private DevExpress.XtraEditors.LabelControl _lblsubtotal;

        internal virtual DevExpress.XtraEditors.LabelControl lblsubtotal {
            get { return _lblsubtotal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lblsubtotal = value; }
        }

        private System.Windows.Forms.Label _Label20;

        internal virtual System.Windows.Forms.Label Label20 {
            get { return _Label20; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label20 = value; }
        }

        private System.Windows.Forms.TextBox _txtharga;

        internal virtual System.Windows.Forms.TextBox txtharga {
            get { return _txtharga; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtharga != null) {
                    _txtharga.TextChanged -= txtharga_TextChanged;
                    _txtharga.KeyPress -= txtharga_KeyPress;
                }
                _txtharga = value;
                if (_txtharga != null) {
                    _txtharga.TextChanged += txtharga_TextChanged;
                    _txtharga.KeyPress += txtharga_KeyPress;
                }
            }
        }

        private System.Windows.Forms.Label _Label15;

        internal virtual System.Windows.Forms.Label Label15 {
            get { return _Label15; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label15 = value; }
        }

        private System.Windows.Forms.ListView _ListView1;

        internal virtual System.Windows.Forms.ListView ListView1 {
            get { return _ListView1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_ListView1 != null) {
                    _ListView1.DoubleClick -= ListView1_DoubleClick;
                }
                _ListView1 = value;
                if (_ListView1 != null) {
                    _ListView1.DoubleClick += ListView1_DoubleClick;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtbiaya;

        internal virtual System.Windows.Forms.TextBox txtbiaya {
            get { return _txtbiaya; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtbiaya != null) {
                    _txtbiaya.TextChanged -= txtbiaya_TextChanged;
                }
                _txtbiaya = value;
                if (_txtbiaya != null) {
                    _txtbiaya.TextChanged += txtbiaya_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label19;

        internal virtual System.Windows.Forms.Label Label19 {
            get { return _Label19; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label19 = value; }
        }

        private System.Windows.Forms.Label _Label18;

        internal virtual System.Windows.Forms.Label Label18 {
            get { return _Label18; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label18 = value; }
        }

        private System.Windows.Forms.Label _Label17;

        internal virtual System.Windows.Forms.Label Label17 {
            get { return _Label17; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label17 = value; }
        }

        private System.Windows.Forms.Label _Label16;

        internal virtual System.Windows.Forms.Label Label16 {
            get { return _Label16; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label16 = value; }
        }

        private System.Windows.Forms.Label _lblitem;

        internal virtual System.Windows.Forms.Label lblitem {
            get { return _lblitem; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lblitem = value; }
        }

        private System.Windows.Forms.Label _Label14;

        internal virtual System.Windows.Forms.Label Label14 {
            get { return _Label14; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label14 = value; }
        }

        private System.Windows.Forms.Label _Label13;

        internal virtual System.Windows.Forms.Label Label13 {
            get { return _Label13; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label13 = value; }
        }

        private System.Windows.Forms.Label _Label12;

        internal virtual System.Windows.Forms.Label Label12 {
            get { return _Label12; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label12 = value; }
        }

        private System.Windows.Forms.Label _Label11;

        internal virtual System.Windows.Forms.Label Label11 {
            get { return _Label11; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label11 = value; }
        }

        private System.Windows.Forms.Button _Button2;

        internal virtual System.Windows.Forms.Button Button2 {
            get { return _Button2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_Button2 != null) {
                    _Button2.Click -= Button2_Click;
                }
                _Button2 = value;
                if (_Button2 != null) {
                    _Button2.Click += Button2_Click;
                }
            }
        }

        private System.Windows.Forms.Button _Button1;

        internal virtual System.Windows.Forms.Button Button1 {
            get { return _Button1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_Button1 != null) {
                    _Button1.Click -= Button1_Click;
                }
                _Button1 = value;
                if (_Button1 != null) {
                    _Button1.Click += Button1_Click;
                }
            }
        }

        private System.Windows.Forms.Label _Label8;

        internal virtual System.Windows.Forms.Label Label8 {
            get { return _Label8; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label8 = value; }
        }

        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2 {
            get { return _Panel2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel2 = value; }
        }

        private DevExpress.XtraEditors.LookUpEdit _lookupsupplier;

        internal virtual DevExpress.XtraEditors.LookUpEdit lookupsupplier {
            get { return _lookupsupplier; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _lookupsupplier = value; }
        }

        private System.Windows.Forms.TextBox _txtkodepo;

        internal virtual System.Windows.Forms.TextBox txtkodepo {
            get { return _txtkodepo; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtkodepo = value; }
        }

        private System.Windows.Forms.Label _Label10;

        internal virtual System.Windows.Forms.Label Label10 {
            get { return _Label10; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label10 = value; }
        }

        private System.Windows.Forms.Label _Label9;

        internal virtual System.Windows.Forms.Label Label9 {
            get { return _Label9; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label9 = value; }
        }

        private System.Windows.Forms.TextBox _txttotal;

        internal virtual System.Windows.Forms.TextBox txttotal {
            get { return _txttotal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txttotal != null) {
                    _txttotal.TextChanged -= txttotal_TextChanged;
                }
                _txttotal = value;
                if (_txttotal != null) {
                    _txttotal.TextChanged += txttotal_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtpotongan;

        internal virtual System.Windows.Forms.TextBox txtpotongan {
            get { return _txtpotongan; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtpotongan != null) {
                    _txtpotongan.TextChanged -= txtpotongan_TextChanged;
                    _txtpotongan.KeyPress -= txtpotongan_KeyPress;
                }
                _txtpotongan = value;
                if (_txtpotongan != null) {
                    _txtpotongan.TextChanged += txtpotongan_TextChanged;
                    _txtpotongan.KeyPress += txtpotongan_KeyPress;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtdiskon3;

        internal virtual System.Windows.Forms.TextBox txtdiskon3 {
            get { return _txtdiskon3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtdiskon3 != null) {
                    _txtdiskon3.TextChanged -= txtdiskon3_TextChanged;
                    _txtdiskon3.KeyPress -= txtdiskon3_KeyPress;
                }
                _txtdiskon3 = value;
                if (_txtdiskon3 != null) {
                    _txtdiskon3.TextChanged += txtdiskon3_TextChanged;
                    _txtdiskon3.KeyPress += txtdiskon3_KeyPress;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtdiskon2;

        internal virtual System.Windows.Forms.TextBox txtdiskon2 {
            get { return _txtdiskon2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtdiskon2 != null) {
                    _txtdiskon2.TextChanged -= txtdiskon2_TextChanged;
                    _txtdiskon2.KeyPress -= txtdiskon2_KeyPress;
                }
                _txtdiskon2 = value;
                if (_txtdiskon2 != null) {
                    _txtdiskon2.TextChanged += txtdiskon2_TextChanged;
                    _txtdiskon2.KeyPress += txtdiskon2_KeyPress;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtdiskon1;

        internal virtual System.Windows.Forms.TextBox txtdiskon1 {
            get { return _txtdiskon1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtdiskon1 != null) {
                    _txtdiskon1.TextChanged -= txtdiskon1_TextChanged;
                    _txtdiskon1.KeyPress -= txtdiskon1_KeyPress;
                }
                _txtdiskon1 = value;
                if (_txtdiskon1 != null) {
                    _txtdiskon1.TextChanged += txtdiskon1_TextChanged;
                    _txtdiskon1.KeyPress += txtdiskon1_KeyPress;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtqty;

        internal virtual System.Windows.Forms.TextBox txtqty {
            get { return _txtqty; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtqty != null) {
                    _txtqty.TextChanged -= txtqty_TextChanged;
                    _txtqty.KeyPress -= txtqty_KeyPress;
                }
                _txtqty = value;
                if (_txtqty != null) {
                    _txtqty.TextChanged += txtqty_TextChanged;
                    _txtqty.KeyPress += txtqty_KeyPress;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtnmbarang;

        internal virtual System.Windows.Forms.TextBox txtnmbarang {
            get { return _txtnmbarang; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_txtnmbarang != null) {
                    _txtnmbarang.TextChanged -= TextBox1_TextChanged;
                    _txtnmbarang.KeyPress -= TextBox1_KeyPress;
                }
                _txtnmbarang = value;
                if (_txtnmbarang != null) {
                    _txtnmbarang.TextChanged += TextBox1_TextChanged;
                    _txtnmbarang.KeyPress += TextBox1_KeyPress;
                }
            }
        }

        private DevExpress.XtraGrid.GridControl _GridControl2;

        internal virtual DevExpress.XtraGrid.GridControl GridControl2 {
            get { return _GridControl2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _GridControl2 = value; }
        }

        private DevExpress.XtraGrid.Views.Grid.GridView _GridView2;

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView2 {
            get { return _GridView2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _GridView2 = value; }
        }

        private System.Windows.Forms.Label _Label7;

        internal virtual System.Windows.Forms.Label Label7 {
            get { return _Label7; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }

        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6 {
            get { return _Label6; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label6 = value; }
        }

        private System.Windows.Forms.Label _Label5;

        internal virtual System.Windows.Forms.Label Label5 {
            get { return _Label5; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label5 = value; }
        }

        private System.Windows.Forms.Label _Label4;

        internal virtual System.Windows.Forms.Label Label4 {
            get { return _Label4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label4 = value; }
        }

        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3 {
            get { return _Label3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label3 = value; }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2 {
            get { return _Label2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label2 = value; }
        }

        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1 {
            get { return _Panel1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel1 = value; }
        }

        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1 {
            get { return _Label1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        private DevExpress.XtraEditors.ComboBoxEdit _cbosatuan;

        internal virtual DevExpress.XtraEditors.ComboBoxEdit cbosatuan {
            get { return _cbosatuan; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                if (_cbosatuan != null) {
                    _cbosatuan.KeyPress -= cbosatuan_KeyPress;
                    _cbosatuan.SelectedIndexChanged -= cbosatuan_SelectedIndexChanged_1;
                }
                _cbosatuan = value;
                if (_cbosatuan != null) {
                    _cbosatuan.KeyPress += cbosatuan_KeyPress;
                    _cbosatuan.SelectedIndexChanged += cbosatuan_SelectedIndexChanged_1;
                }
            }
        }

        private System.Windows.Forms.Panel _Panel3;

        internal virtual System.Windows.Forms.Panel Panel3 {
            get { return _Panel3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel3 = value; }
        }

        private System.Windows.Forms.Panel _Panel4;

        internal virtual System.Windows.Forms.Panel Panel4 {
            get { return _Panel4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel4 = value; }
        }

        private System.Windows.Forms.Panel _Panel5;

        internal virtual System.Windows.Forms.Panel Panel5 {
            get { return _Panel5; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel5 = value; }
        }

        private System.Windows.Forms.Panel _Panel6;

        internal virtual System.Windows.Forms.Panel Panel6 {
            get { return _Panel6; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Panel6 = value; }
        }

        private DevExpress.XtraEditors.LookUpEdit _LookUpEdit1;

        internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEdit1 {
            get { return _LookUpEdit1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _LookUpEdit1 = value; }
        }

        private System.Windows.Forms.Label _Label24;

        internal virtual System.Windows.Forms.Label Label24 {
            get { return _Label24; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label24 = value; }
        }
    }
}
