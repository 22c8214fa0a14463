namespace TALDEDOR
{
    partial class FCETAKJUAL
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

        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // FCETAKJUAL
            // 
            this.ClientSize = new System.Drawing.Size(300, 80);
            this.Name = "FCETAKJUAL";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "CETAK";
            this.ResumeLayout(false);
        }
    }
}
