#pragma warning disable 1591

namespace TALDEDOR
{
    public partial class FEDITPEMBAYARANPIUTANG
    {
        
        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        
        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FEDITPEMBAYARANPIUTANG));
            this.Label8 = new System.Windows.Forms.Label();
            this.txtreturan = new System.Windows.Forms.TextBox();
            this.Label29 = new System.Windows.Forms.Label();
            this.Label15 = new System.Windows.Forms.Label();
            this.txtnominalbayar = new System.Windows.Forms.TextBox();
            this.txtbayar = new System.Windows.Forms.TextBox();
            this.txttotalfaktur = new System.Windows.Forms.TextBox();
            this.txtkodepi = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.Label20 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.lblitem = new System.Windows.Forms.Label();
            this.txttotalhutang = new System.Windows.Forms.TextBox();
            this.txtpotongan = new System.Windows.Forms.TextBox();
            this.Panel1 = new System.Windows.Forms.Panel();
            this.lblsubtotal = new DevExpress.XtraEditors.LabelControl();
            this.Label2 = new System.Windows.Forms.Label();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.CENTANGSEMUAToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.HAPUSCENTANGToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ListView1 = new System.Windows.Forms.ListView();
            this.Panel3 = new System.Windows.Forms.Panel();
            this.Button2 = new System.Windows.Forms.Button();
            this.Button1 = new System.Windows.Forms.Button();
            this.Panel2 = new System.Windows.Forms.Panel();
            this.XtraTabControl1 = new DevExpress.XtraTab.XtraTabControl();
            this.XtraTabPage1 = new DevExpress.XtraTab.XtraTabPage();
            this.CheckBox1 = new System.Windows.Forms.CheckBox();
            this.Button3 = new System.Windows.Forms.Button();
            this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            this.Label28 = new System.Windows.Forms.Label();
            this.Label27 = new System.Windows.Forms.Label();
            this.Label26 = new System.Windows.Forms.Label();
            this.lookupakun1 = new DevExpress.XtraEditors.LookUpEdit();
            this.Label22 = new System.Windows.Forms.Label();
            this.dttanggal = new System.Windows.Forms.DateTimePicker();
            this.Label10 = new System.Windows.Forms.Label();
            this.txtkodeph = new System.Windows.Forms.TextBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.XtraTabPage2 = new DevExpress.XtraTab.XtraTabPage();
            this.lblstatus = new System.Windows.Forms.Label();
            this.Label36 = new System.Windows.Forms.Label();
            this.Label35 = new System.Windows.Forms.Label();
            this.dtjatuhtempobg = new System.Windows.Forms.DateTimePicker();
            this.txttujuanbg = new System.Windows.Forms.TextBox();
            this.txtnobg = new System.Windows.Forms.TextBox();
            this.txtnominalbg = new System.Windows.Forms.TextBox();
            this.Label21 = new System.Windows.Forms.Label();
            this.Label19 = new System.Windows.Forms.Label();
            this.Label18 = new System.Windows.Forms.Label();
            this.Label17 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.CHCREATEBG = new System.Windows.Forms.CheckBox();
            this.Label12 = new System.Windows.Forms.Label();
            this.Panel4 = new System.Windows.Forms.Panel();
            this.Panel5 = new System.Windows.Forms.Panel();
            this.Panel6 = new System.Windows.Forms.Panel();
            this.Panel1.SuspendLayout();
            this.ContextMenuStrip1.SuspendLayout();
            this.Panel3.SuspendLayout();
            this.Panel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.XtraTabControl1)).BeginInit();
            this.XtraTabControl1.SuspendLayout();
            this.XtraTabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupakun1.Properties)).BeginInit();
            this.XtraTabPage2.SuspendLayout();
            this.Panel4.SuspendLayout();
            this.Panel5.SuspendLayout();
            this.Panel6.SuspendLayout();
            this.SuspendLayout();
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label8.Location = new System.Drawing.Point(5, 9);
            this.Label8.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(286, 29);
            this.Label8.TabIndex = 2;
            this.Label8.Text = "PELUNASAN PIUTANG";
            // 
            // txtreturan
            // 
            this.txtreturan.Enabled = false;
            this.txtreturan.Location = new System.Drawing.Point(423, 27);
            this.txtreturan.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtreturan.Name = "txtreturan";
            this.txtreturan.Size = new System.Drawing.Size(126, 23);
            this.txtreturan.TabIndex = 152;
            this.txtreturan.Text = "0";
            this.txtreturan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label29
            // 
            this.Label29.AutoSize = true;
            this.Label29.Location = new System.Drawing.Point(19, 50);
            this.Label29.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label29.Name = "Label29";
            this.Label29.Size = new System.Drawing.Size(470, 17);
            this.Label29.TabIndex = 167;
            this.Label29.Text = "*) Mengedit data dapat menyebabkan nota yang telah lunas menjadi kredit!";
            // 
            // Label15
            // 
            this.Label15.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(849, 22);
            this.Label15.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(13, 17);
            this.Label15.TabIndex = 162;
            this.Label15.Text = ":";
            this.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // txtnominalbayar
            // 
            this.txtnominalbayar.Location = new System.Drawing.Point(685, 26);
            this.txtnominalbayar.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtnominalbayar.Name = "txtnominalbayar";
            this.txtnominalbayar.Size = new System.Drawing.Size(134, 23);
            this.txtnominalbayar.TabIndex = 154;
            this.txtnominalbayar.Text = "0";
            this.txtnominalbayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtbayar
            // 
            this.txtbayar.Enabled = false;
            this.txtbayar.Location = new System.Drawing.Point(553, 27);
            this.txtbayar.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtbayar.Name = "txtbayar";
            this.txtbayar.Size = new System.Drawing.Size(128, 23);
            this.txtbayar.TabIndex = 153;
            this.txtbayar.Text = "0";
            this.txtbayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txttotalfaktur
            // 
            this.txttotalfaktur.Enabled = false;
            this.txttotalfaktur.Location = new System.Drawing.Point(280, 28);
            this.txttotalfaktur.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txttotalfaktur.Name = "txttotalfaktur";
            this.txttotalfaktur.Size = new System.Drawing.Size(138, 23);
            this.txttotalfaktur.TabIndex = 151;
            this.txttotalfaktur.Text = "0";
            this.txttotalfaktur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtkodepi
            // 
            this.txtkodepi.Location = new System.Drawing.Point(30, 28);
            this.txtkodepi.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtkodepi.Name = "txtkodepi";
            this.txtkodepi.Size = new System.Drawing.Size(246, 23);
            this.txtkodepi.TabIndex = 150;
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(419, 5);
            this.Label5.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(57, 17);
            this.Label5.TabIndex = 145;
            this.Label5.Text = "Returan";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(280, 8);
            this.Label4.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(81, 17);
            this.Label4.TabIndex = 144;
            this.Label4.Text = "Total Faktur";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(30, 8);
            this.Label1.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(102, 17);
            this.Label1.TabIndex = 143;
            this.Label1.Text = "Kode Penjualan";
            // 
            // Label16
            // 
            this.Label16.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(849, 51);
            this.Label16.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(13, 17);
            this.Label16.TabIndex = 163;
            this.Label16.Text = ":";
            this.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label20
            // 
            this.Label20.AutoSize = true;
            this.Label20.Location = new System.Drawing.Point(19, 18);
            this.Label20.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label20.Name = "Label20";
            this.Label20.Size = new System.Drawing.Size(88, 17);
            this.Label20.TabIndex = 161;
            this.Label20.Text = "Banyak item:";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(550, 7);
            this.Label6.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(77, 17);
            this.Label6.TabIndex = 146;
            this.Label6.Text = "Total Bayar";
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(682, 2);
            this.Label7.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(95, 17);
            this.Label7.TabIndex = 147;
            this.Label7.Text = "Nominal Bayar";
            // 
            // Label3
            // 
            this.Label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(771, 51);
            this.Label3.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(68, 17);
            this.Label3.TabIndex = 157;
            this.Label3.Text = "Potongan";
            // 
            // lblitem
            // 
            this.lblitem.AutoSize = true;
            this.lblitem.Location = new System.Drawing.Point(159, 18);
            this.lblitem.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.lblitem.Name = "lblitem";
            this.lblitem.Size = new System.Drawing.Size(16, 17);
            this.lblitem.TabIndex = 160;
            this.lblitem.Text = "0";
            this.lblitem.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // txttotalhutang
            // 
            this.txttotalhutang.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txttotalhutang.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txttotalhutang.Enabled = false;
            this.txttotalhutang.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txttotalhutang.Location = new System.Drawing.Point(774, 78);
            this.txttotalhutang.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txttotalhutang.Name = "txttotalhutang";
            this.txttotalhutang.Size = new System.Drawing.Size(216, 30);
            this.txttotalhutang.TabIndex = 159;
            this.txttotalhutang.Text = "0";
            this.txttotalhutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtpotongan
            // 
            this.txtpotongan.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtpotongan.Location = new System.Drawing.Point(866, 49);
            this.txtpotongan.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtpotongan.Name = "txtpotongan";
            this.txtpotongan.Size = new System.Drawing.Size(125, 23);
            this.txtpotongan.TabIndex = 158;
            this.txtpotongan.Text = "0";
            this.txtpotongan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Panel1
            // 
            this.Panel1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            this.Panel1.Controls.Add(this.Label8);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel1.Location = new System.Drawing.Point(0, 0);
            this.Panel1.Margin = new System.Windows.Forms.Padding(2);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(1358, 49);
            this.Panel1.TabIndex = 149;
            // 
            // lblsubtotal
            // 
            this.lblsubtotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblsubtotal.Appearance.Options.UseTextOptions = true;
            this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.lblsubtotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblsubtotal.Location = new System.Drawing.Point(866, 18);
            this.lblsubtotal.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.lblsubtotal.Name = "lblsubtotal";
            this.lblsubtotal.Size = new System.Drawing.Size(124, 24);
            this.lblsubtotal.TabIndex = 166;
            this.lblsubtotal.Text = "0";
            // 
            // Label2
            // 
            this.Label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(771, 22);
            this.Label2.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(59, 17);
            this.Label2.TabIndex = 156;
            this.Label2.Text = "Subtotal";
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.CENTANGSEMUAToolStripMenuItem,
            this.HAPUSCENTANGToolStripMenuItem});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(198, 52);
            // 
            // CENTANGSEMUAToolStripMenuItem
            // 
            this.CENTANGSEMUAToolStripMenuItem.Name = "CENTANGSEMUAToolStripMenuItem";
            this.CENTANGSEMUAToolStripMenuItem.Size = new System.Drawing.Size(197, 24);
            this.CENTANGSEMUAToolStripMenuItem.Text = "CENTANG SEMUA";
            // 
            // HAPUSCENTANGToolStripMenuItem
            // 
            this.HAPUSCENTANGToolStripMenuItem.Name = "HAPUSCENTANGToolStripMenuItem";
            this.HAPUSCENTANGToolStripMenuItem.Size = new System.Drawing.Size(197, 24);
            this.HAPUSCENTANGToolStripMenuItem.Text = "HAPUS CENTANG";
            // 
            // ListView1
            // 
            this.ListView1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(224)))), ((int)(((byte)(224)))));
            this.ListView1.CheckBoxes = true;
            this.ListView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.ListView1.FullRowSelect = true;
            this.ListView1.Location = new System.Drawing.Point(0, 0);
            this.ListView1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.ListView1.Name = "ListView1";
            this.ListView1.Size = new System.Drawing.Size(1021, 424);
            this.ListView1.TabIndex = 155;
            this.ListView1.UseCompatibleStateImageBehavior = false;
            // 
            // Panel3
            // 
            this.Panel3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            this.Panel3.Controls.Add(this.Button2);
            this.Panel3.Controls.Add(this.Button1);
            this.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel3.Location = new System.Drawing.Point(0, 660);
            this.Panel3.Name = "Panel3";
            this.Panel3.Size = new System.Drawing.Size(1358, 61);
            this.Panel3.TabIndex = 168;
            // 
            // Button2
            // 
            this.Button2.Location = new System.Drawing.Point(1229, 13);
            this.Button2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(99, 38);
            this.Button2.TabIndex = 167;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            this.Button1.Location = new System.Drawing.Point(18, 13);
            this.Button1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(99, 38);
            this.Button1.TabIndex = 166;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            // 
            // Panel2
            // 
            this.Panel2.Controls.Add(this.XtraTabControl1);
            this.Panel2.Dock = System.Windows.Forms.DockStyle.Left;
            this.Panel2.Location = new System.Drawing.Point(0, 49);
            this.Panel2.Name = "Panel2";
            this.Panel2.Size = new System.Drawing.Size(337, 611);
            this.Panel2.TabIndex = 168;
            // 
            // XtraTabControl1
            // 
            this.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.XtraTabControl1.Location = new System.Drawing.Point(0, 0);
            this.XtraTabControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.XtraTabControl1.Name = "XtraTabControl1";
            this.XtraTabControl1.SelectedTabPage = this.XtraTabPage1;
            this.XtraTabControl1.Size = new System.Drawing.Size(337, 611);
            this.XtraTabControl1.TabIndex = 1;
            this.XtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.XtraTabPage1,
            this.XtraTabPage2});
            // 
            // XtraTabPage1
            // 
            this.XtraTabPage1.Controls.Add(this.CheckBox1);
            this.XtraTabPage1.Controls.Add(this.Button3);
            this.XtraTabPage1.Controls.Add(this.LookUpEdit1);
            this.XtraTabPage1.Controls.Add(this.Label28);
            this.XtraTabPage1.Controls.Add(this.Label27);
            this.XtraTabPage1.Controls.Add(this.Label26);
            this.XtraTabPage1.Controls.Add(this.lookupakun1);
            this.XtraTabPage1.Controls.Add(this.Label22);
            this.XtraTabPage1.Controls.Add(this.dttanggal);
            this.XtraTabPage1.Controls.Add(this.Label10);
            this.XtraTabPage1.Controls.Add(this.txtkodeph);
            this.XtraTabPage1.Controls.Add(this.Label9);
            this.XtraTabPage1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.XtraTabPage1.Name = "XtraTabPage1";
            this.XtraTabPage1.Size = new System.Drawing.Size(330, 577);
            this.XtraTabPage1.Text = "Pembayaran Standar";
            // 
            // CheckBox1
            // 
            this.CheckBox1.AutoSize = true;
            this.CheckBox1.Location = new System.Drawing.Point(17, 171);
            this.CheckBox1.Name = "CheckBox1";
            this.CheckBox1.Size = new System.Drawing.Size(113, 21);
            this.CheckBox1.TabIndex = 169;
            this.CheckBox1.Text = "Gunakan RTP";
            this.CheckBox1.UseVisualStyleBackColor = true;
            // 
            // Button3
            // 
            this.Button3.Enabled = false;
            this.Button3.Location = new System.Drawing.Point(182, 226);
            this.Button3.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Button3.Name = "Button3";
            this.Button3.Size = new System.Drawing.Size(99, 38);
            this.Button3.TabIndex = 168;
            this.Button3.Text = "FILTER";
            this.Button3.UseVisualStyleBackColor = true;
            // 
            // LookUpEdit1
            // 
            this.LookUpEdit1.Enabled = false;
            this.LookUpEdit1.Location = new System.Drawing.Point(17, 198);
            this.LookUpEdit1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.LookUpEdit1.Name = "LookUpEdit1";
            this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LookUpEdit1.Size = new System.Drawing.Size(264, 22);
            this.LookUpEdit1.TabIndex = 168;
            // 
            // Label28
            // 
            this.Label28.AutoSize = true;
            this.Label28.Location = new System.Drawing.Point(96, 89);
            this.Label28.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label28.Name = "Label28";
            this.Label28.Size = new System.Drawing.Size(13, 17);
            this.Label28.TabIndex = 50;
            this.Label28.Text = ":";
            this.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label27
            // 
            this.Label27.AutoSize = true;
            this.Label27.Location = new System.Drawing.Point(95, 61);
            this.Label27.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label27.Name = "Label27";
            this.Label27.Size = new System.Drawing.Size(13, 17);
            this.Label27.TabIndex = 49;
            this.Label27.Text = ":";
            this.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label26
            // 
            this.Label26.AutoSize = true;
            this.Label26.Location = new System.Drawing.Point(96, 29);
            this.Label26.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label26.Name = "Label26";
            this.Label26.Size = new System.Drawing.Size(13, 17);
            this.Label26.TabIndex = 48;
            this.Label26.Text = ":";
            this.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lookupakun1
            // 
            this.lookupakun1.Location = new System.Drawing.Point(110, 87);
            this.lookupakun1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.lookupakun1.Name = "lookupakun1";
            this.lookupakun1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupakun1.Size = new System.Drawing.Size(171, 22);
            this.lookupakun1.TabIndex = 2;
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Location = new System.Drawing.Point(14, 89);
            this.Label22.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label22.Name = "Label22";
            this.Label22.Size = new System.Drawing.Size(74, 17);
            this.Label22.TabIndex = 2;
            this.Label22.Text = "Kode Akun";
            // 
            // dttanggal
            // 
            this.dttanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dttanggal.Location = new System.Drawing.Point(110, 56);
            this.dttanggal.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.dttanggal.Name = "dttanggal";
            this.dttanggal.Size = new System.Drawing.Size(172, 23);
            this.dttanggal.TabIndex = 33;
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(14, 61);
            this.Label10.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(56, 17);
            this.Label10.TabIndex = 32;
            this.Label10.Text = "Tanggal";
            // 
            // txtkodeph
            // 
            this.txtkodeph.Location = new System.Drawing.Point(110, 27);
            this.txtkodeph.Margin = new System.Windows.Forms.Padding(2);
            this.txtkodeph.Name = "txtkodeph";
            this.txtkodeph.Size = new System.Drawing.Size(173, 23);
            this.txtkodeph.TabIndex = 31;
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(14, 27);
            this.Label9.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(50, 17);
            this.Label9.TabIndex = 30;
            this.Label9.Text = "No. SH";
            // 
            // XtraTabPage2
            // 
            this.XtraTabPage2.Controls.Add(this.lblstatus);
            this.XtraTabPage2.Controls.Add(this.Label36);
            this.XtraTabPage2.Controls.Add(this.Label35);
            this.XtraTabPage2.Controls.Add(this.dtjatuhtempobg);
            this.XtraTabPage2.Controls.Add(this.txttujuanbg);
            this.XtraTabPage2.Controls.Add(this.txtnobg);
            this.XtraTabPage2.Controls.Add(this.txtnominalbg);
            this.XtraTabPage2.Controls.Add(this.Label21);
            this.XtraTabPage2.Controls.Add(this.Label19);
            this.XtraTabPage2.Controls.Add(this.Label18);
            this.XtraTabPage2.Controls.Add(this.Label17);
            this.XtraTabPage2.Controls.Add(this.Label14);
            this.XtraTabPage2.Controls.Add(this.Label13);
            this.XtraTabPage2.Controls.Add(this.Label11);
            this.XtraTabPage2.Controls.Add(this.CHCREATEBG);
            this.XtraTabPage2.Controls.Add(this.Label12);
            this.XtraTabPage2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.XtraTabPage2.Name = "XtraTabPage2";
            this.XtraTabPage2.Size = new System.Drawing.Size(330, 577);
            this.XtraTabPage2.Text = "Pembayaran BG";
            // 
            // lblstatus
            // 
            this.lblstatus.ForeColor = System.Drawing.Color.Red;
            this.lblstatus.Location = new System.Drawing.Point(5, 60);
            this.lblstatus.Name = "lblstatus";
            this.lblstatus.Size = new System.Drawing.Size(284, 17);
            this.lblstatus.TabIndex = 64;
            // 
            // Label36
            // 
            this.Label36.Location = new System.Drawing.Point(5, 298);
            this.Label36.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label36.Name = "Label36";
            this.Label36.Size = new System.Drawing.Size(284, 50);
            this.Label36.TabIndex = 63;
            this.Label36.Text = "*) Selama BG belum cair maka akan tetap dianggap hutang";
            // 
            // Label35
            // 
            this.Label35.AutoSize = true;
            this.Label35.Location = new System.Drawing.Point(5, 271);
            this.Label35.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label35.Name = "Label35";
            this.Label35.Size = new System.Drawing.Size(198, 17);
            this.Label35.TabIndex = 62;
            this.Label35.Text = "*) Selisih BG tidak boleh positif. ";
            // 
            // dtjatuhtempobg
            // 
            this.dtjatuhtempobg.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtjatuhtempobg.Location = new System.Drawing.Point(134, 84);
            this.dtjatuhtempobg.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.dtjatuhtempobg.Name = "dtjatuhtempobg";
            this.dtjatuhtempobg.Size = new System.Drawing.Size(156, 23);
            this.dtjatuhtempobg.TabIndex = 60;
            // 
            // txttujuanbg
            // 
            this.txttujuanbg.Enabled = false;
            this.txttujuanbg.Location = new System.Drawing.Point(134, 112);
            this.txttujuanbg.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txttujuanbg.Name = "txttujuanbg";
            this.txttujuanbg.Size = new System.Drawing.Size(156, 23);
            this.txttujuanbg.TabIndex = 59;
            // 
            // txtnobg
            // 
            this.txtnobg.Enabled = false;
            this.txtnobg.Location = new System.Drawing.Point(134, 30);
            this.txtnobg.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtnobg.Name = "txtnobg";
            this.txtnobg.Size = new System.Drawing.Size(156, 23);
            this.txtnobg.TabIndex = 57;
            // 
            // txtnominalbg
            // 
            this.txtnominalbg.Enabled = false;
            this.txtnominalbg.Location = new System.Drawing.Point(134, 138);
            this.txtnominalbg.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.txtnominalbg.Name = "txtnominalbg";
            this.txtnominalbg.Size = new System.Drawing.Size(156, 23);
            this.txtnominalbg.TabIndex = 56;
            this.txtnominalbg.Text = "0";
            this.txtnominalbg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label21
            // 
            this.Label21.AutoSize = true;
            this.Label21.Location = new System.Drawing.Point(118, 141);
            this.Label21.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label21.Name = "Label21";
            this.Label21.Size = new System.Drawing.Size(13, 17);
            this.Label21.TabIndex = 50;
            this.Label21.Text = ":";
            this.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label19
            // 
            this.Label19.AutoSize = true;
            this.Label19.Location = new System.Drawing.Point(118, 115);
            this.Label19.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(13, 17);
            this.Label19.TabIndex = 49;
            this.Label19.Text = ":";
            this.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label18
            // 
            this.Label18.AutoSize = true;
            this.Label18.Location = new System.Drawing.Point(118, 88);
            this.Label18.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(13, 17);
            this.Label18.TabIndex = 48;
            this.Label18.Text = ":";
            this.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label17
            // 
            this.Label17.AutoSize = true;
            this.Label17.Location = new System.Drawing.Point(118, 33);
            this.Label17.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(13, 17);
            this.Label17.TabIndex = 47;
            this.Label17.Text = ":";
            this.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.Location = new System.Drawing.Point(5, 141);
            this.Label14.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(77, 17);
            this.Label14.TabIndex = 43;
            this.Label14.Text = "Nominal BG";
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(5, 115);
            this.Label13.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(105, 17);
            this.Label13.TabIndex = 42;
            this.Label13.Text = "Dibayarkan Kpd";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(5, 88);
            this.Label11.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(117, 17);
            this.Label11.TabIndex = 41;
            this.Label11.Text = "Tgl Jth Tempo BG";
            // 
            // CHCREATEBG
            // 
            this.CHCREATEBG.AutoSize = true;
            this.CHCREATEBG.Location = new System.Drawing.Point(8, 10);
            this.CHCREATEBG.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.CHCREATEBG.Name = "CHCREATEBG";
            this.CHCREATEBG.Size = new System.Drawing.Size(79, 21);
            this.CHCREATEBG.TabIndex = 40;
            this.CHCREATEBG.Text = "Buat BG";
            this.CHCREATEBG.UseVisualStyleBackColor = true;
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(5, 33);
            this.Label12.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(71, 17);
            this.Label12.TabIndex = 39;
            this.Label12.Text = "Nomor BG";
            // 
            // Panel4
            // 
            this.Panel4.Controls.Add(this.Label2);
            this.Panel4.Controls.Add(this.lblsubtotal);
            this.Panel4.Controls.Add(this.txtpotongan);
            this.Panel4.Controls.Add(this.txttotalhutang);
            this.Panel4.Controls.Add(this.Label3);
            this.Panel4.Controls.Add(this.Label29);
            this.Panel4.Controls.Add(this.Label16);
            this.Panel4.Controls.Add(this.Label15);
            this.Panel4.Controls.Add(this.Label20);
            this.Panel4.Controls.Add(this.lblitem);
            this.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.Panel4.Location = new System.Drawing.Point(337, 534);
            this.Panel4.Name = "Panel4";
            this.Panel4.Size = new System.Drawing.Size(1021, 126);
            this.Panel4.TabIndex = 169;
            // 
            // Panel5
            // 
            this.Panel5.Controls.Add(this.txtnominalbayar);
            this.Panel5.Controls.Add(this.Label7);
            this.Panel5.Controls.Add(this.Label6);
            this.Panel5.Controls.Add(this.Label1);
            this.Panel5.Controls.Add(this.Label4);
            this.Panel5.Controls.Add(this.txtreturan);
            this.Panel5.Controls.Add(this.Label5);
            this.Panel5.Controls.Add(this.txtkodepi);
            this.Panel5.Controls.Add(this.txttotalfaktur);
            this.Panel5.Controls.Add(this.txtbayar);
            this.Panel5.Dock = System.Windows.Forms.DockStyle.Top;
            this.Panel5.Location = new System.Drawing.Point(337, 49);
            this.Panel5.Name = "Panel5";
            this.Panel5.Size = new System.Drawing.Size(1021, 61);
            this.Panel5.TabIndex = 170;
            // 
            // Panel6
            // 
            this.Panel6.Controls.Add(this.ListView1);
            this.Panel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel6.Location = new System.Drawing.Point(337, 110);
            this.Panel6.Name = "Panel6";
            this.Panel6.Size = new System.Drawing.Size(1021, 424);
            this.Panel6.TabIndex = 168;
            // 
            // FEDITPEMBAYARANPIUTANG
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1358, 721);
            this.Controls.Add(this.Panel6);
            this.Controls.Add(this.Panel5);
            this.Controls.Add(this.Panel4);
            this.Controls.Add(this.Panel2);
            this.Controls.Add(this.Panel3);
            this.Controls.Add(this.Panel1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Name = "FEDITPEMBAYARANPIUTANG";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT PEMBAYARAN PIUTANG";
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            this.ContextMenuStrip1.ResumeLayout(false);
            this.Panel3.ResumeLayout(false);
            this.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.XtraTabControl1)).EndInit();
            this.XtraTabControl1.ResumeLayout(false);
            this.XtraTabPage1.ResumeLayout(false);
            this.XtraTabPage1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupakun1.Properties)).EndInit();
            this.XtraTabPage2.ResumeLayout(false);
            this.XtraTabPage2.PerformLayout();
            this.Panel4.ResumeLayout(false);
            this.Panel4.PerformLayout();
            this.Panel5.ResumeLayout(false);
            this.Panel5.PerformLayout();
            this.Panel6.ResumeLayout(false);
            this.ResumeLayout(false);

        }
        private System.Windows.Forms.Label _Label8;

        internal virtual System.Windows.Forms.Label Label8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label8;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtreturan;

        internal virtual System.Windows.Forms.TextBox txtreturan
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtreturan;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txtreturan_TextChanged;
                System.Windows.Forms.TextBox temp_txtreturan = _txtreturan;
                if (temp_txtreturan != null)
                    temp_txtreturan.TextChanged -= value_TextChanged;
                _txtreturan = value;
                temp_txtreturan = _txtreturan;
                if (temp_txtreturan != null)
                    temp_txtreturan.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.Label _Label29;

        internal virtual System.Windows.Forms.Label Label29
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label29;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }
        private System.Windows.Forms.Label _Label15;

        internal virtual System.Windows.Forms.Label Label15
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label15;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtnominalbayar;

        internal virtual System.Windows.Forms.TextBox txtnominalbayar
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtnominalbayar;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txtnominalbayar_TextChanged;
                System.Windows.Forms.KeyPressEventHandler value_KeyPress = this.txtnominalbayar_KeyPress;
                System.Windows.Forms.TextBox temp_txtnominalbayar = _txtnominalbayar;
                if (temp_txtnominalbayar != null)
                {
                    temp_txtnominalbayar.TextChanged -= value_TextChanged;
                    temp_txtnominalbayar.KeyPress -= value_KeyPress;
                }
                _txtnominalbayar = value;
                temp_txtnominalbayar = _txtnominalbayar;
                if (temp_txtnominalbayar != null)
                {
                    temp_txtnominalbayar.TextChanged += value_TextChanged;
                    temp_txtnominalbayar.KeyPress += value_KeyPress;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtbayar;

        internal virtual System.Windows.Forms.TextBox txtbayar
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtbayar;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txtbayar_TextChanged;
                System.Windows.Forms.TextBox temp_txtbayar = _txtbayar;
                if (temp_txtbayar != null)
                    temp_txtbayar.TextChanged -= value_TextChanged;
                _txtbayar = value;
                temp_txtbayar = _txtbayar;
                if (temp_txtbayar != null)
                    temp_txtbayar.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.TextBox _txttotalfaktur;

        internal virtual System.Windows.Forms.TextBox txttotalfaktur
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txttotalfaktur;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txttotalfaktur_TextChanged;
                System.Windows.Forms.TextBox temp_txttotalfaktur = _txttotalfaktur;
                if (temp_txttotalfaktur != null)
                    temp_txttotalfaktur.TextChanged -= value_TextChanged;
                _txttotalfaktur = value;
                temp_txttotalfaktur = _txttotalfaktur;
                if (temp_txttotalfaktur != null)
                    temp_txttotalfaktur.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.TextBox _txtkodepi;

        internal virtual System.Windows.Forms.TextBox txtkodepi
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtkodepi;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.TextBox1_TextChanged;
                System.Windows.Forms.KeyPressEventHandler value_KeyPress = this.TextBox1_KeyPress;
                System.Windows.Forms.TextBox temp_txtkodepi = _txtkodepi;
                if (temp_txtkodepi != null)
                {
                    temp_txtkodepi.TextChanged -= value_TextChanged;
                    temp_txtkodepi.KeyPress -= value_KeyPress;
                }
                _txtkodepi = value;
                temp_txtkodepi = _txtkodepi;
                if (temp_txtkodepi != null)
                {
                    temp_txtkodepi.TextChanged += value_TextChanged;
                    temp_txtkodepi.KeyPress += value_KeyPress;
                }
            }
        }
        private System.Windows.Forms.Label _Label5;

        internal virtual System.Windows.Forms.Label Label5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label5;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }
        private System.Windows.Forms.Label _Label4;

        internal virtual System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }
        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }
        private System.Windows.Forms.Label _Label16;

        internal virtual System.Windows.Forms.Label Label16
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label16;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }
        private System.Windows.Forms.Label _Label20;

        internal virtual System.Windows.Forms.Label Label20
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label20;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }
        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label6;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }
        private System.Windows.Forms.Label _Label7;

        internal virtual System.Windows.Forms.Label Label7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label7;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }
        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }
        private System.Windows.Forms.Label _lblitem;

        internal virtual System.Windows.Forms.Label lblitem
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblitem;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblitem = value;
            }
        }
        private System.Windows.Forms.TextBox _txttotalhutang;

        internal virtual System.Windows.Forms.TextBox txttotalhutang
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txttotalhutang;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txttotalhutang_TextChanged;
                System.Windows.Forms.TextBox temp_txttotalhutang = _txttotalhutang;
                if (temp_txttotalhutang != null)
                    temp_txttotalhutang.TextChanged -= value_TextChanged;
                _txttotalhutang = value;
                temp_txttotalhutang = _txttotalhutang;
                if (temp_txttotalhutang != null)
                    temp_txttotalhutang.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.TextBox _txtpotongan;

        internal virtual System.Windows.Forms.TextBox txtpotongan
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtpotongan;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txtpotongan_TextChanged;
                System.Windows.Forms.TextBox temp_txtpotongan = _txtpotongan;
                if (temp_txtpotongan != null)
                    temp_txtpotongan.TextChanged -= value_TextChanged;
                _txtpotongan = value;
                temp_txtpotongan = _txtpotongan;
                if (temp_txtpotongan != null)
                    temp_txtpotongan.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }
        private DevExpress.XtraEditors.LabelControl _lblsubtotal;

        internal virtual DevExpress.XtraEditors.LabelControl lblsubtotal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblsubtotal;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblsubtotal = value;
            }
        }
        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }
        private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;

        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ContextMenuStrip1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ContextMenuStrip1 = value;
            }
        }
        private System.Windows.Forms.ToolStripMenuItem _CENTANGSEMUAToolStripMenuItem;

        internal virtual System.Windows.Forms.ToolStripMenuItem CENTANGSEMUAToolStripMenuItem
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CENTANGSEMUAToolStripMenuItem;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = this.CENTANGSEMUAToolStripMenuItem_Click;
                System.Windows.Forms.ToolStripMenuItem temp_CENTANGSEMUAToolStripMenuItem = _CENTANGSEMUAToolStripMenuItem;
                if (temp_CENTANGSEMUAToolStripMenuItem != null)
                    temp_CENTANGSEMUAToolStripMenuItem.Click -= value_Click;
                _CENTANGSEMUAToolStripMenuItem = value;
                temp_CENTANGSEMUAToolStripMenuItem = _CENTANGSEMUAToolStripMenuItem;
                if (temp_CENTANGSEMUAToolStripMenuItem != null)
                    temp_CENTANGSEMUAToolStripMenuItem.Click += value_Click;
            }
        }
        private System.Windows.Forms.ToolStripMenuItem _HAPUSCENTANGToolStripMenuItem;

        internal virtual System.Windows.Forms.ToolStripMenuItem HAPUSCENTANGToolStripMenuItem
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _HAPUSCENTANGToolStripMenuItem;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = this.HAPUSCENTANGToolStripMenuItem_Click;
                System.Windows.Forms.ToolStripMenuItem temp_HAPUSCENTANGToolStripMenuItem = _HAPUSCENTANGToolStripMenuItem;
                if (temp_HAPUSCENTANGToolStripMenuItem != null)
                    temp_HAPUSCENTANGToolStripMenuItem.Click -= value_Click;
                _HAPUSCENTANGToolStripMenuItem = value;
                temp_HAPUSCENTANGToolStripMenuItem = _HAPUSCENTANGToolStripMenuItem;
                if (temp_HAPUSCENTANGToolStripMenuItem != null)
                    temp_HAPUSCENTANGToolStripMenuItem.Click += value_Click;
            }
        }
        private System.Windows.Forms.ListView _ListView1;

        internal virtual System.Windows.Forms.ListView ListView1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ListView1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_SelectedIndexChanged = this.ListView1_SelectedIndexChanged;
                System.EventHandler value_DoubleClick = this.ListView1_DoubleClick;
                System.Windows.Forms.ItemCheckedEventHandler value_ItemChecked = this.ListView1_ItemChecked;
                System.Windows.Forms.ListView temp_ListView1 = _ListView1;
                if (temp_ListView1 != null)
                {
                    temp_ListView1.SelectedIndexChanged -= value_SelectedIndexChanged;
                    temp_ListView1.DoubleClick -= value_DoubleClick;
                    temp_ListView1.ItemChecked -= value_ItemChecked;
                }
                _ListView1 = value;
                temp_ListView1 = _ListView1;
                if (temp_ListView1 != null)
                {
                    temp_ListView1.SelectedIndexChanged += value_SelectedIndexChanged;
                    temp_ListView1.DoubleClick += value_DoubleClick;
                    temp_ListView1.ItemChecked += value_ItemChecked;
                }
            }
        }
        private System.Windows.Forms.Panel _Panel3;

        internal virtual System.Windows.Forms.Panel Panel3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel3 = value;
            }
        }
        private System.Windows.Forms.Button _Button2;

        internal virtual System.Windows.Forms.Button Button2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Button2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = this.Button2_Click;
                System.Windows.Forms.Button temp_Button2 = _Button2;
                if (temp_Button2 != null)
                    temp_Button2.Click -= value_Click;
                _Button2 = value;
                temp_Button2 = _Button2;
                if (temp_Button2 != null)
                    temp_Button2.Click += value_Click;
            }
        }
        private System.Windows.Forms.Button _Button1;

        internal virtual System.Windows.Forms.Button Button1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Button1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = this.Button1_Click;
                System.Windows.Forms.Button temp_Button1 = _Button1;
                if (temp_Button1 != null)
                    temp_Button1.Click -= value_Click;
                _Button1 = value;
                temp_Button1 = _Button1;
                if (temp_Button1 != null)
                    temp_Button1.Click += value_Click;
            }
        }
        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }
        private DevExpress.XtraTab.XtraTabControl _XtraTabControl1;

        internal virtual DevExpress.XtraTab.XtraTabControl XtraTabControl1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _XtraTabControl1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabControl1 = value;
            }
        }
        private DevExpress.XtraTab.XtraTabPage _XtraTabPage1;

        internal virtual DevExpress.XtraTab.XtraTabPage XtraTabPage1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _XtraTabPage1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabPage1 = value;
            }
        }
        private System.Windows.Forms.Button _Button3;

        internal virtual System.Windows.Forms.Button Button3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Button3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = this.Button3_Click;
                System.Windows.Forms.Button temp_Button3 = _Button3;
                if (temp_Button3 != null)
                    temp_Button3.Click -= value_Click;
                _Button3 = value;
                temp_Button3 = _Button3;
                if (temp_Button3 != null)
                    temp_Button3.Click += value_Click;
            }
        }
        private DevExpress.XtraEditors.LookUpEdit _LookUpEdit1;

        internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEdit1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _LookUpEdit1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EditValueChanged = this.LookUpEdit1_EditValueChanged;
                DevExpress.XtraEditors.LookUpEdit temp_LookUpEdit1 = _LookUpEdit1;
                if (temp_LookUpEdit1 != null)
                    temp_LookUpEdit1.EditValueChanged -= value_EditValueChanged;
                _LookUpEdit1 = value;
                temp_LookUpEdit1 = _LookUpEdit1;
                if (temp_LookUpEdit1 != null)
                    temp_LookUpEdit1.EditValueChanged += value_EditValueChanged;
            }
        }
        private System.Windows.Forms.Label _Label28;

        internal virtual System.Windows.Forms.Label Label28
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label28;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }
        private System.Windows.Forms.Label _Label27;

        internal virtual System.Windows.Forms.Label Label27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label27;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }
        private System.Windows.Forms.Label _Label26;

        internal virtual System.Windows.Forms.Label Label26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label26;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }
        private DevExpress.XtraEditors.LookUpEdit _lookupakun1;

        internal virtual DevExpress.XtraEditors.LookUpEdit lookupakun1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lookupakun1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lookupakun1 = value;
            }
        }
        private System.Windows.Forms.Label _Label22;

        internal virtual System.Windows.Forms.Label Label22
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label22;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }
        private System.Windows.Forms.DateTimePicker _dttanggal;

        internal virtual System.Windows.Forms.DateTimePicker dttanggal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dttanggal;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Leave = this.dttanggal_Leave;
                System.Windows.Forms.DateTimePicker temp_dttanggal = _dttanggal;
                if (temp_dttanggal != null)
                    temp_dttanggal.Leave -= value_Leave;
                _dttanggal = value;
                temp_dttanggal = _dttanggal;
                if (temp_dttanggal != null)
                    temp_dttanggal.Leave += value_Leave;
            }
        }
        private System.Windows.Forms.Label _Label10;

        internal virtual System.Windows.Forms.Label Label10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label10;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtkodeph;

        internal virtual System.Windows.Forms.TextBox txtkodeph
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtkodeph;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtkodeph = value;
            }
        }
        private System.Windows.Forms.Label _Label9;

        internal virtual System.Windows.Forms.Label Label9
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label9;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }
        private DevExpress.XtraTab.XtraTabPage _XtraTabPage2;

        internal virtual DevExpress.XtraTab.XtraTabPage XtraTabPage2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _XtraTabPage2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _XtraTabPage2 = value;
            }
        }
        private System.Windows.Forms.Label _lblstatus;

        internal virtual System.Windows.Forms.Label lblstatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblstatus;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblstatus = value;
            }
        }
        private System.Windows.Forms.Label _Label36;

        internal virtual System.Windows.Forms.Label Label36
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label36;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }
        private System.Windows.Forms.Label _Label35;

        internal virtual System.Windows.Forms.Label Label35
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label35;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }
        private System.Windows.Forms.DateTimePicker _dtjatuhtempobg;

        internal virtual System.Windows.Forms.DateTimePicker dtjatuhtempobg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtjatuhtempobg;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtjatuhtempobg = value;
            }
        }
        private System.Windows.Forms.TextBox _txttujuanbg;

        internal virtual System.Windows.Forms.TextBox txttujuanbg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txttujuanbg;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txttujuanbg = value;
            }
        }
        private System.Windows.Forms.TextBox _txtnobg;

        internal virtual System.Windows.Forms.TextBox txtnobg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtnobg;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Leave = this.txtnobg_Leave;
                System.Windows.Forms.TextBox temp_txtnobg = _txtnobg;
                if (temp_txtnobg != null)
                    temp_txtnobg.Leave -= value_Leave;
                _txtnobg = value;
                temp_txtnobg = _txtnobg;
                if (temp_txtnobg != null)
                    temp_txtnobg.Leave += value_Leave;
            }
        }
        private System.Windows.Forms.TextBox _txtnominalbg;

        internal virtual System.Windows.Forms.TextBox txtnominalbg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtnominalbg;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = this.txtnominalbg_TextChanged;
                System.Windows.Forms.TextBox temp_txtnominalbg = _txtnominalbg;
                if (temp_txtnominalbg != null)
                    temp_txtnominalbg.TextChanged -= value_TextChanged;
                _txtnominalbg = value;
                temp_txtnominalbg = _txtnominalbg;
                if (temp_txtnominalbg != null)
                    temp_txtnominalbg.TextChanged += value_TextChanged;
            }
        }
        private System.Windows.Forms.Label _Label21;

        internal virtual System.Windows.Forms.Label Label21
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label21;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }
        private System.Windows.Forms.Label _Label19;

        internal virtual System.Windows.Forms.Label Label19
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label19;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }
        private System.Windows.Forms.Label _Label18;

        internal virtual System.Windows.Forms.Label Label18
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label18;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }
        private System.Windows.Forms.Label _Label17;

        internal virtual System.Windows.Forms.Label Label17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label17;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }
        private System.Windows.Forms.Label _Label14;

        internal virtual System.Windows.Forms.Label Label14
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label14;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }
        private System.Windows.Forms.Label _Label13;

        internal virtual System.Windows.Forms.Label Label13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label13;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }
        private System.Windows.Forms.Label _Label11;

        internal virtual System.Windows.Forms.Label Label11
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label11;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }
        private System.Windows.Forms.CheckBox _CHCREATEBG;

        internal virtual System.Windows.Forms.CheckBox CHCREATEBG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CHCREATEBG;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_CheckedChanged = this.CheckBox1_CheckedChanged;
                System.Windows.Forms.CheckBox temp_CHCREATEBG = _CHCREATEBG;
                if (temp_CHCREATEBG != null)
                    temp_CHCREATEBG.CheckedChanged -= value_CheckedChanged;
                _CHCREATEBG = value;
                temp_CHCREATEBG = _CHCREATEBG;
                if (temp_CHCREATEBG != null)
                    temp_CHCREATEBG.CheckedChanged += value_CheckedChanged;
            }
        }
        private System.Windows.Forms.Label _Label12;

        internal virtual System.Windows.Forms.Label Label12
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label12;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }
        private System.Windows.Forms.Panel _Panel4;

        internal virtual System.Windows.Forms.Panel Panel4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel4;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel4 = value;
            }
        }
        private System.Windows.Forms.Panel _Panel5;

        internal virtual System.Windows.Forms.Panel Panel5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel5;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel5 = value;
            }
        }
        private System.Windows.Forms.Panel _Panel6;

        internal virtual System.Windows.Forms.Panel Panel6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel6;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel6 = value;
            }
        }
        private System.Windows.Forms.CheckBox _CheckBox1;

        internal virtual System.Windows.Forms.CheckBox CheckBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CheckBox1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_CheckedChanged = this.CheckBox1_CheckedChanged_1;
                System.Windows.Forms.CheckBox temp_CheckBox1 = _CheckBox1;
                if (temp_CheckBox1 != null)
                    temp_CheckBox1.CheckedChanged -= value_CheckedChanged;
                _CheckBox1 = value;
                temp_CheckBox1 = _CheckBox1;
                if (temp_CheckBox1 != null)
                    temp_CheckBox1.CheckedChanged += value_CheckedChanged;
            }
        }
    }
}

#pragma warning restore 1591
