namespace TALDEDOR
{
    partial class FEDITDOKTER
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
            this.txtkddokter = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.txtnamadokter = new System.Windows.Forms.TextBox();
            this.Label3 = new System.Windows.Forms.Label();
            this.txtspesialis = new System.Windows.Forms.TextBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.txtalamatdokter = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.txtwa1 = new System.Windows.Forms.TextBox();
            this.Label6 = new System.Windows.Forms.Label();
            this.txtwa2 = new System.Windows.Forms.TextBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.cbogroup = new System.Windows.Forms.ComboBox();
            this.Label8 = new System.Windows.Forms.Label();
            this.cbohari = new System.Windows.Forms.ComboBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.dtmulai = new System.Windows.Forms.DateTimePicker();
            this.Label10 = new System.Windows.Forms.Label();
            this.dtselesai = new System.Windows.Forms.DateTimePicker();
            this.CheckBox1 = new System.Windows.Forms.CheckBox();
            this.Button3 = new System.Windows.Forms.Button();
            this.ListView1 = new System.Windows.Forms.ListView();
            this.Button1 = new System.Windows.Forms.Button();
            this.Button2 = new System.Windows.Forms.Button();
            this.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Text = "Kode";
            this.Label1.Location = new System.Drawing.Point(20, 23);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.txtkddokter.ReadOnly = true;
            this.txtkddokter.Location = new System.Drawing.Point(170, 20);
            this.txtkddokter.Name = "txtkddokter";
            this.txtkddokter.Size = new System.Drawing.Size(260, 23);
            this.txtkddokter.TabIndex = 1;
            this.Label2.AutoSize = true;
            this.Label2.Text = "Nama Dokter";
            this.Label2.Location = new System.Drawing.Point(20, 57);
            this.Label2.Name = "Label2";
            this.Label2.TabIndex = 2;
            this.txtnamadokter.Location = new System.Drawing.Point(170, 54);
            this.txtnamadokter.Name = "txtnamadokter";
            this.txtnamadokter.Size = new System.Drawing.Size(260, 23);
            this.txtnamadokter.TabIndex = 3;
            this.Label3.AutoSize = true;
            this.Label3.Text = "Spesialis";
            this.Label3.Location = new System.Drawing.Point(20, 91);
            this.Label3.Name = "Label3";
            this.Label3.TabIndex = 4;
            this.txtspesialis.Location = new System.Drawing.Point(170, 88);
            this.txtspesialis.Name = "txtspesialis";
            this.txtspesialis.Size = new System.Drawing.Size(260, 23);
            this.txtspesialis.TabIndex = 5;
            this.Label4.AutoSize = true;
            this.Label4.Text = "Alamat";
            this.Label4.Location = new System.Drawing.Point(20, 125);
            this.Label4.Name = "Label4";
            this.Label4.TabIndex = 6;
            this.txtalamatdokter.Location = new System.Drawing.Point(170, 122);
            this.txtalamatdokter.Name = "txtalamatdokter";
            this.txtalamatdokter.Size = new System.Drawing.Size(260, 23);
            this.txtalamatdokter.TabIndex = 7;
            this.Label5.AutoSize = true;
            this.Label5.Text = "WA 1";
            this.Label5.Location = new System.Drawing.Point(20, 159);
            this.Label5.Name = "Label5";
            this.Label5.TabIndex = 8;
            this.txtwa1.Location = new System.Drawing.Point(170, 156);
            this.txtwa1.Name = "txtwa1";
            this.txtwa1.Size = new System.Drawing.Size(260, 23);
            this.txtwa1.TabIndex = 9;
            this.Label6.AutoSize = true;
            this.Label6.Text = "WA 2";
            this.Label6.Location = new System.Drawing.Point(20, 193);
            this.Label6.Name = "Label6";
            this.Label6.TabIndex = 10;
            this.txtwa2.Location = new System.Drawing.Point(170, 190);
            this.txtwa2.Name = "txtwa2";
            this.txtwa2.Size = new System.Drawing.Size(260, 23);
            this.txtwa2.TabIndex = 11;
            this.Label7.AutoSize = true;
            this.Label7.Text = "Group";
            this.Label7.Location = new System.Drawing.Point(20, 227);
            this.Label7.Name = "Label7";
            this.Label7.TabIndex = 12;
            this.cbogroup.Location = new System.Drawing.Point(170, 224);
            this.cbogroup.Name = "cbogroup";
            this.cbogroup.Size = new System.Drawing.Size(260, 23);
            this.cbogroup.TabIndex = 13;
            this.Label8.AutoSize = true;
            this.Label8.Text = "Jadwal";
            this.Label8.Location = new System.Drawing.Point(20, 261);
            this.Label8.Name = "Label8";
            this.Label8.TabIndex = 14;
            this.cbohari.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cbohari.Items.AddRange(new object[] {
            "SENIN", "SELASA", "RABU", "KAMIS", "JUMAT", "SABTU", "MINGGU"});
            this.cbohari.Location = new System.Drawing.Point(170, 258);
            this.cbohari.Name = "cbohari";
            this.cbohari.Size = new System.Drawing.Size(260, 23);
            this.cbohari.TabIndex = 15;
            this.Label9.AutoSize = true;
            this.Label9.Text = "Jam Mulai";
            this.Label9.Location = new System.Drawing.Point(20, 295);
            this.Label9.Name = "Label9";
            this.Label9.TabIndex = 16;
            this.dtmulai.CustomFormat = "HH:mm";
            this.dtmulai.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtmulai.ShowUpDown = true;
            this.dtmulai.Location = new System.Drawing.Point(170, 292);
            this.dtmulai.Name = "dtmulai";
            this.dtmulai.Size = new System.Drawing.Size(260, 23);
            this.dtmulai.TabIndex = 17;
            this.Label10.AutoSize = true;
            this.Label10.Text = "Jam Selesai";
            this.Label10.Location = new System.Drawing.Point(20, 329);
            this.Label10.Name = "Label10";
            this.Label10.TabIndex = 18;
            this.dtselesai.CustomFormat = "HH:mm";
            this.dtselesai.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtselesai.ShowUpDown = true;
            this.dtselesai.Location = new System.Drawing.Point(170, 326);
            this.dtselesai.Name = "dtselesai";
            this.dtselesai.Size = new System.Drawing.Size(260, 23);
            this.dtselesai.TabIndex = 19;
            this.CheckBox1.Text = "AKTIF";
            this.CheckBox1.Checked = true;
            this.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked;
            this.CheckBox1.Location = new System.Drawing.Point(170, 360);
            this.CheckBox1.Name = "CheckBox1";
            this.CheckBox1.Size = new System.Drawing.Size(120, 24);
            this.CheckBox1.TabIndex = 20;
            this.Button3.Text = "TAMBAH JADWAL";
            this.Button3.UseVisualStyleBackColor = true;
            this.Button3.Location = new System.Drawing.Point(170, 394);
            this.Button3.Name = "Button3";
            this.Button3.Size = new System.Drawing.Size(260, 28);
            this.Button3.TabIndex = 21;
            this.Button3.Click += new System.EventHandler(this.Button3_Click);
            this.ListView1.FullRowSelect = true;
            this.ListView1.GridLines = true;
            this.ListView1.HideSelection = false;
            this.ListView1.View = System.Windows.Forms.View.Details;
            this.ListView1.Location = new System.Drawing.Point(20, 428);
            this.ListView1.Name = "ListView1";
            this.ListView1.Size = new System.Drawing.Size(410, 150);
            this.ListView1.TabIndex = 22;
            this.ListView1.DoubleClick += new System.EventHandler(this.ListView1_DoubleClick);
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Location = new System.Drawing.Point(170, 588);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 35);
            this.Button1.TabIndex = 23;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Location = new System.Drawing.Point(325, 588);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 35);
            this.Button2.TabIndex = 24;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 643);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.txtkddokter);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.txtnamadokter);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txtspesialis);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.txtalamatdokter);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.txtwa1);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.txtwa2);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.cbogroup);
            this.Controls.Add(this.Label8);
            this.Controls.Add(this.cbohari);
            this.Controls.Add(this.Label9);
            this.Controls.Add(this.dtmulai);
            this.Controls.Add(this.Label10);
            this.Controls.Add(this.dtselesai);
            this.Controls.Add(this.CheckBox1);
            this.Controls.Add(this.Button3);
            this.Controls.Add(this.ListView1);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Button2);
            this.Name = "FEDITDOKTER";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT DOKTER";
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox txtkddokter;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.TextBox txtnamadokter;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.TextBox txtspesialis;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.TextBox txtalamatdokter;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.TextBox txtwa1;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.TextBox txtwa2;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.ComboBox cbogroup;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.ComboBox cbohari;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.DateTimePicker dtmulai;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.DateTimePicker dtselesai;
        internal System.Windows.Forms.CheckBox CheckBox1;
        internal System.Windows.Forms.Button Button3;
        internal System.Windows.Forms.ListView ListView1;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Button Button2;
    }
}
