#pragma warning disable CS0649
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public partial class FPEMBAYARANANGSURAN : DevExpress.XtraEditors.XtraForm
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            txttotal = new TextBox();
            Label19 = new Label();
            Label28 = new Label();
            Label20 = new Label();
            Button2 = new Button();
            Button1 = new Button();
            ListView1 = new ListView();
            DateTimePicker1 = new DateTimePicker();
            TextEdit1 = new DevExpress.XtraEditors.TextEdit();
            Label10 = new Label();
            Label9 = new Label();
            Label8 = new Label();
            Label4 = new Label();
            Label3 = new Label();
            Label2 = new Label();
            Label1 = new Label();
            LookUpEditAnggota = new DevExpress.XtraEditors.LookUpEdit();
            LookUpEditAkun = new DevExpress.XtraEditors.LookUpEdit();
            Label26 = new Label();
            Label27 = new Label();
            ((System.ComponentModel.ISupportInitialize)TextEdit1.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAnggota.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAkun.Properties).BeginInit();
            SuspendLayout();
            // 
            // txttotal
            // 
            txttotal.Location = new Point(156, 434);
            txttotal.Margin = new Padding(2, 3, 2, 3);
            txttotal.Name = "txttotal";
            txttotal.Size = new Size(238, 23);
            txttotal.TabIndex = 188;
            txttotal.Text = "0";
            txttotal.TextAlign = HorizontalAlignment.Right;
            // 
            // Label19
            // 
            Label19.AutoSize = true;
            Label19.Location = new Point(134, 436);
            Label19.Margin = new Padding(2, 0, 2, 0);
            Label19.Name = "Label19";
            Label19.Size = new Size(18, 17);
            Label19.TabIndex = 185;
            Label19.Text = "::";
            // 
            // Label28
            // 
            Label28.AutoSize = true;
            Label28.Location = new Point(16, 436);
            Label28.Margin = new Padding(2, 0, 2, 0);
            Label28.Name = "Label28";
            Label28.Size = new Size(38, 17);
            Label28.TabIndex = 184;
            Label28.Text = "Total";
            // 
            // Label20
            // 
            Label20.AutoSize = true;
            Label20.Font = new Font("Tahoma", 16F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label20.Location = new Point(583, 16);
            Label20.Margin = new Padding(2, 0, 2, 0);
            Label20.Name = "Label20";
            Label20.Size = new Size(316, 33);
            Label20.TabIndex = 171;
            Label20.Text = ".: TABEL ANGSURAN :.";
            // 
            // Button2
            // 
            Button2.Location = new Point(893, 524);
            Button2.Margin = new Padding(2, 3, 2, 3);
            Button2.Name = "Button2";
            Button2.Size = new Size(123, 40);
            Button2.TabIndex = 170;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Location = new Point(411, 524);
            Button1.Margin = new Padding(2, 3, 2, 3);
            Button1.Name = "Button1";
            Button1.Size = new Size(123, 40);
            Button1.TabIndex = 169;
            Button1.Text = "SIMPAN";
            Button1.UseVisualStyleBackColor = true;
            // 
            // ListView1
            // 
            ListView1.BackColor = Color.FromArgb(255, 255, 192);
            ListView1.CheckBoxes = true;
            ListView1.FullRowSelect = true;
            ListView1.Location = new Point(411, 65);
            ListView1.Margin = new Padding(2, 3, 2, 3);
            ListView1.Name = "ListView1";
            ListView1.Size = new Size(605, 455);
            ListView1.TabIndex = 162;
            ListView1.UseCompatibleStateImageBehavior = false;
            // 
            // DateTimePicker1
            // 
            DateTimePicker1.Format = DateTimePickerFormat.Short;
            DateTimePicker1.Location = new Point(155, 152);
            DateTimePicker1.Margin = new Padding(2, 3, 2, 3);
            DateTimePicker1.Name = "DateTimePicker1";
            DateTimePicker1.Size = new Size(149, 23);
            DateTimePicker1.TabIndex = 153;
            // 
            // TextEdit1
            // 
            TextEdit1.Enabled = false;
            TextEdit1.Location = new Point(155, 113);
            TextEdit1.Margin = new Padding(2);
            TextEdit1.Name = "TextEdit1";
            TextEdit1.Properties.Appearance.BackColor = SystemColors.ActiveCaption;
            TextEdit1.Properties.Appearance.ForeColor = Color.White;
            TextEdit1.Properties.Appearance.Options.UseBackColor = true;
            TextEdit1.Properties.Appearance.Options.UseForeColor = true;
            TextEdit1.Size = new Size(241, 22);
            TextEdit1.TabIndex = 152;
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new Point(134, 202);
            Label10.Margin = new Padding(2, 0, 2, 0);
            Label10.Name = "Label10";
            Label10.Size = new Size(18, 17);
            Label10.TabIndex = 149;
            Label10.Text = "::";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new Point(135, 157);
            Label9.Margin = new Padding(2, 0, 2, 0);
            Label9.Name = "Label9";
            Label9.Size = new Size(18, 17);
            Label9.TabIndex = 148;
            Label9.Text = "::";
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new Point(135, 115);
            Label8.Margin = new Padding(2, 0, 2, 0);
            Label8.Name = "Label8";
            Label8.Size = new Size(18, 17);
            Label8.TabIndex = 147;
            Label8.Text = "::";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(16, 202);
            Label4.Margin = new Padding(2, 0, 2, 0);
            Label4.Name = "Label4";
            Label4.Size = new Size(60, 17);
            Label4.TabIndex = 144;
            Label4.Text = "Anggota";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(16, 157);
            Label3.Margin = new Padding(2, 0, 2, 0);
            Label3.Name = "Label3";
            Label3.Size = new Size(56, 17);
            Label3.TabIndex = 143;
            Label3.Text = "Tanggal";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(16, 115);
            Label2.Margin = new Padding(2, 0, 2, 0);
            Label2.Name = "Label2";
            Label2.Size = new Size(120, 17);
            Label2.TabIndex = 142;
            Label2.Text = "Kode Pembayaran";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new Font("Tahoma", 16F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label1.Location = new Point(96, 29);
            Label1.Margin = new Padding(2, 0, 2, 0);
            Label1.Name = "Label1";
            Label1.Size = new Size(222, 33);
            Label1.TabIndex = 141;
            Label1.Text = ".: ANGSURAN :.";
            // 
            // LookUpEditAnggota
            // 
            LookUpEditAnggota.Location = new Point(154, 200);
            LookUpEditAnggota.Margin = new Padding(2, 3, 2, 3);
            LookUpEditAnggota.Name = "LookUpEditAnggota";
            LookUpEditAnggota.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LookUpEditAnggota.Size = new Size(239, 22);
            LookUpEditAnggota.TabIndex = 154;
            // 
            // LookUpEditAkun
            // 
            LookUpEditAkun.Location = new Point(156, 463);
            LookUpEditAkun.Margin = new Padding(2, 3, 2, 3);
            LookUpEditAkun.Name = "LookUpEditAkun";
            LookUpEditAkun.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LookUpEditAkun.Size = new Size(240, 22);
            LookUpEditAkun.TabIndex = 183;
            // 
            // Label26
            // 
            Label26.AutoSize = true;
            Label26.Location = new Point(133, 466);
            Label26.Margin = new Padding(2, 0, 2, 0);
            Label26.Name = "Label26";
            Label26.Size = new Size(18, 17);
            Label26.TabIndex = 182;
            Label26.Text = "::";
            // 
            // Label27
            // 
            Label27.AutoSize = true;
            Label27.Location = new Point(16, 466);
            Label27.Margin = new Padding(2, 0, 2, 0);
            Label27.Name = "Label27";
            Label27.Size = new Size(106, 17);
            Label27.TabIndex = 181;
            Label27.Text = "Akun Kas Masuk";
            // 
            // FPEMBAYARANANGSURAN
            // 
            AutoScaleDimensions = new SizeF(7F, 16F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1025, 613);
            Controls.Add(txttotal);
            Controls.Add(Label19);
            Controls.Add(Label28);
            Controls.Add(LookUpEditAkun);
            Controls.Add(Label26);
            Controls.Add(Label27);
            Controls.Add(Label20);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Controls.Add(ListView1);
            Controls.Add(LookUpEditAnggota);
            Controls.Add(DateTimePicker1);
            Controls.Add(TextEdit1);
            Controls.Add(Label10);
            Controls.Add(Label9);
            Controls.Add(Label8);
            Controls.Add(Label4);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Margin = new Padding(2, 3, 2, 3);
            Name = "FPEMBAYARANANGSURAN";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "PEMBAYARAN ANGSURAN";
            ((System.ComponentModel.ISupportInitialize)TextEdit1.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAnggota.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAkun.Properties).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        private TextBox _txttotal;
        internal virtual TextBox txttotal
        {
            get { return _txttotal; }
            set
            {
                if (_txttotal != null)
                {
                    _txttotal.TextChanged -= txttotal_TextChanged;
                }
                _txttotal = value;
                if (_txttotal != null)
                {
                    _txttotal.TextChanged += txttotal_TextChanged;
                }
            }
        }
        internal virtual Label Label19 { get; set; }
        internal virtual Label Label28 { get; set; }
        internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEditAkun { get; set; }
        internal virtual Label Label26 { get; set; }
        internal virtual Label Label27 { get; set; }
        internal virtual Label Label20 { get; set; }
        private Button _Button2;
        internal virtual Button Button2
        {
            get { return _Button2; }
            set
            {
                if (_Button2 != null)
                {
                    _Button2.Click -= Button2_Click;
                }
                _Button2 = value;
                if (_Button2 != null)
                {
                    _Button2.Click += Button2_Click;
                }
            }
        }
        private Button _Button1;
        internal virtual Button Button1
        {
            get { return _Button1; }
            set
            {
                if (_Button1 != null)
                {
                    _Button1.Click -= Button1_Click;
                }
                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += Button1_Click;
                }
            }
        }
        private ListView _ListView1;
        internal virtual ListView ListView1
        {
            get { return _ListView1; }
            set
            {
                if (_ListView1 != null)
                {
                    _ListView1.SelectedIndexChanged -= ListView1_SelectedIndexChanged;
                    _ListView1.ItemChecked -= ListView1_ItemChecked;
                }
                _ListView1 = value;
                if (_ListView1 != null)
                {
                    _ListView1.SelectedIndexChanged += ListView1_SelectedIndexChanged;
                    _ListView1.ItemChecked += ListView1_ItemChecked;
                }
            }
        }
        private DevExpress.XtraEditors.LookUpEdit _LookUpEditAnggota;
        internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEditAnggota
        {
            get { return _LookUpEditAnggota; }
            set
            {
                if (_LookUpEditAnggota != null)
                {
                    _LookUpEditAnggota.EditValueChanged -= LookUpEditAnggota_EditValueChanged;
                }
                _LookUpEditAnggota = value;
                if (_LookUpEditAnggota != null)
                {
                    _LookUpEditAnggota.EditValueChanged += LookUpEditAnggota_EditValueChanged;
                }
            }
        }
        private DateTimePicker _DateTimePicker1;
        internal virtual DateTimePicker DateTimePicker1
        {
            get { return _DateTimePicker1; }
            set
            {
                if (_DateTimePicker1 != null)
                {
                    _DateTimePicker1.ValueChanged -= DateTimePicker1_ValueChanged;
                    _DateTimePicker1.Leave -= DateTimePicker1_Leave;
                }
                _DateTimePicker1 = value;
                if (_DateTimePicker1 != null)
                {
                    _DateTimePicker1.ValueChanged += DateTimePicker1_ValueChanged;
                    _DateTimePicker1.Leave += DateTimePicker1_Leave;
                }
            }
        }
        internal virtual DevExpress.XtraEditors.TextEdit TextEdit1 { get; set; }
        internal virtual Label Label10 { get; set; }
        internal virtual Label Label9 { get; set; }
        internal virtual Label Label8 { get; set; }
        internal virtual Label Label4 { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Label Label1 { get; set; }
    }
}
