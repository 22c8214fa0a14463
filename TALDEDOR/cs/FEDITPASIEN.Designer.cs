namespace TALDEDOR
{
    partial class FEDITPASIEN
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.Label1 = new System.Windows.Forms.Label();
            this.txtkodepasien = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.txtnamapasien = new System.Windows.Forms.TextBox();
            this.Label3 = new System.Windows.Forms.Label();
            this.txttempatlahir = new System.Windows.Forms.TextBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.txttgllahir = new System.Windows.Forms.DateTimePicker();
            this.Label5 = new System.Windows.Forms.Label();
            this.ComboBox1 = new System.Windows.Forms.ComboBox();
            this.Label6 = new System.Windows.Forms.Label();
            this.txtalamat = new System.Windows.Forms.TextBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.txtnamaorangtua = new System.Windows.Forms.TextBox();
            this.Label8 = new System.Windows.Forms.Label();
            this.txtwa1 = new System.Windows.Forms.TextBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.txtwa2 = new System.Windows.Forms.TextBox();
            this.Label10 = new System.Windows.Forms.Label();
            this.lpdokter = new DevExpress.XtraEditors.LookUpEdit();
            this.Button1 = new System.Windows.Forms.Button();
            this.Button2 = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.lpdokter.Properties)).BeginInit();
            this.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Text = "Kode";
            this.Label1.Location = new System.Drawing.Point(20, 23);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.txtkodepasien.ReadOnly = true;
            this.txtkodepasien.Location = new System.Drawing.Point(170, 20);
            this.txtkodepasien.Name = "txtkodepasien";
            this.txtkodepasien.Size = new System.Drawing.Size(260, 23);
            this.txtkodepasien.TabIndex = 1;
            this.Label2.AutoSize = true;
            this.Label2.Text = "Nama Pasien";
            this.Label2.Location = new System.Drawing.Point(20, 57);
            this.Label2.Name = "Label2";
            this.Label2.TabIndex = 2;
            this.txtnamapasien.Location = new System.Drawing.Point(170, 54);
            this.txtnamapasien.Name = "txtnamapasien";
            this.txtnamapasien.Size = new System.Drawing.Size(260, 23);
            this.txtnamapasien.TabIndex = 3;
            this.Label3.AutoSize = true;
            this.Label3.Text = "Tempat Lahir";
            this.Label3.Location = new System.Drawing.Point(20, 91);
            this.Label3.Name = "Label3";
            this.Label3.TabIndex = 4;
            this.txttempatlahir.Location = new System.Drawing.Point(170, 88);
            this.txttempatlahir.Name = "txttempatlahir";
            this.txttempatlahir.Size = new System.Drawing.Size(260, 23);
            this.txttempatlahir.TabIndex = 5;
            this.Label4.AutoSize = true;
            this.Label4.Text = "Tanggal Lahir";
            this.Label4.Location = new System.Drawing.Point(20, 125);
            this.Label4.Name = "Label4";
            this.Label4.TabIndex = 6;
            this.txttgllahir.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.txttgllahir.Location = new System.Drawing.Point(170, 122);
            this.txttgllahir.Name = "txttgllahir";
            this.txttgllahir.Size = new System.Drawing.Size(260, 23);
            this.txttgllahir.TabIndex = 7;
            this.Label5.AutoSize = true;
            this.Label5.Text = "Jenis Kelamin";
            this.Label5.Location = new System.Drawing.Point(20, 159);
            this.Label5.Name = "Label5";
            this.Label5.TabIndex = 8;
            this.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ComboBox1.Items.AddRange(new object[] {
            "LAKI-LAKI", "PEREMPUAN"});
            this.ComboBox1.Location = new System.Drawing.Point(170, 156);
            this.ComboBox1.Name = "ComboBox1";
            this.ComboBox1.Size = new System.Drawing.Size(260, 23);
            this.ComboBox1.TabIndex = 9;
            this.Label6.AutoSize = true;
            this.Label6.Text = "Alamat";
            this.Label6.Location = new System.Drawing.Point(20, 193);
            this.Label6.Name = "Label6";
            this.Label6.TabIndex = 10;
            this.txtalamat.Location = new System.Drawing.Point(170, 190);
            this.txtalamat.Name = "txtalamat";
            this.txtalamat.Size = new System.Drawing.Size(260, 23);
            this.txtalamat.TabIndex = 11;
            this.Label7.AutoSize = true;
            this.Label7.Text = "Nama Orang Tua";
            this.Label7.Location = new System.Drawing.Point(20, 227);
            this.Label7.Name = "Label7";
            this.Label7.TabIndex = 12;
            this.txtnamaorangtua.Location = new System.Drawing.Point(170, 224);
            this.txtnamaorangtua.Name = "txtnamaorangtua";
            this.txtnamaorangtua.Size = new System.Drawing.Size(260, 23);
            this.txtnamaorangtua.TabIndex = 13;
            this.Label8.AutoSize = true;
            this.Label8.Text = "WA 1";
            this.Label8.Location = new System.Drawing.Point(20, 261);
            this.Label8.Name = "Label8";
            this.Label8.TabIndex = 14;
            this.txtwa1.Location = new System.Drawing.Point(170, 258);
            this.txtwa1.Name = "txtwa1";
            this.txtwa1.Size = new System.Drawing.Size(260, 23);
            this.txtwa1.TabIndex = 15;
            this.Label9.AutoSize = true;
            this.Label9.Text = "WA 2";
            this.Label9.Location = new System.Drawing.Point(20, 295);
            this.Label9.Name = "Label9";
            this.Label9.TabIndex = 16;
            this.txtwa2.Location = new System.Drawing.Point(170, 292);
            this.txtwa2.Name = "txtwa2";
            this.txtwa2.Size = new System.Drawing.Size(260, 23);
            this.txtwa2.TabIndex = 17;
            this.Label10.AutoSize = true;
            this.Label10.Text = "Dokter";
            this.Label10.Location = new System.Drawing.Point(20, 329);
            this.Label10.Name = "Label10";
            this.Label10.TabIndex = 18;
            this.lpdokter.Location = new System.Drawing.Point(170, 326);
            this.lpdokter.Name = "lpdokter";
            this.lpdokter.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lpdokter.Size = new System.Drawing.Size(260, 23);
            this.lpdokter.TabIndex = 19;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Location = new System.Drawing.Point(170, 370);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 35);
            this.Button1.TabIndex = 20;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Location = new System.Drawing.Point(325, 370);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 35);
            this.Button2.TabIndex = 21;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 425);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.txtkodepasien);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.txtnamapasien);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txttempatlahir);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.txttgllahir);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.ComboBox1);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.txtalamat);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.txtnamaorangtua);
            this.Controls.Add(this.Label8);
            this.Controls.Add(this.txtwa1);
            this.Controls.Add(this.Label9);
            this.Controls.Add(this.txtwa2);
            this.Controls.Add(this.Label10);
            this.Controls.Add(this.lpdokter);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Button2);
            this.Name = "FEDITPASIEN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT PASIEN";
            ((System.ComponentModel.ISupportInitialize)(this.lpdokter.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox txtkodepasien;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.TextBox txtnamapasien;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.TextBox txttempatlahir;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.DateTimePicker txttgllahir;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.ComboBox ComboBox1;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.TextBox txtalamat;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.TextBox txtnamaorangtua;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.TextBox txtwa1;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.TextBox txtwa2;
        internal System.Windows.Forms.Label Label10;
        internal DevExpress.XtraEditors.LookUpEdit lpdokter;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Button Button2;
    }
}
