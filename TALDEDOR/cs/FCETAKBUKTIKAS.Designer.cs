using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FCETAKBUKTIKAS : XtraForm
    {
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components;

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.Label1 = new Label();
            this.GridControl1 = new DevExpress.XtraGrid.GridControl();
            this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.Panel1 = new Panel();
            this.Button1 = new Button();
            this.Button2 = new Button();
            ((System.ComponentModel.ISupportInitialize)this.GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.GridView1).BeginInit();
            this.Panel1.SuspendLayout();
            base.SuspendLayout();
            // Label1
            this.Label1.Dock = DockStyle.Top;
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(700, 90);
            this.Label1.Text = "BUKTI KAS";
            // GridControl1
            this.GridControl1.Dock = DockStyle.Fill;
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView1 });
            // GridView1
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowGroupPanel = false;
            // Panel1
            this.Panel1.Controls.Add(this.Button1);
            this.Panel1.Controls.Add(this.Button2);
            this.Panel1.Dock = DockStyle.Bottom;
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new Size(700, 55);
            // Button1
            this.Button1.Location = new Point(380, 10);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(150, 35);
            this.Button1.Text = "CETAK";
            this.Button1.Click += new System.EventHandler(this.Button1_Click);
            // Button2
            this.Button2.Location = new Point(540, 10);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(150, 35);
            this.Button2.Text = "KELUAR";
            this.Button2.Click += new System.EventHandler(this.Button2_Click);
            // FCETAKBUKTIKAS
            base.ClientSize = new Size(700, 420);
            base.Controls.Add(this.GridControl1);
            base.Controls.Add(this.Label1);
            base.Controls.Add(this.Panel1);
            base.Name = "FCETAKBUKTIKAS";
            base.StartPosition = FormStartPosition.CenterParent;
            this.Text = "CETAK BUKTI KAS";
            base.VisibleChanged += new System.EventHandler(this.FCETAKBUKTIKAS_VisibleChanged);
            ((System.ComponentModel.ISupportInitialize)this.GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.GridView1).EndInit();
            this.Panel1.ResumeLayout(false);
            base.ResumeLayout(false);
        }

        internal Label Label1;
        internal DevExpress.XtraGrid.GridControl GridControl1;
        internal DevExpress.XtraGrid.Views.Grid.GridView GridView1;
        internal Panel Panel1;
        internal Button Button1;
        internal Button Button2;
    }
}
