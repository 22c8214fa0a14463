namespace TALDEDOR
{
    partial class FEDITTARIKKAN
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.Button2 = new System.Windows.Forms.Button();
            this.Button1 = new System.Windows.Forms.Button();
            this.lookupakun = new DevExpress.XtraEditors.LookUpEdit();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.lookupeditanggota = new DevExpress.XtraEditors.LookUpEdit();
            this.DateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.TextEdit1 = new DevExpress.XtraEditors.TextEdit();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.lookupeditjenis = new DevExpress.XtraEditors.LookUpEdit();
            this.Label10 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label15 = new System.Windows.Forms.Label();
            this.lblsaldo = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.lookupakun.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupeditanggota.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.TextEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupeditjenis.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // Button2
            // 
            this.Button2.Location = new System.Drawing.Point(310, 455);
            this.Button2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 41);
            this.Button2.TabIndex = 85;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            // 
            // Button1
            // 
            this.Button1.Location = new System.Drawing.Point(38, 455);
            this.Button1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 41);
            this.Button1.TabIndex = 84;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            // 
            // lookupakun
            // 
            this.lookupakun.Location = new System.Drawing.Point(173, 385);
            this.lookupakun.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.lookupakun.Name = "lookupakun";
            this.lookupakun.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupakun.Size = new System.Drawing.Size(240, 22);
            this.lookupakun.TabIndex = 83;
            // 
            // TextBox1
            // 
            this.TextBox1.Location = new System.Drawing.Point(173, 332);
            this.TextBox1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(241, 23);
            this.TextBox1.TabIndex = 82;
            this.TextBox1.Text = "0";
            this.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.TextBox1.TextChanged += new System.EventHandler(this.TextBox1_TextChanged);
            this.TextBox1.Leave += new System.EventHandler(this.TextBox1_Leave);
            // 
            // lookupeditanggota
            // 
            this.lookupeditanggota.Location = new System.Drawing.Point(173, 236);
            this.lookupeditanggota.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.lookupeditanggota.Name = "lookupeditanggota";
            this.lookupeditanggota.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupeditanggota.Size = new System.Drawing.Size(240, 22);
            this.lookupeditanggota.TabIndex = 81;
            this.lookupeditanggota.TextChanged += new System.EventHandler(this.lookupeditanggota_TextChanged);
            // 
            // DateTimePicker1
            // 
            this.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.DateTimePicker1.Location = new System.Drawing.Point(173, 138);
            this.DateTimePicker1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.DateTimePicker1.Name = "DateTimePicker1";
            this.DateTimePicker1.Size = new System.Drawing.Size(149, 23);
            this.DateTimePicker1.TabIndex = 79;
            this.DateTimePicker1.Leave += new System.EventHandler(this.DateTimePicker1_Leave);
            this.DateTimePicker1.ValueChanged += new System.EventHandler(this.DateTimePicker1_ValueChanged);
            // 
            // TextEdit1
            // 
            this.TextEdit1.Enabled = false;
            this.TextEdit1.Location = new System.Drawing.Point(173, 91);
            this.TextEdit1.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.TextEdit1.Name = "TextEdit1";
            this.TextEdit1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.White;
            this.TextEdit1.Properties.Appearance.Options.UseBackColor = true;
            this.TextEdit1.Properties.Appearance.Options.UseForeColor = true;
            this.TextEdit1.Size = new System.Drawing.Size(241, 22);
            this.TextEdit1.TabIndex = 78;
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(152, 387);
            this.Label13.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(18, 17);
            this.Label13.TabIndex = 77;
            this.Label13.Text = "::";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(152, 334);
            this.Label12.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(18, 17);
            this.Label12.TabIndex = 76;
            this.Label12.Text = "::";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(152, 238);
            this.Label11.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(18, 17);
            this.Label11.TabIndex = 75;
            this.Label11.Text = "::";
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(153, 143);
            this.Label9.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(18, 17);
            this.Label9.TabIndex = 73;
            this.Label9.Text = "::";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(153, 93);
            this.Label8.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(18, 17);
            this.Label8.TabIndex = 72;
            this.Label8.Text = "::";
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(34, 387);
            this.Label7.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(49, 17);
            this.Label7.TabIndex = 71;
            this.Label7.Text = "Terima";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(34, 334);
            this.Label6.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(89, 17);
            this.Label6.TabIndex = 70;
            this.Label6.Text = "Nominal Tarik";
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(34, 238);
            this.Label5.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(60, 17);
            this.Label5.TabIndex = 69;
            this.Label5.Text = "Anggota";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(35, 143);
            this.Label3.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(56, 17);
            this.Label3.TabIndex = 67;
            this.Label3.Text = "Tanggal";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(35, 93);
            this.Label2.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(94, 17);
            this.Label2.TabIndex = 66;
            this.Label2.Text = "Kode Tarikkan";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label1.Location = new System.Drawing.Point(110, 9);
            this.Label1.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(212, 33);
            this.Label1.TabIndex = 65;
            this.Label1.Text = ".: TARIKKAN :.";
            // 
            // lookupeditjenis
            // 
            this.lookupeditjenis.Location = new System.Drawing.Point(173, 189);
            this.lookupeditjenis.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.lookupeditjenis.Name = "lookupeditjenis";
            this.lookupeditjenis.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookupeditjenis.Size = new System.Drawing.Size(240, 22);
            this.lookupeditjenis.TabIndex = 88;
            this.lookupeditjenis.EditValueChanged += new System.EventHandler(this.lookupeditjenis_EditValueChanged);
            this.lookupeditjenis.TextChanged += new System.EventHandler(this.lookupeditjenis_TextChanged);
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(152, 195);
            this.Label10.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(18, 17);
            this.Label10.TabIndex = 87;
            this.Label10.Text = "::";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(33, 195);
            this.Label4.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(101, 17);
            this.Label4.TabIndex = 86;
            this.Label4.Text = "Jenis Simpanan";
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.Location = new System.Drawing.Point(35, 283);
            this.Label14.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(41, 17);
            this.Label14.TabIndex = 89;
            this.Label14.Text = "Saldo";
            // 
            // Label15
            // 
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(153, 283);
            this.Label15.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(18, 17);
            this.Label15.TabIndex = 90;
            this.Label15.Text = "::";
            // 
            // lblsaldo
            // 
            this.lblsaldo.Font = new System.Drawing.Font("Tahoma", 10.2F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblsaldo.ForeColor = System.Drawing.Color.Blue;
            this.lblsaldo.Location = new System.Drawing.Point(173, 283);
            this.lblsaldo.Name = "lblsaldo";
            this.lblsaldo.Size = new System.Drawing.Size(241, 23);
            this.lblsaldo.TabIndex = 91;
            this.lblsaldo.Text = "0";
            this.lblsaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // FEDITTARIKKAN
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(483, 537);
            this.Controls.Add(this.lblsaldo);
            this.Controls.Add(this.Label15);
            this.Controls.Add(this.Label14);
            this.Controls.Add(this.lookupeditjenis);
            this.Controls.Add(this.Label10);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.lookupakun);
            this.Controls.Add(this.TextBox1);
            this.Controls.Add(this.lookupeditanggota);
            this.Controls.Add(this.DateTimePicker1);
            this.Controls.Add(this.TextEdit1);
            this.Controls.Add(this.Label13);
            this.Controls.Add(this.Label12);
            this.Controls.Add(this.Label11);
            this.Controls.Add(this.Label9);
            this.Controls.Add(this.Label8);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Label1);
            this.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            this.Name = "FEDITTARIKKAN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT TARIKKAN";
            ((System.ComponentModel.ISupportInitialize)(this.lookupakun.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupeditanggota.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.TextEdit1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookupeditjenis.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Button Button2;
        private System.Windows.Forms.Button Button1;
        private DevExpress.XtraEditors.LookUpEdit lookupakun;
        internal System.Windows.Forms.TextBox TextBox1;
        internal DevExpress.XtraEditors.LookUpEdit lookupeditanggota;
        internal System.Windows.Forms.DateTimePicker DateTimePicker1;
        internal DevExpress.XtraEditors.TextEdit TextEdit1;
        private System.Windows.Forms.Label Label13;
        private System.Windows.Forms.Label Label12;
        private System.Windows.Forms.Label Label11;
        private System.Windows.Forms.Label Label9;
        private System.Windows.Forms.Label Label8;
        private System.Windows.Forms.Label Label7;
        private System.Windows.Forms.Label Label6;
        private System.Windows.Forms.Label Label5;
        private System.Windows.Forms.Label Label3;
        private System.Windows.Forms.Label Label2;
        private System.Windows.Forms.Label Label1;
        internal DevExpress.XtraEditors.LookUpEdit lookupeditjenis;
        private System.Windows.Forms.Label Label10;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.Label Label14;
        private System.Windows.Forms.Label Label15;
        private System.Windows.Forms.Label lblsaldo;
    }
}
