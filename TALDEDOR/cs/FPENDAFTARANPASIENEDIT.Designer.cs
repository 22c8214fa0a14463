namespace TALDEDOR
{
    partial class FPENDAFTARANPASIENEDIT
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
            this.txtnopendaftaran = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.dttanggal = new TanggalPicker();
            this.Label3 = new System.Windows.Forms.Label();
            this.dtjam = new System.Windows.Forms.DateTimePicker();
            this.Label4 = new System.Windows.Forms.Label();
            this.lppasien = new DevExpress.XtraEditors.LookUpEdit();
            this.Label5 = new System.Windows.Forms.Label();
            this.lpdokter = new DevExpress.XtraEditors.LookUpEdit();
            this.Label6 = new System.Windows.Forms.Label();
            this.txtketerangan = new System.Windows.Forms.TextBox();
            this.Button1 = new System.Windows.Forms.Button();
            this.Button2 = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.lppasien.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lpdokter.Properties)).BeginInit();
            this.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Text = "No. Pendaftaran";
            this.Label1.Location = new System.Drawing.Point(20, 23);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.txtnopendaftaran.ReadOnly = true;
            this.txtnopendaftaran.Location = new System.Drawing.Point(170, 20);
            this.txtnopendaftaran.Name = "txtnopendaftaran";
            this.txtnopendaftaran.Size = new System.Drawing.Size(260, 23);
            this.txtnopendaftaran.TabIndex = 1;
            this.Label2.AutoSize = true;
            this.Label2.Text = "Tanggal";
            this.Label2.Location = new System.Drawing.Point(20, 57);
            this.Label2.Name = "Label2";
            this.Label2.TabIndex = 2;
            this.dttanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dttanggal.Location = new System.Drawing.Point(170, 54);
            this.dttanggal.Name = "dttanggal";
            this.dttanggal.Size = new System.Drawing.Size(260, 23);
            this.dttanggal.TabIndex = 3;
            this.Label3.AutoSize = true;
            this.Label3.Text = "Jam";
            this.Label3.Location = new System.Drawing.Point(20, 91);
            this.Label3.Name = "Label3";
            this.Label3.TabIndex = 4;
            this.dtjam.CustomFormat = "HH:mm";
            this.dtjam.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtjam.ShowUpDown = true;
            this.dtjam.Location = new System.Drawing.Point(170, 88);
            this.dtjam.Name = "dtjam";
            this.dtjam.Size = new System.Drawing.Size(260, 23);
            this.dtjam.TabIndex = 5;
            this.Label4.AutoSize = true;
            this.Label4.Text = "Pasien";
            this.Label4.Location = new System.Drawing.Point(20, 125);
            this.Label4.Name = "Label4";
            this.Label4.TabIndex = 6;
            this.lppasien.Location = new System.Drawing.Point(170, 122);
            this.lppasien.Name = "lppasien";
            this.lppasien.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lppasien.Size = new System.Drawing.Size(260, 23);
            this.lppasien.TabIndex = 7;
            this.Label5.AutoSize = true;
            this.Label5.Text = "Dokter";
            this.Label5.Location = new System.Drawing.Point(20, 159);
            this.Label5.Name = "Label5";
            this.Label5.TabIndex = 8;
            this.lpdokter.Location = new System.Drawing.Point(170, 156);
            this.lpdokter.Name = "lpdokter";
            this.lpdokter.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lpdokter.Size = new System.Drawing.Size(260, 23);
            this.lpdokter.TabIndex = 9;
            this.Label6.AutoSize = true;
            this.Label6.Text = "Keterangan";
            this.Label6.Location = new System.Drawing.Point(20, 193);
            this.Label6.Name = "Label6";
            this.Label6.TabIndex = 10;
            this.txtketerangan.Location = new System.Drawing.Point(170, 190);
            this.txtketerangan.Name = "txtketerangan";
            this.txtketerangan.Size = new System.Drawing.Size(260, 23);
            this.txtketerangan.TabIndex = 11;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Location = new System.Drawing.Point(170, 234);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 35);
            this.Button1.TabIndex = 12;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Location = new System.Drawing.Point(325, 234);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 35);
            this.Button2.TabIndex = 13;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 289);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.txtnopendaftaran);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.dttanggal);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.dtjam);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.lppasien);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.lpdokter);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.txtketerangan);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Button2);
            this.Name = "FPENDAFTARANPASIENEDIT";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "PENDAFTARAN PASIEN";
            ((System.ComponentModel.ISupportInitialize)(this.lppasien.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lpdokter.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox txtnopendaftaran;
        internal System.Windows.Forms.Label Label2;
        internal TanggalPicker dttanggal;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.DateTimePicker dtjam;
        internal System.Windows.Forms.Label Label4;
        internal DevExpress.XtraEditors.LookUpEdit lppasien;
        internal System.Windows.Forms.Label Label5;
        internal DevExpress.XtraEditors.LookUpEdit lpdokter;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.TextBox txtketerangan;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Button Button2;
    }
}
