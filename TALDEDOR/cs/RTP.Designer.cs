using System.Drawing;
using System.Windows.Forms;

namespace TALDEDOR
{
    partial class RTP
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
            Label1 = new Label();
            Label2 = new Label();
            Label3 = new Label();
            txtkodertp = new TextBox();
            dttanggal = new DateTimePicker();
            ListView1 = new ListView();
            lbltotal = new Label();
            Button1 = new Button();
            Button2 = new Button();
            SuspendLayout();
            // Label1..3
            Label1.AutoSize = true; Label1.Location = new Point(12, 15); Label1.Text = "No. RTP";
            Label2.AutoSize = true; Label2.Location = new Point(12, 45); Label2.Text = "Tanggal";
            Label3.Anchor = AnchorStyles.Bottom | AnchorStyles.Right; Label3.AutoSize = true; Label3.Location = new Point(560, 428); Label3.Text = "Total";
            // txtkodertp
            txtkodertp.Location = new Point(100, 12);
            txtkodertp.Name = "txtkodertp";
            txtkodertp.ReadOnly = true;
            txtkodertp.Size = new Size(200, 22);
            // dttanggal
            dttanggal.Format = DateTimePickerFormat.Short;
            dttanggal.Location = new Point(100, 42);
            dttanggal.Name = "dttanggal";
            dttanggal.Size = new Size(200, 22);
            // ListView1
            ListView1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            ListView1.FullRowSelect = true;
            ListView1.Location = new Point(12, 75);
            ListView1.Name = "ListView1";
            ListView1.Size = new Size(776, 340);
            ListView1.ItemChecked += new ItemCheckedEventHandler(ListView1_ItemChecked);
            // lbltotal
            lbltotal.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            lbltotal.Location = new Point(620, 428);
            lbltotal.Name = "lbltotal";
            lbltotal.Size = new Size(168, 20);
            lbltotal.Text = "0";
            lbltotal.TextAlign = ContentAlignment.MiddleRight;
            // Button1
            Button1.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Button1.Location = new Point(12, 455);
            Button1.Name = "Button1";
            Button1.Size = new Size(87, 35);
            Button1.Text = "SIMPAN";
            Button1.Click += new System.EventHandler(Button1_Click);
            // Button2
            Button2.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            Button2.Location = new Point(701, 455);
            Button2.Name = "Button2";
            Button2.Size = new Size(87, 35);
            Button2.Text = "KELUAR";
            Button2.Click += new System.EventHandler(Button2_Click);
            // RTP
            ClientSize = new Size(800, 500);
            Controls.AddRange(new Control[] { Label1, Label2, Label3, txtkodertp, dttanggal, ListView1, lbltotal, Button1, Button2 });
            Name = "RTP";
            Text = "RTP";
            ResumeLayout(false);
            PerformLayout();
        }

        internal Label Label1;
        internal Label Label2;
        internal Label Label3;
        internal TextBox txtkodertp;
        internal DateTimePicker dttanggal;
        internal ListView ListView1;
        internal Label lbltotal;
        internal Button Button1;
        internal Button Button2;
    }
}
