namespace TALDEDOR
{
    partial class FEDITTINDAKKAN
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
            this.txtkodetindakkan = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.txttindakkan = new System.Windows.Forms.TextBox();
            this.Label3 = new System.Windows.Forms.Label();
            this.txtbiaya = new System.Windows.Forms.TextBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.txtppn = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.txttotal = new System.Windows.Forms.TextBox();
            this.Label6 = new System.Windows.Forms.Label();
            this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            this.Label7 = new System.Windows.Forms.Label();
            this.LookUpEdit2 = new DevExpress.XtraEditors.LookUpEdit();
            this.Button1 = new System.Windows.Forms.Button();
            this.Button2 = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit2.Properties)).BeginInit();
            this.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Text = "Kode";
            this.Label1.Location = new System.Drawing.Point(20, 23);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.txtkodetindakkan.ReadOnly = true;
            this.txtkodetindakkan.Location = new System.Drawing.Point(170, 20);
            this.txtkodetindakkan.Name = "txtkodetindakkan";
            this.txtkodetindakkan.Size = new System.Drawing.Size(260, 23);
            this.txtkodetindakkan.TabIndex = 1;
            this.Label2.AutoSize = true;
            this.Label2.Text = "Tindakkan";
            this.Label2.Location = new System.Drawing.Point(20, 57);
            this.Label2.Name = "Label2";
            this.Label2.TabIndex = 2;
            this.txttindakkan.Location = new System.Drawing.Point(170, 54);
            this.txttindakkan.Name = "txttindakkan";
            this.txttindakkan.Size = new System.Drawing.Size(260, 23);
            this.txttindakkan.TabIndex = 3;
            this.Label3.AutoSize = true;
            this.Label3.Text = "Biaya";
            this.Label3.Location = new System.Drawing.Point(20, 91);
            this.Label3.Name = "Label3";
            this.Label3.TabIndex = 4;
            this.txtbiaya.Text = "0";
            this.txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtbiaya.Location = new System.Drawing.Point(170, 88);
            this.txtbiaya.Name = "txtbiaya";
            this.txtbiaya.Size = new System.Drawing.Size(260, 23);
            this.txtbiaya.TabIndex = 5;
            this.txtbiaya.TextChanged += new System.EventHandler(this.txtbiaya_TextChanged);
            this.Label4.AutoSize = true;
            this.Label4.Text = "PPN";
            this.Label4.Location = new System.Drawing.Point(20, 125);
            this.Label4.Name = "Label4";
            this.Label4.TabIndex = 6;
            this.txtppn.Text = "0";
            this.txtppn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtppn.Location = new System.Drawing.Point(170, 122);
            this.txtppn.Name = "txtppn";
            this.txtppn.Size = new System.Drawing.Size(260, 23);
            this.txtppn.TabIndex = 7;
            this.txtppn.TextChanged += new System.EventHandler(this.txtppn_TextChanged);
            this.Label5.AutoSize = true;
            this.Label5.Text = "Total";
            this.Label5.Location = new System.Drawing.Point(20, 159);
            this.Label5.Name = "Label5";
            this.Label5.TabIndex = 8;
            this.txttotal.ReadOnly = true;
            this.txttotal.Text = "0";
            this.txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txttotal.Location = new System.Drawing.Point(170, 156);
            this.txttotal.Name = "txttotal";
            this.txttotal.Size = new System.Drawing.Size(260, 23);
            this.txttotal.TabIndex = 9;
            this.Label6.AutoSize = true;
            this.Label6.Text = "Akun Pendapatan";
            this.Label6.Location = new System.Drawing.Point(20, 193);
            this.Label6.Name = "Label6";
            this.Label6.TabIndex = 10;
            this.LookUpEdit1.Location = new System.Drawing.Point(170, 190);
            this.LookUpEdit1.Name = "LookUpEdit1";
            this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LookUpEdit1.Size = new System.Drawing.Size(260, 23);
            this.LookUpEdit1.TabIndex = 11;
            this.Label7.AutoSize = true;
            this.Label7.Text = "Akun PPN";
            this.Label7.Location = new System.Drawing.Point(20, 227);
            this.Label7.Name = "Label7";
            this.Label7.TabIndex = 12;
            this.LookUpEdit2.Location = new System.Drawing.Point(170, 224);
            this.LookUpEdit2.Name = "LookUpEdit2";
            this.LookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LookUpEdit2.Size = new System.Drawing.Size(260, 23);
            this.LookUpEdit2.TabIndex = 13;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Location = new System.Drawing.Point(170, 268);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 35);
            this.Button1.TabIndex = 14;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Location = new System.Drawing.Point(325, 268);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 35);
            this.Button2.TabIndex = 15;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 323);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.txtkodetindakkan);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.txttindakkan);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txtbiaya);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.txtppn);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.txttotal);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.LookUpEdit1);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.LookUpEdit2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Button2);
            this.Name = "FEDITTINDAKKAN";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "EDIT TINDAKKAN";
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.LookUpEdit2.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox txtkodetindakkan;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.TextBox txttindakkan;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.TextBox txtbiaya;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.TextBox txtppn;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.TextBox txttotal;
        internal System.Windows.Forms.Label Label6;
        internal DevExpress.XtraEditors.LookUpEdit LookUpEdit1;
        internal System.Windows.Forms.Label Label7;
        internal DevExpress.XtraEditors.LookUpEdit LookUpEdit2;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Button Button2;
    }
}
