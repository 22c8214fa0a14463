namespace TALDEDOR
{
    partial class FCETAKPENJUALANPERITEM
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            PanelControl1 = new DevExpress.XtraEditors.PanelControl();
            Label1 = new System.Windows.Forms.Label();
            DateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            Label2 = new System.Windows.Forms.Label();
            DateTimePicker2 = new System.Windows.Forms.DateTimePicker();
            SimpleButton1 = new DevExpress.XtraEditors.SimpleButton();
            SimpleButton2 = new DevExpress.XtraEditors.SimpleButton();
            SimpleButton3 = new DevExpress.XtraEditors.SimpleButton();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            ((System.ComponentModel.ISupportInitialize)PanelControl1).BeginInit();
            PanelControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            SuspendLayout();
            // PanelControl1
            PanelControl1.Controls.Add(Label1);
            PanelControl1.Controls.Add(DateTimePicker1);
            PanelControl1.Controls.Add(Label2);
            PanelControl1.Controls.Add(DateTimePicker2);
            PanelControl1.Controls.Add(SimpleButton1);
            PanelControl1.Controls.Add(SimpleButton2);
            PanelControl1.Controls.Add(SimpleButton3);
            PanelControl1.Dock = System.Windows.Forms.DockStyle.Top;
            PanelControl1.Name = "PanelControl1";
            PanelControl1.Size = new System.Drawing.Size(900, 44);
            // Label1
            Label1.Location = new System.Drawing.Point(12, 14);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(40, 18);
            Label1.Text = "DARI";
            // DateTimePicker1
            DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DateTimePicker1.Location = new System.Drawing.Point(56, 11);
            DateTimePicker1.Name = "DateTimePicker1";
            DateTimePicker1.Size = new System.Drawing.Size(120, 22);
            // Label2
            Label2.Location = new System.Drawing.Point(188, 14);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(60, 18);
            Label2.Text = "SAMPAI";
            // DateTimePicker2
            DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DateTimePicker2.Location = new System.Drawing.Point(252, 11);
            DateTimePicker2.Name = "DateTimePicker2";
            DateTimePicker2.Size = new System.Drawing.Size(120, 22);
            // SimpleButton1
            SimpleButton1.Location = new System.Drawing.Point(388, 9);
            SimpleButton1.Name = "SimpleButton1";
            SimpleButton1.Size = new System.Drawing.Size(100, 26);
            SimpleButton1.Text = "TAMPILKAN";
            SimpleButton1.Click += SimpleButton1_Click;
            // SimpleButton2
            SimpleButton2.Location = new System.Drawing.Point(494, 9);
            SimpleButton2.Name = "SimpleButton2";
            SimpleButton2.Size = new System.Drawing.Size(100, 26);
            SimpleButton2.Text = "CETAK";
            SimpleButton2.Click += SimpleButton2_Click;
            // SimpleButton3
            SimpleButton3.Location = new System.Drawing.Point(600, 9);
            SimpleButton3.Name = "SimpleButton3";
            SimpleButton3.Size = new System.Drawing.Size(100, 26);
            SimpleButton3.Text = "KELUAR";
            SimpleButton3.Click += SimpleButton3_Click;
            // GridControl1
            GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            GridControl1.MainView = GridView1;
            GridControl1.Name = "GridControl1";
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // GridView1
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowFooter = true;
            GridView1.OptionsView.ShowGroupPanel = false;
            // FCETAKPENJUALANPERITEM
            ClientSize = new System.Drawing.Size(900, 520);
            Controls.Add(GridControl1);
            Controls.Add(PanelControl1);
            Name = "FCETAKPENJUALANPERITEM";
            Text = "LAPORAN PENJUALAN PER ITEM";
            ((System.ComponentModel.ISupportInitialize)PanelControl1).EndInit();
            PanelControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ResumeLayout(false);
        }

        internal DevExpress.XtraEditors.PanelControl PanelControl1;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.DateTimePicker DateTimePicker1;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.DateTimePicker DateTimePicker2;
        internal DevExpress.XtraEditors.SimpleButton SimpleButton1;
        internal DevExpress.XtraEditors.SimpleButton SimpleButton2;
        internal DevExpress.XtraEditors.SimpleButton SimpleButton3;
        internal DevExpress.XtraGrid.GridControl GridControl1;
        internal DevExpress.XtraGrid.Views.Grid.GridView GridView1;
    }
}
