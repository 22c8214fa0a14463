using System.Drawing;
using System.Windows.Forms;

namespace TALDEDOR
{
    public partial class FEDITVOUCHER
    {
        private System.ComponentModel.IContainer components;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            Label1 = new Label();
            Label2 = new Label();
            Label3 = new Label();
            Label4 = new Label();
            Label5 = new Label();
            TextBox1 = new TextBox();
            DateTimePicker1 = new DateTimePicker();
            DateTimePicker2 = new DateTimePicker();
            TextBox2 = new TextBox();
            TextBox3 = new TextBox();
            Button1 = new Button();
            Button2 = new Button();
            SuspendLayout();
            // Label1..5
            Label1.AutoSize = true; Label1.Location = new Point(20, 23); Label1.Text = "KODE VOUCHER";
            Label2.AutoSize = true; Label2.Location = new Point(20, 58); Label2.Text = "TANGGAL";
            Label3.AutoSize = true; Label3.Location = new Point(20, 93); Label3.Text = "BERLAKU S/D";
            Label4.AutoSize = true; Label4.Location = new Point(20, 128); Label4.Text = "NOMINAL";
            Label5.AutoSize = true; Label5.Location = new Point(20, 163); Label5.Text = "KETERANGAN";
            // TextBox1
            TextBox1.Location = new Point(150, 20);
            TextBox1.Name = "TextBox1";
            TextBox1.ReadOnly = true;
            TextBox1.Size = new Size(220, 22);
            // DateTimePicker1
            DateTimePicker1.Format = DateTimePickerFormat.Short;
            DateTimePicker1.Location = new Point(150, 55);
            DateTimePicker1.Name = "DateTimePicker1";
            DateTimePicker1.Size = new Size(220, 22);
            DateTimePicker1.TabIndex = 0;
            // DateTimePicker2
            DateTimePicker2.Format = DateTimePickerFormat.Short;
            DateTimePicker2.Location = new Point(150, 90);
            DateTimePicker2.Name = "DateTimePicker2";
            DateTimePicker2.Size = new Size(220, 22);
            DateTimePicker2.TabIndex = 1;
            // TextBox2
            TextBox2.Location = new Point(150, 125);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new Size(220, 22);
            TextBox2.TabIndex = 2;
            TextBox2.TextAlign = HorizontalAlignment.Right;
            // TextBox3
            TextBox3.Location = new Point(150, 160);
            TextBox3.Name = "TextBox3";
            TextBox3.Size = new Size(220, 22);
            TextBox3.TabIndex = 3;
            // Button1
            Button1.Location = new Point(150, 205);
            Button1.Name = "Button1";
            Button1.Size = new Size(105, 30);
            Button1.TabIndex = 4;
            Button1.Text = "SIMPAN";
            // Button2
            Button2.Location = new Point(265, 205);
            Button2.Name = "Button2";
            Button2.Size = new Size(105, 30);
            Button2.TabIndex = 5;
            Button2.Text = "KELUAR";
            // FEDITVOUCHER
            ClientSize = new Size(400, 255);
            Controls.AddRange(new Control[] { Label1, Label2, Label3, Label4, Label5, TextBox1, DateTimePicker1, DateTimePicker2, TextBox2, TextBox3, Button1, Button2 });
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "FEDITVOUCHER";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "VOUCHER";
            ResumeLayout(false);
            PerformLayout();
        }

        internal Label Label1;
        internal Label Label2;
        internal Label Label3;
        internal Label Label4;
        internal Label Label5;
        internal TextBox TextBox1;
        internal DateTimePicker DateTimePicker1;
        internal DateTimePicker DateTimePicker2;
        internal TextBox TextBox2;
        internal TextBox TextBox3;
        internal Button Button1;
        internal Button Button2;
    }
}
