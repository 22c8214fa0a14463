namespace TALDEDOR
{
    partial class FRIWAYATREKAMMEDIS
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
            this.LPPASIEN = new DevExpress.XtraEditors.LookUpEdit();
            this.GridControl1 = new DevExpress.XtraGrid.GridControl();
            this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.Button1 = new System.Windows.Forms.Button();
            this.Button2 = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.LPPASIEN.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).BeginInit();
            this.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Text = "Pasien";
            this.Label1.Location = new System.Drawing.Point(20, 23);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.LPPASIEN.Location = new System.Drawing.Point(170, 20);
            this.LPPASIEN.Name = "LPPASIEN";
            this.LPPASIEN.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LPPASIEN.Size = new System.Drawing.Size(260, 23);
            this.LPPASIEN.TabIndex = 1;
            this.LPPASIEN.EditValueChanged += new System.EventHandler(this.LPPASIEN_EditValueChanged);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.GridControl1.Location = new System.Drawing.Point(20, 60);
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new System.Drawing.Size(860, 400);
            this.GridControl1.TabIndex = 2;
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.GridView1});
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsBehavior.Editable = false;
            this.Button1.Text = "CETAK";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Location = new System.Drawing.Point(610, 470);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(105, 35);
            this.Button1.TabIndex = 4;
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Location = new System.Drawing.Point(765, 470);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(105, 35);
            this.Button2.TabIndex = 5;
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(900, 525);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.LPPASIEN);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Button2);
            this.Name = "FRIWAYATREKAMMEDIS";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "RIWAYAT REKAM MEDIS";
            ((System.ComponentModel.ISupportInitialize)(this.LPPASIEN.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label Label1;
        internal DevExpress.XtraEditors.LookUpEdit LPPASIEN;
        internal DevExpress.XtraGrid.GridControl GridControl1;
        internal DevExpress.XtraGrid.Views.Grid.GridView GridView1;
        internal System.Windows.Forms.Button Button1;
        internal System.Windows.Forms.Button Button2;
    }
}
