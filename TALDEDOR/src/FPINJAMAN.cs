/*
 * Provides a loan entry form that builds a flat monthly installment schedule and saves it to
 * MySQL. On load it binds the cash account and borrower lookups and creates the five schedule
 * columns. The hitung methods derive the admin fee, monthly principal, interest, total and net
 * amount from the text boxes, and Button3 turns those values into one list row per month. Button1
 * reads the setup account codes, inserts or updates the trpinjaman header keyed by TextEdit1,
 * replaces the trangsuran rows with the list contents, refreshes FLISTIPUTPINJAMAN and closes. All
 * database work shares the static Koneksi connection, command and reader, so steps close the
 * previous reader before running another command.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FPINJAMAN : DevExpress.XtraEditors.XtraForm
    {
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Row buffer for datarecord; the constructor allocates 101 slots, but datarecord replaces
        /// it with a five-slot array that matches the five list columns.
        /// </summary>
        private string[] itemcool;
        private int angsuran = 1;
        /// <summary>
        /// Posting account codes filled by isiakunpinjaman and written by Button1_Click into
        /// trpinjaman; they stay null until a setup row is found, and the save then sends an empty
        /// string instead.
        /// </summary>
        private string kodeakunpiutang;
        private string kodeakunadmin;
        private string kodeakunbelanja;
        private string kodeakunasuransi;

        public FPINJAMAN()
        {
            // The Load handler is attached before InitializeComponent, so FPINJAMAN_Load runs on
            // first show, after every control exists.
            Load += FPINJAMAN_Load;
            itemcool = new string[101];
            InitializeComponent();
        }

        /// <summary>
        /// Designer components are released only on explicit disposal (disposing true); the base
        /// form then disposes its own controls.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.Windows.Forms.TextBox withEventsField_TextBox1;
        /// <summary>
        /// Holds the loan amount. Each wrapped control property moves its handler when the control
        /// is replaced: the old control is unhooked and the new one hooked, so the assignments in
        /// InitializeComponent are what wire these events.
        /// </summary>
        internal System.Windows.Forms.TextBox TextBox1
        {
            get { return withEventsField_TextBox1; }
            set
            {
                if (withEventsField_TextBox1 != null)
                {
                    withEventsField_TextBox1.TextChanged -= TextBox1_TextChanged;
                }
                withEventsField_TextBox1 = value;
                if (withEventsField_TextBox1 != null)
                {
                    withEventsField_TextBox1.TextChanged += TextBox1_TextChanged;
                }
            }
        }

        private System.Windows.Forms.DateTimePicker withEventsField_DateTimePicker1;
        /// <summary>
        /// Wires both ValueChanged and Leave; the ValueChanged handler in this class has an empty
        /// body.
        /// </summary>
        internal System.Windows.Forms.DateTimePicker DateTimePicker1
        {
            get { return withEventsField_DateTimePicker1; }
            set
            {
                if (withEventsField_DateTimePicker1 != null)
                {
                    withEventsField_DateTimePicker1.ValueChanged -= DateTimePicker1_ValueChanged;
                    withEventsField_DateTimePicker1.Leave -= DateTimePicker1_Leave;
                }
                withEventsField_DateTimePicker1 = value;
                if (withEventsField_DateTimePicker1 != null)
                {
                    withEventsField_DateTimePicker1.ValueChanged += DateTimePicker1_ValueChanged;
                    withEventsField_DateTimePicker1.Leave += DateTimePicker1_Leave;
                }
            }
        }

        /// <summary>
        /// Holds the loan code; it is disabled in the designer, so only code sets it, and every
        /// header save, schedule delete and schedule query keys on its text.
        /// </summary>
        internal DevExpress.XtraEditors.TextEdit TextEdit1;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Label Label10;
        /// <summary>
        /// Borrower picker bound by isipeminjam; its kodepeminjam column value is stored in both
        /// the header and every schedule row on save.
        /// </summary>
        internal DevExpress.XtraEditors.LookUpEdit LookUpEditAnggota;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label Label11;

        private System.Windows.Forms.TextBox withEventsField_TextBox2;
        /// <summary>
        /// Number of months: divides the amount in hitungpokokangsuran and sets the row count in
        /// isitabel.
        /// </summary>
        internal System.Windows.Forms.TextBox TextBox2
        {
            get { return withEventsField_TextBox2; }
            set
            {
                if (withEventsField_TextBox2 != null)
                {
                    withEventsField_TextBox2.TextChanged -= TextBox2_TextChanged;
                }
                withEventsField_TextBox2 = value;
                if (withEventsField_TextBox2 != null)
                {
                    withEventsField_TextBox2.TextChanged += TextBox2_TextChanged;
                }
            }
        }

        internal System.Windows.Forms.Label Label14;

        private System.Windows.Forms.TextBox withEventsField_TextBox3;
        /// <summary>
        /// Monthly interest percent that hitungbunga applies to the whole amount.
        /// </summary>
        internal System.Windows.Forms.TextBox TextBox3
        {
            get { return withEventsField_TextBox3; }
            set
            {
                if (withEventsField_TextBox3 != null)
                {
                    withEventsField_TextBox3.TextChanged -= TextBox3_TextChanged;
                }
                withEventsField_TextBox3 = value;
                if (withEventsField_TextBox3 != null)
                {
                    withEventsField_TextBox3.TextChanged += TextBox3_TextChanged;
                }
            }
        }

        internal System.Windows.Forms.Label Label15;
        /// <summary>
        /// Schedule grid; each row has five cells (due date, principal, interest, total, sequence)
        /// that Button1 reads back by index when saving.
        /// </summary>
        internal System.Windows.Forms.ListView ListView1;

        private System.Windows.Forms.TextBox withEventsField_txtangsuranpokok;
        /// <summary>
        /// Together with txtbunga and txttotalangsuran, holds the per-month amounts that isitabel
        /// copies unchanged into every schedule row.
        /// </summary>
        internal System.Windows.Forms.TextBox txtangsuranpokok
        {
            get { return withEventsField_txtangsuranpokok; }
            set
            {
                if (withEventsField_txtangsuranpokok != null)
                {
                    withEventsField_txtangsuranpokok.TextChanged -= txtangsuranpokok_TextChanged;
                }
                withEventsField_txtangsuranpokok = value;
                if (withEventsField_txtangsuranpokok != null)
                {
                    withEventsField_txtangsuranpokok.TextChanged += txtangsuranpokok_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtbunga;
        internal System.Windows.Forms.TextBox txtbunga
        {
            get { return withEventsField_txtbunga; }
            set
            {
                if (withEventsField_txtbunga != null)
                {
                    withEventsField_txtbunga.TextChanged -= txtbunga_TextChanged;
                }
                withEventsField_txtbunga = value;
                if (withEventsField_txtbunga != null)
                {
                    withEventsField_txtbunga.TextChanged += txtbunga_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txttotalangsuran;
        internal System.Windows.Forms.TextBox txttotalangsuran
        {
            get { return withEventsField_txttotalangsuran; }
            set
            {
                if (withEventsField_txttotalangsuran != null)
                {
                    withEventsField_txttotalangsuran.TextChanged -= txttotalangsuran_TextChanged;
                }
                withEventsField_txttotalangsuran = value;
                if (withEventsField_txttotalangsuran != null)
                {
                    withEventsField_txttotalangsuran.TextChanged += txttotalangsuran_TextChanged;
                }
            }
        }

        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label Label18;

        private System.Windows.Forms.Button withEventsField_Button1;
        internal System.Windows.Forms.Button Button1
        {
            get { return withEventsField_Button1; }
            set
            {
                if (withEventsField_Button1 != null)
                {
                    withEventsField_Button1.Click -= Button1_Click;
                }
                withEventsField_Button1 = value;
                if (withEventsField_Button1 != null)
                {
                    withEventsField_Button1.Click += Button1_Click;
                }
            }
        }

        private System.Windows.Forms.Button withEventsField_Button2;
        internal System.Windows.Forms.Button Button2
        {
            get { return withEventsField_Button2; }
            set
            {
                if (withEventsField_Button2 != null)
                {
                    withEventsField_Button2.Click -= Button2_Click;
                }
                withEventsField_Button2 = value;
                if (withEventsField_Button2 != null)
                {
                    withEventsField_Button2.Click += Button2_Click;
                }
            }
        }

        internal System.Windows.Forms.Label Label20;

        private System.Windows.Forms.Button withEventsField_Button3;
        /// <summary>
        /// Rebuilds the schedule from the current per-month amounts.
        /// </summary>
        internal System.Windows.Forms.Button Button3
        {
            get { return withEventsField_Button3; }
            set
            {
                if (withEventsField_Button3 != null)
                {
                    withEventsField_Button3.Click -= Button3_Click;
                }
                withEventsField_Button3 = value;
                if (withEventsField_Button3 != null)
                {
                    withEventsField_Button3.Click += Button3_Click;
                }
            }
        }

        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.Label Label22;

        private System.Windows.Forms.TextBox withEventsField_txtbiaya;
        /// <summary>
        /// Admin fee amount; disabled in the designer and filled by hitungbiaya from the percent
        /// box beside it.
        /// </summary>
        internal System.Windows.Forms.TextBox txtbiaya
        {
            get { return withEventsField_txtbiaya; }
            set
            {
                if (withEventsField_txtbiaya != null)
                {
                    withEventsField_txtbiaya.TextChanged -= txtbiaya_TextChanged;
                }
                withEventsField_txtbiaya = value;
                if (withEventsField_txtbiaya != null)
                {
                    withEventsField_txtbiaya.TextChanged += txtbiaya_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtpersenbiaya;
        internal System.Windows.Forms.TextBox txtpersenbiaya
        {
            get { return withEventsField_txtpersenbiaya; }
            set
            {
                if (withEventsField_txtpersenbiaya != null)
                {
                    withEventsField_txtpersenbiaya.TextChanged -= txtpersenbiaya_TextChanged;
                }
                withEventsField_txtpersenbiaya = value;
                if (withEventsField_txtpersenbiaya != null)
                {
                    withEventsField_txtpersenbiaya.TextChanged += txtpersenbiaya_TextChanged;
                }
            }
        }

        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Label Label25;

        private System.Windows.Forms.TextBox withEventsField_txtterima;
        /// <summary>
        /// Net amount received; its TextChanged event goes to TextBox6_TextChanged, and
        /// hitungterima writes its value.
        /// </summary>
        internal System.Windows.Forms.TextBox txtterima
        {
            get { return withEventsField_txtterima; }
            set
            {
                if (withEventsField_txtterima != null)
                {
                    withEventsField_txtterima.TextChanged -= TextBox6_TextChanged;
                }
                withEventsField_txtterima = value;
                if (withEventsField_txtterima != null)
                {
                    withEventsField_txtterima.TextChanged += TextBox6_TextChanged;
                }
            }
        }

        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.Label Label27;
        /// <summary>
        /// Cash-out account picker bound by isiakun; its kodeakun value is stored as
        /// kodeakunterima.
        /// </summary>
        internal DevExpress.XtraEditors.LookUpEdit LookUpEdit1;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.Label Label28;
        internal System.Windows.Forms.Label Label29;
        internal System.Windows.Forms.Label Label30;

        private System.Windows.Forms.TextBox withEventsField_txtasuransi;
        internal System.Windows.Forms.TextBox txtasuransi
        {
            get { return withEventsField_txtasuransi; }
            set
            {
                if (withEventsField_txtasuransi != null)
                {
                    withEventsField_txtasuransi.TextChanged -= txtasuransi_TextChanged;
                }
                withEventsField_txtasuransi = value;
                if (withEventsField_txtasuransi != null)
                {
                    withEventsField_txtasuransi.TextChanged += txtasuransi_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox withEventsField_txtbelanja;
        internal System.Windows.Forms.TextBox txtbelanja
        {
            get { return withEventsField_txtbelanja; }
            set
            {
                if (withEventsField_txtbelanja != null)
                {
                    withEventsField_txtbelanja.TextChanged -= txtbelanja_TextChanged;
                }
                withEventsField_txtbelanja = value;
                if (withEventsField_txtbelanja != null)
                {
                    withEventsField_txtbelanja.TextChanged += txtbelanja_TextChanged;
                }
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            TextBox1 = new System.Windows.Forms.TextBox();
            DateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            TextEdit1 = new DevExpress.XtraEditors.TextEdit();
            Label13 = new System.Windows.Forms.Label();
            Label12 = new System.Windows.Forms.Label();
            Label9 = new System.Windows.Forms.Label();
            Label8 = new System.Windows.Forms.Label();
            Label7 = new System.Windows.Forms.Label();
            Label6 = new System.Windows.Forms.Label();
            Label3 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            Label1 = new System.Windows.Forms.Label();
            Label4 = new System.Windows.Forms.Label();
            Label10 = new System.Windows.Forms.Label();
            LookUpEditAnggota = new DevExpress.XtraEditors.LookUpEdit();
            Label5 = new System.Windows.Forms.Label();
            Label11 = new System.Windows.Forms.Label();
            TextBox2 = new System.Windows.Forms.TextBox();
            Label14 = new System.Windows.Forms.Label();
            TextBox3 = new System.Windows.Forms.TextBox();
            Label15 = new System.Windows.Forms.Label();
            ListView1 = new System.Windows.Forms.ListView();
            txtangsuranpokok = new System.Windows.Forms.TextBox();
            txtbunga = new System.Windows.Forms.TextBox();
            txttotalangsuran = new System.Windows.Forms.TextBox();
            Label16 = new System.Windows.Forms.Label();
            Label17 = new System.Windows.Forms.Label();
            Label18 = new System.Windows.Forms.Label();
            Button1 = new System.Windows.Forms.Button();
            Button2 = new System.Windows.Forms.Button();
            Label20 = new System.Windows.Forms.Label();
            Button3 = new System.Windows.Forms.Button();
            Label21 = new System.Windows.Forms.Label();
            Label22 = new System.Windows.Forms.Label();
            txtbiaya = new System.Windows.Forms.TextBox();
            txtpersenbiaya = new System.Windows.Forms.TextBox();
            Label23 = new System.Windows.Forms.Label();
            Label24 = new System.Windows.Forms.Label();
            Label25 = new System.Windows.Forms.Label();
            txtterima = new System.Windows.Forms.TextBox();
            Label26 = new System.Windows.Forms.Label();
            Label27 = new System.Windows.Forms.Label();
            LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            Label19 = new System.Windows.Forms.Label();
            Label28 = new System.Windows.Forms.Label();
            Label29 = new System.Windows.Forms.Label();
            Label30 = new System.Windows.Forms.Label();
            txtasuransi = new System.Windows.Forms.TextBox();
            txtbelanja = new System.Windows.Forms.TextBox();
            ((System.ComponentModel.ISupportInitialize)(TextEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAnggota.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).BeginInit();
            SuspendLayout();
            //
            //TextBox1
            //
            TextBox1.Location = new System.Drawing.Point(160, 221);
            TextBox1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new System.Drawing.Size(240, 23);
            TextBox1.TabIndex = 103;
            TextBox1.Text = "1";
            TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //DateTimePicker1
            //
            DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            DateTimePicker1.Location = new System.Drawing.Point(161, 131);
            DateTimePicker1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            DateTimePicker1.Name = "DateTimePicker1";
            DateTimePicker1.Size = new System.Drawing.Size(149, 23);
            DateTimePicker1.TabIndex = 101;
            //
            //TextEdit1
            //
            TextEdit1.Enabled = false;
            TextEdit1.Location = new System.Drawing.Point(161, 91);
            TextEdit1.Margin = new System.Windows.Forms.Padding(2);
            TextEdit1.Name = "TextEdit1";
            TextEdit1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ActiveCaption;
            TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.White;
            TextEdit1.Properties.Appearance.Options.UseBackColor = true;
            TextEdit1.Properties.Appearance.Options.UseForeColor = true;
            TextEdit1.Size = new System.Drawing.Size(241, 22);
            TextEdit1.TabIndex = 100;
            //
            //Label13
            //
            Label13.AutoSize = true;
            Label13.Location = new System.Drawing.Point(140, 317);
            Label13.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label13.Name = "Label13";
            Label13.Size = new System.Drawing.Size(18, 17);
            Label13.TabIndex = 99;
            Label13.Text = "::";
            //
            //Label12
            //
            Label12.AutoSize = true;
            Label12.Location = new System.Drawing.Point(140, 223);
            Label12.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label12.Name = "Label12";
            Label12.Size = new System.Drawing.Size(18, 17);
            Label12.TabIndex = 98;
            Label12.Text = "::";
            //
            //Label9
            //
            Label9.AutoSize = true;
            Label9.Location = new System.Drawing.Point(141, 136);
            Label9.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label9.Name = "Label9";
            Label9.Size = new System.Drawing.Size(18, 17);
            Label9.TabIndex = 96;
            Label9.Text = "::";
            //
            //Label8
            //
            Label8.AutoSize = true;
            Label8.Location = new System.Drawing.Point(141, 93);
            Label8.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(18, 17);
            Label8.TabIndex = 95;
            Label8.Text = "::";
            //
            //Label7
            //
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(23, 317);
            Label7.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(49, 17);
            Label7.TabIndex = 94;
            Label7.Text = "Persen";
            //
            //Label6
            //
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(23, 223);
            Label6.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(56, 17);
            Label6.TabIndex = 93;
            Label6.Text = "Nominal";
            //
            //Label3
            //
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(23, 136);
            Label3.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(56, 17);
            Label3.TabIndex = 91;
            Label3.Text = "Tanggal";
            //
            //Label2
            //
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(23, 93);
            Label2.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(99, 17);
            Label2.TabIndex = 90;
            Label2.Text = "Kode Pinjaman";
            //
            //Label1
            //
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("Tahoma", 16f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label1.Location = new System.Drawing.Point(102, 8);
            Label1.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(214, 33);
            Label1.TabIndex = 89;
            Label1.Text = ".: PINJAMAN :.";
            //
            //Label4
            //
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(22, 180);
            Label4.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(68, 17);
            Label4.TabIndex = 92;
            Label4.Text = "Peminjam";
            //
            //Label10
            //
            Label10.AutoSize = true;
            Label10.Location = new System.Drawing.Point(140, 180);
            Label10.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label10.Name = "Label10";
            Label10.Size = new System.Drawing.Size(18, 17);
            Label10.TabIndex = 97;
            Label10.Text = "::";
            //
            //LookUpEditAnggota
            //
            LookUpEditAnggota.Location = new System.Drawing.Point(160, 178);
            LookUpEditAnggota.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            LookUpEditAnggota.Name = "LookUpEditAnggota";
            LookUpEditAnggota.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LookUpEditAnggota.Size = new System.Drawing.Size(239, 22);
            LookUpEditAnggota.TabIndex = 102;
            //
            //Label5
            //
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(23, 270);
            Label5.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(41, 17);
            Label5.TabIndex = 105;
            Label5.Text = "Lama";
            //
            //Label11
            //
            Label11.AutoSize = true;
            Label11.Location = new System.Drawing.Point(140, 270);
            Label11.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label11.Name = "Label11";
            Label11.Size = new System.Drawing.Size(18, 17);
            Label11.TabIndex = 106;
            Label11.Text = "::";
            //
            //TextBox2
            //
            TextBox2.Location = new System.Drawing.Point(162, 268);
            TextBox2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new System.Drawing.Size(74, 23);
            TextBox2.TabIndex = 107;
            TextBox2.Text = "1";
            TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //Label14
            //
            Label14.AutoSize = true;
            Label14.Location = new System.Drawing.Point(240, 270);
            Label14.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label14.Name = "Label14";
            Label14.Size = new System.Drawing.Size(41, 17);
            Label14.TabIndex = 108;
            Label14.Text = "Bulan";
            //
            //TextBox3
            //
            TextBox3.Location = new System.Drawing.Point(162, 314);
            TextBox3.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            TextBox3.Name = "TextBox3";
            TextBox3.Size = new System.Drawing.Size(74, 23);
            TextBox3.TabIndex = 109;
            TextBox3.Text = "0";
            TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //Label15
            //
            Label15.AutoSize = true;
            Label15.Location = new System.Drawing.Point(240, 317);
            Label15.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label15.Name = "Label15";
            Label15.Size = new System.Drawing.Size(60, 17);
            Label15.TabIndex = 110;
            Label15.Text = "%/Bulan";
            //
            //ListView1
            //
            ListView1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
            ListView1.FullRowSelect = true;
            ListView1.Location = new System.Drawing.Point(454, 122);
            ListView1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            ListView1.Name = "ListView1";
            ListView1.Size = new System.Drawing.Size(454, 330);
            ListView1.TabIndex = 111;
            ListView1.UseCompatibleStateImageBehavior = false;
            //
            //txtangsuranpokok
            //
            txtangsuranpokok.Location = new System.Drawing.Point(530, 93);
            txtangsuranpokok.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtangsuranpokok.Name = "txtangsuranpokok";
            txtangsuranpokok.Size = new System.Drawing.Size(100, 23);
            txtangsuranpokok.TabIndex = 112;
            txtangsuranpokok.Text = "0";
            txtangsuranpokok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //txtbunga
            //
            txtbunga.Location = new System.Drawing.Point(634, 93);
            txtbunga.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtbunga.Name = "txtbunga";
            txtbunga.Size = new System.Drawing.Size(100, 23);
            txtbunga.TabIndex = 113;
            txtbunga.Text = "0";
            txtbunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //txttotalangsuran
            //
            txttotalangsuran.Location = new System.Drawing.Point(737, 93);
            txttotalangsuran.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txttotalangsuran.Name = "txttotalangsuran";
            txttotalangsuran.Size = new System.Drawing.Size(100, 23);
            txttotalangsuran.TabIndex = 114;
            txttotalangsuran.Text = "0";
            txttotalangsuran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //Label16
            //
            Label16.AutoSize = true;
            Label16.Location = new System.Drawing.Point(527, 75);
            Label16.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label16.Name = "Label16";
            Label16.Size = new System.Drawing.Size(108, 17);
            Label16.TabIndex = 116;
            Label16.Text = "Angsuran Pokok";
            //
            //Label17
            //
            Label17.AutoSize = true;
            Label17.Location = new System.Drawing.Point(635, 75);
            Label17.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label17.Name = "Label17";
            Label17.Size = new System.Drawing.Size(47, 17);
            Label17.TabIndex = 117;
            Label17.Text = "Bunga";
            //
            //Label18
            //
            Label18.AutoSize = true;
            Label18.Location = new System.Drawing.Point(734, 75);
            Label18.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label18.Name = "Label18";
            Label18.Size = new System.Drawing.Size(100, 17);
            Label18.TabIndex = 118;
            Label18.Text = "Total Angsuran";
            //
            //Button1
            //
            Button1.Location = new System.Drawing.Point(454, 471);
            Button1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(123, 40);
            Button1.TabIndex = 120;
            Button1.Text = "SIMPAN";
            Button1.UseVisualStyleBackColor = true;
            //
            //Button2
            //
            Button2.Location = new System.Drawing.Point(784, 478);
            Button2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(123, 40);
            Button2.TabIndex = 121;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;
            //
            //Label20
            //
            Label20.AutoSize = true;
            Label20.Font = new System.Drawing.Font("Tahoma", 16f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            Label20.Location = new System.Drawing.Point(500, 8);
            Label20.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label20.Name = "Label20";
            Label20.Size = new System.Drawing.Size(367, 33);
            Label20.TabIndex = 122;
            Label20.Text = ".: SIMULASI ANGSURAN :.";
            //
            //Button3
            //
            Button3.Location = new System.Drawing.Point(841, 93);
            Button3.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            Button3.Name = "Button3";
            Button3.Size = new System.Drawing.Size(66, 24);
            Button3.TabIndex = 123;
            Button3.Text = "....";
            Button3.UseVisualStyleBackColor = true;
            //
            //Label21
            //
            Label21.AutoSize = true;
            Label21.Location = new System.Drawing.Point(140, 369);
            Label21.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label21.Name = "Label21";
            Label21.Size = new System.Drawing.Size(18, 17);
            Label21.TabIndex = 125;
            Label21.Text = "::";
            //
            //Label22
            //
            Label22.AutoSize = true;
            Label22.Location = new System.Drawing.Point(23, 369);
            Label22.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label22.Name = "Label22";
            Label22.Size = new System.Drawing.Size(82, 17);
            Label22.TabIndex = 124;
            Label22.Text = "Biaya Admin";
            //
            //txtbiaya
            //
            txtbiaya.Enabled = false;
            txtbiaya.Location = new System.Drawing.Point(237, 366);
            txtbiaya.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtbiaya.Name = "txtbiaya";
            txtbiaya.Size = new System.Drawing.Size(163, 23);
            txtbiaya.TabIndex = 126;
            txtbiaya.Text = "1";
            txtbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //txtpersenbiaya
            //
            txtpersenbiaya.Location = new System.Drawing.Point(162, 366);
            txtpersenbiaya.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtpersenbiaya.Name = "txtpersenbiaya";
            txtpersenbiaya.Size = new System.Drawing.Size(48, 23);
            txtpersenbiaya.TabIndex = 127;
            txtpersenbiaya.Text = "1";
            txtpersenbiaya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //Label23
            //
            Label23.AutoSize = true;
            Label23.Location = new System.Drawing.Point(213, 369);
            Label23.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label23.Name = "Label23";
            Label23.Size = new System.Drawing.Size(22, 17);
            Label23.TabIndex = 128;
            Label23.Text = "%";
            //
            //Label24
            //
            Label24.AutoSize = true;
            Label24.Location = new System.Drawing.Point(139, 502);
            Label24.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label24.Name = "Label24";
            Label24.Size = new System.Drawing.Size(18, 17);
            Label24.TabIndex = 130;
            Label24.Text = "::";
            //
            //Label25
            //
            Label25.AutoSize = true;
            Label25.Location = new System.Drawing.Point(22, 502);
            Label25.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label25.Name = "Label25";
            Label25.Size = new System.Drawing.Size(49, 17);
            Label25.TabIndex = 129;
            Label25.Text = "Terima";
            //
            //txtterima
            //
            txtterima.Location = new System.Drawing.Point(159, 499);
            txtterima.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtterima.Name = "txtterima";
            txtterima.Size = new System.Drawing.Size(242, 23);
            txtterima.TabIndex = 131;
            txtterima.Text = "0";
            txtterima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //Label26
            //
            Label26.AutoSize = true;
            Label26.Location = new System.Drawing.Point(139, 543);
            Label26.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label26.Name = "Label26";
            Label26.Size = new System.Drawing.Size(18, 17);
            Label26.TabIndex = 133;
            Label26.Text = "::";
            //
            //Label27
            //
            Label27.AutoSize = true;
            Label27.Location = new System.Drawing.Point(22, 543);
            Label27.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label27.Name = "Label27";
            Label27.Size = new System.Drawing.Size(91, 17);
            Label27.TabIndex = 132;
            Label27.Text = "Akun Kas Out";
            //
            //LookUpEdit1
            //
            LookUpEdit1.Location = new System.Drawing.Point(159, 541);
            LookUpEdit1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            LookUpEdit1.Name = "LookUpEdit1";
            LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LookUpEdit1.Size = new System.Drawing.Size(240, 22);
            LookUpEdit1.TabIndex = 134;
            //
            //Label19
            //
            Label19.AutoSize = true;
            Label19.Location = new System.Drawing.Point(140, 414);
            Label19.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label19.Name = "Label19";
            Label19.Size = new System.Drawing.Size(18, 17);
            Label19.TabIndex = 136;
            Label19.Text = "::";
            //
            //Label28
            //
            Label28.AutoSize = true;
            Label28.Location = new System.Drawing.Point(23, 414);
            Label28.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label28.Name = "Label28";
            Label28.Size = new System.Drawing.Size(94, 17);
            Label28.TabIndex = 135;
            Label28.Text = "Biaya Asuransi";
            //
            //Label29
            //
            Label29.AutoSize = true;
            Label29.Location = new System.Drawing.Point(140, 456);
            Label29.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label29.Name = "Label29";
            Label29.Size = new System.Drawing.Size(18, 17);
            Label29.TabIndex = 138;
            Label29.Text = "::";
            //
            //Label30
            //
            Label30.AutoSize = true;
            Label30.Location = new System.Drawing.Point(23, 456);
            Label30.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
            Label30.Name = "Label30";
            Label30.Size = new System.Drawing.Size(51, 17);
            Label30.TabIndex = 137;
            Label30.Text = "Belanja";
            //
            //txtasuransi
            //
            txtasuransi.Location = new System.Drawing.Point(162, 412);
            txtasuransi.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtasuransi.Name = "txtasuransi";
            txtasuransi.Size = new System.Drawing.Size(238, 23);
            txtasuransi.TabIndex = 139;
            txtasuransi.Text = "0";
            txtasuransi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //txtbelanja
            //
            txtbelanja.Location = new System.Drawing.Point(162, 454);
            txtbelanja.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            txtbelanja.Name = "txtbelanja";
            txtbelanja.Size = new System.Drawing.Size(238, 23);
            txtbelanja.TabIndex = 140;
            txtbelanja.Text = "0";
            txtbelanja.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            //
            //FPINJAMAN
            //
            AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(916, 589);
            Controls.Add(txtbelanja);
            Controls.Add(txtasuransi);
            Controls.Add(Label29);
            Controls.Add(Label30);
            Controls.Add(Label19);
            Controls.Add(Label28);
            Controls.Add(LookUpEdit1);
            Controls.Add(Label26);
            Controls.Add(Label27);
            Controls.Add(txtterima);
            Controls.Add(Label24);
            Controls.Add(Label25);
            Controls.Add(Label23);
            Controls.Add(txtpersenbiaya);
            Controls.Add(txtbiaya);
            Controls.Add(Label21);
            Controls.Add(Label22);
            Controls.Add(Button3);
            Controls.Add(Label20);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Controls.Add(Label18);
            Controls.Add(Label17);
            Controls.Add(Label16);
            Controls.Add(txttotalangsuran);
            Controls.Add(txtbunga);
            Controls.Add(txtangsuranpokok);
            Controls.Add(ListView1);
            Controls.Add(Label15);
            Controls.Add(TextBox3);
            Controls.Add(Label14);
            Controls.Add(TextBox2);
            Controls.Add(Label11);
            Controls.Add(Label5);
            Controls.Add(TextBox1);
            Controls.Add(LookUpEditAnggota);
            Controls.Add(DateTimePicker1);
            Controls.Add(TextEdit1);
            Controls.Add(Label13);
            Controls.Add(Label10);
            Controls.Add(Label12);
            Controls.Add(Label9);
            Controls.Add(Label8);
            Controls.Add(Label7);
            Controls.Add(Label4);
            Controls.Add(Label6);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            Name = "FPINJAMAN";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "PINJAMAN";
            ((System.ComponentModel.ISupportInitialize)TextEdit1.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEditAnggota.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)LookUpEdit1.Properties).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Reloads the saved schedule of the loan in TextEdit1 into ListView1. It calls isibiaya
        /// first, then fills Koneksi.ds from trangsuran ordered by due date. MySQL format(x,0)
        /// returns the amounts as text rounded to whole numbers with thousands separators. Errors
        /// are shown in a message box.
        /// </summary>
        public void datarecord()
        {
            isibiaya();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("select tanggalangsuran, format(angsuranpokok,0), format(angsuranbunga,0), format(totalangsuran,0) " + "from trangsuran " + "where kodepinjaman = @kodepinjaman " + "order by tanggalangsuran asc", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();

                // The reader must be closed before the adapter runs the same command, because a
                // MySQL connection allows only one open reader at a time.
                Koneksi.sqlReader.Close();

                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trangsuran");


                ListView1.Items.Clear();
                // Five slots, one for each list column, rewritten for every row before the item is
                // built.
                itemcool = new string[5];
                for (int i = 0, loopTo = Koneksi.ds.Tables[0].Rows.Count - 1; i <= loopTo; i++)
                {
                    for (int j = 0, loopTo1 = Koneksi.ds.Tables[0].Columns.Count - 1; j <= loopTo1; j++)
                        itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
                    // Column 0 comes back as a date value and is rewritten as yyyy-MM-dd, so
                    // loaded rows match the text that isitabel writes and Button1 stores as
                    // tanggalangsuran.
                    itemcool[0] = Strings.Format(Conversions.ToDate(Koneksi.ds.Tables[0].Rows[i][0]), "yyyy-MM-dd");
                    // The sequence number is 1-based, so the third row by due date gets 3; Button1
                    // saves it as angsuranke.
                    itemcool[4] = Conversions.ToString(i + 1);
                    var lvi = new ListViewItem(itemcool);

                    ListView1.Items.Add(lvi);
                }


            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            }
        }
        public void data()
        {
        }
        /// <summary>
        /// Builds the next loan code: an eight-character prefix of PJ, a two-digit year and a
        /// two-digit month from the current clock (not the picker), and the last two characters of
        /// Form1's KODE caption, followed by a six-digit zero-padded counter.
        /// </summary>
        public void kodeotomatis()
        {
            string bln = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");

            Koneksi.bukaDB();
            // The shared command object is reused, so its connection and command type are set
            // again every time.
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "Select * from trpinjaman where left(kodepinjaman, 8)= @awalan order by right(kodepinjaman, 6) asc";
            // The shared command may still carry parameters from an earlier call, so they are
            // cleared before @awalan is added.
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", "PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                // Only the last row read survives. The suffixes are zero-padded, so sorting them
                // as text gives the same order as sorting them as numbers, and the last row holds
                // the highest counter.
                while (Koneksi.sqlReader.Read())
                    TextEdit1.Text = Conversions.ToString(Koneksi.sqlReader["kodepinjaman"]);

                // For example, a last code ending in 000041 gives Val 41, and adding 1 gives 42;
                // that has two digits, so four zeros are added in front to make the suffix 000042.
                // A result of 1000000 has seven digits, matches no branch and is left as the bare
                // number.
                TextEdit1.Text = Conversions.ToString(Conversion.Val(Strings.Right(TextEdit1.Text, 6)) + 1);
                if (Strings.Len(TextEdit1.Text) == 1)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + "00000" + TextEdit1.Text;
                else if (Strings.Len(TextEdit1.Text) == 2)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + "0000" + TextEdit1.Text;
                else if (Strings.Len(TextEdit1.Text) == 3)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + "000" + TextEdit1.Text;
                else if (Strings.Len(TextEdit1.Text) == 4)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + "00" + TextEdit1.Text;
                else if (Strings.Len(TextEdit1.Text) == 5)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + "0" + TextEdit1.Text;
                else if (Strings.Len(TextEdit1.Text) == 6)
                    TextEdit1.Text = ("PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2)) + TextEdit1.Text;
            }
            else
            {
                // The first loan under this prefix starts at counter 000001.
                TextEdit1.Text = "PJ" + tahun + bln + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
            }
            // Closes the reader so the next command on the shared connection can run.
            Koneksi.sqlReader.Close();
        }
        /// <summary>
        /// Binds the borrower lookup to every row of mspeminjam: column 0 (kodepeminjam) is the
        /// value and column 1 (namapeminjam) the shown text. On a query error the message is shown
        /// and the method returns before rebinding, so the lookup keeps its previous data source.
        /// </summary>
        public void isipeminjam()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodepeminjam, namapeminjam from mspeminjam";
                using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    adapter.Fill(dt);
                }
            }
            catch (Exception errorLoad)
            {
                Interaction.MsgBox(errorLoad.ToString(), MsgBoxStyle.OkOnly);
                return;
            }

            LookUpEdit edit = LookUpEditAnggota;
            edit.Properties.DataSource = null;
            edit.Properties.DataSource = dt;
            edit.Properties.ValueMember = dt.Columns[0].ColumnName;
            edit.Properties.DisplayMember = dt.Columns[1].ColumnName;
            // Typing in the editor searches the name column.
            edit.Properties.AutoSearchColumnIndex = 1;
            // The popup is widened to fit its contents after binding.
            edit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            edit.Properties.BestFit();

            // Closes whatever shared reader an earlier step left open.
            Koneksi.sqlReader.Close();
            // Preselects the first borrower, so GetColumnValue in Button1 has a selected row even
            // when the user picks none.
            LookUpEditAnggota.ItemIndex = 0;

        }
        /// <summary>
        /// Adds the five schedule columns in the order that isitabel and datarecord fill them and
        /// Button1 reads them back: 0 date, 1 principal, 2 interest, 3 total, 4 sequence. Each call
        /// adds another set, and FPINJAMAN_Load calls it once.
        /// </summary>
        public void LISTVIEW()
        {
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Tgl JT", 80, HorizontalAlignment.Left);
            ListView1.Columns.Add("A.Pokok", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("A.Bunga", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Total", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Ke", 35, HorizontalAlignment.Center);
        }
        private void FPINJAMAN_Load(object sender, EventArgs e)
        {
            // Binds the cash account lookup, then the borrower lookup, then creates the schedule
            // columns; the loan code is not set here.
            isiakun();
            isipeminjam();
            LISTVIEW();

        }
        /// <summary>
        /// Admin fee = percent / 100 × amount; for example, percent 1 and amount 1000000 give 0.01
        /// × 1000000 = 10000.00. Non-numeric text in either box makes ToDecimal throw.
        /// </summary>
        public void hitungbiaya()
        {
            txtbiaya.Text = Conversions.ToString(Conversions.ToDecimal(txtpersenbiaya.Text) / 100 * Conversions.ToDecimal(TextBox1.Text));
        }
        /// <summary>
        /// Monthly principal = amount / months, kept at full decimal precision, so 1000000 over 12
        /// months gives 83333.33 followed by many more 3s. A duration of 0 throws
        /// DivideByZeroException.
        /// </summary>
        public void hitungpokokangsuran()
        {
            txtangsuranpokok.Text = Conversions.ToString(Conversions.ToDecimal(TextBox1.Text) / Conversions.ToDecimal(TextBox2.Text));
        }
        /// <summary>
        /// Flat interest: the monthly percent is applied to the whole amount every month, not to
        /// the remaining balance; for example, 2 % of 1000000 gives 20000.00 per month.
        /// </summary>
        public void hitungbunga()
        {
            txtbunga.Text = Conversions.ToString(Conversions.ToDecimal(TextBox3.Text) / 100 * Conversions.ToDecimal(TextBox1.Text));
        }
        /// <summary>
        /// Adds the current principal and interest boxes, so the total is right only after
        /// hitungpokokangsuran and hitungbunga have run; with the figures above it gives 83333.33…
        /// + 20000.00 = 103333.33….
        /// </summary>
        public void hitungtotal()
        {
            txttotalangsuran.Text = Conversions.ToString((Conversions.ToDecimal(txtangsuranpokok.Text) + Conversions.ToDecimal(txtbunga.Text)));
        }
        /// <summary>
        /// Appends one row for each of the TextBox2 months; every row has the same principal,
        /// interest and total text and its own 1-based sequence number. It does not clear the list,
        /// so Button3_Click clears it first.
        /// </summary>
        public void isitabel()
        {

            int i;
            var loopTo = Conversions.ToInteger(TextBox2.Text);
            for (i = 1; i <= loopTo; i++)
            {
                // Due dates start one month after the loan date. Each date adds i months to the
                // fixed start date rather than one month to the previous due date. DateAdd keeps a
                // result inside its target month, so a start on the 31st falls on the last day of
                // shorter months and goes back to the 31st in longer months.
                var tgl = DateAndTime.DateAdd(DateInterval.Month, Conversion.Val(i), DateTimePicker1.Value.Date);


                var item = new ListViewItem();
                item.Text = Strings.Format(tgl, "yyyy-MM-dd");
                item.SubItems.Add(txtangsuranpokok.Text);
                item.SubItems.Add(txtbunga.Text);
                item.SubItems.Add(txttotalangsuran.Text);
                item.SubItems.Add(Conversions.ToString(i));
                ListView1.Items.Add(item);
            }
        }
        /// <summary>
        /// Clearing first keeps repeated clicks from stacking schedules; the list is then rebuilt
        /// from whatever the amount boxes hold at that moment.
        /// </summary>
        private void Button3_Click(object sender, EventArgs e)
        {

            ListView1.Items.Clear();

            isitabel();
        }
        /// <summary>
        /// Binds LookUpEdit1 to accounts whose code starts with 11 and whose last character is not
        /// a space, with kodeakun as the value and namaakun as the shown text. On error the message
        /// is shown and binding is skipped.
        /// </summary>
        public void isiakun()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();

                Koneksi.tabel = "Select kodeakun, namaakun from msakun where left(kodeakun, 2) = '11' and right(kodeakun,1) <> ' '";
                using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    adapter.Fill(dt);
                }

            }
            catch (Exception errorLoad)
            {
                Interaction.MsgBox(errorLoad.ToString(), MsgBoxStyle.OkOnly);
                return;
            }

            LookUpEdit edit = LookUpEdit1;
            edit.Properties.DataSource = null;
            edit.Properties.DataSource = dt;
            edit.Properties.ValueMember = dt.Columns[0].ColumnName;
            edit.Properties.DisplayMember = dt.Columns[1].ColumnName;
            edit.Properties.AutoSearchColumnIndex = 1;
            edit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            edit.Properties.BestFit();

            // Closes any shared reader left open by earlier steps.
            Koneksi.sqlReader.Close();
            // Preselects the first account, whose code Button1 stores as kodeakunterima unless
            // another one is picked.
            LookUpEdit1.ItemIndex = 0;
        }

        /// <summary>
        /// Loads from mssetupakun rows of form PINJAMAN the four posting codes used by the save:
        /// KODE AKUN PLATFORM into kodeakunpiutang, BIAYA ADMIN into kodeakunadmin, ASURANSI into
        /// kodeakunasuransi and VOUCHER into kodeakunbelanja. Each loop keeps the last matching
        /// row, and a missing row leaves the field at its earlier value.
        /// </summary>
        public void isiakunpinjaman()
        {

            // Closes the reader left by the caller before the shared command is reused.
            Koneksi.sqlReader.Close();


            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // These fixed lookups take no parameters; each reader is closed before the next query
            // runs on the same connection.
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PINJAMAN' and deskripsi = 'KODE AKUN PLATFORM'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    kodeakunpiutang = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }

            Koneksi.sqlReader.Close();

            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PINJAMAN' and deskripsi = 'KODE AKUN BIAYA ADMIN'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    kodeakunadmin = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }

            Koneksi.sqlReader.Close();

            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PINJAMAN' and deskripsi = 'KODE AKUN ASURANSI'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    kodeakunasuransi = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }

            Koneksi.sqlReader.Close();

            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PINJAMAN' and deskripsi = 'KODE AKUN VOUCHER'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    kodeakunbelanja = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }
            Koneksi.sqlReader.Close();

        }

        /// <summary>
        /// Saves the loan. If no trpinjaman row has the code in TextEdit1, the header is inserted;
        /// otherwise it is updated. Both paths then delete the stored trangsuran rows for that code
        /// and insert one row per list item, so the stored schedule follows ListView1 at save time
        /// unless a row insert fails. Finally the list form is refreshed and this form closes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {

            Koneksi.bukaDB();
            // Closes any reader still open on the shared connection so the lookups below can run.
            Koneksi.sqlReader.Close();

            // The account codes must be loaded before either the insert or the update binds them.
            isiakunpinjaman();

            Koneksi.sqlCommand = new MySqlCommand("Select * from trpinjaman where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            // Read only advances the reader; the branch below is chosen by HasRows.
            Koneksi.sqlReader.Read();
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // Amounts are parsed with ToDecimal and sent as text; kodeakunkeluar takes
                    // kodeakunpiutang, and kodeakunterima takes the account picked in LookUpEdit1.
                    Koneksi.sqlCommand = new MySqlCommand("insert into trpinjaman(kodepinjaman, tanggal, kodepeminjam, jumlah, lamabulan, bunga, angsuranpokok, angsuranbunga, totalangsuran, kodeakunkeluar, tanggalpembayaran, tanggaledit, persenadm, biayaadm, kodeakunadm, asuransi, kodeakunasuransi, belanja, kodeakunbelanja, terima, kodeakunterima) values(@kodepinjaman, @tanggal, @kodepeminjam, @jumlah, @lamabulan, @bunga, @angsuranpokok, @angsuranbunga, @totalangsuran, @kodeakunkeluar, @tanggalpembayaran, @tanggaledit, @persenadm, @biayaadm, @kodeakunadm, @asuransi, @kodeakunasuransi, @belanja, @kodeakunbelanja, @terima, @kodeakunterima)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                    // The insert stores tanggal with the time of day from the picker, and
                    // tanggaledit as the current clock down to seconds.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    // Reads the kodepeminjam column of the borrower row selected in the lookup.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToString(Conversions.ToDecimal(TextBox1.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@lamabulan", Conversions.ToString(Conversions.ToDecimal(TextBox2.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bunga", Conversions.ToString(Conversions.ToDecimal(TextBox3.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranpokok", Conversions.ToString(Conversions.ToDecimal(txtangsuranpokok.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranbunga", Conversions.ToString(Conversions.ToDecimal(txtbunga.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@totalangsuran", Conversions.ToString(Conversions.ToDecimal(txttotalangsuran.Text)));
                    // A null setup code is sent as an empty string rather than as NULL.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkeluar", kodeakunpiutang ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalpembayaran", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@persenadm", Conversions.ToString(Conversions.ToDecimal(txtpersenbiaya.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biayaadm", Conversions.ToString(Conversions.ToDecimal(txtbiaya.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunadm", kodeakunadmin ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@asuransi", Conversions.ToString(Conversions.ToDecimal(txtasuransi.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunasuransi", kodeakunasuransi ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@belanja", Conversions.ToString(Conversions.ToDecimal(txtbelanja.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbelanja", kodeakunbelanja ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@terima", Conversions.ToString(Conversions.ToDecimal(txtterima.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunterima", LookUpEdit1.GetColumnValue("kodeakun").ToString());
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    // A failed header insert stops the save here: no schedule rows are written and
                    // the form stays open.
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();

                try
                {
                    // Deleting first makes the inserts below replace any schedule already stored
                    // under this code instead of adding to it.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trangsuran where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    // A failed delete is only reported; the row inserts still run.
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                }
                Koneksi.sqlReader.Close();

                // Writes one trangsuran row per list item in list order, each with status KREDIT;
                // cell 0 is stored as the due date text.
                for (int i = 0, loopTo = ListView1.Items.Count - 1; i <= loopTo; i++)
                {
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trangsuran(kodepinjaman, kodepeminjam, tanggal, tanggalangsuran, angsuranpokok, angsuranbunga, totalangsuran, status, angsuranke) " + "values(@kodepinjaman, @kodepeminjam, @tanggal, @tanggalangsuran, @angsuranpokok, @angsuranbunga, @totalangsuran, 'KREDIT', @angsuranke)", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalangsuran", ListView1.Items[i].SubItems[0].Text);
                        // Amounts are parsed back from the list text with ToDecimal, so a
                        // non-numeric value typed into a per-month box makes that row fail.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranpokok", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[1].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranbunga", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[2].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalangsuran", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[3].Text)));
                        // angsuranke is parsed as an integer, so cell 4 must hold a whole number
                        // such as those isitabel and datarecord write.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", Conversions.ToString(Conversions.ToInteger(ListView1.Items[i].SubItems[4].Text)));
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        // A failed row is reported and skipped, and the loop goes on with the next
                        // item.
                        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
            }



            // This branch runs when the lookup found the code, because sqlReader then still refers
            // to that lookup reader.
            if (Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();

                try
                {
                    // Rewrites every header column except the code itself, which is the key in the
                    // where clause.
                    Koneksi.sqlCommand = new MySqlCommand("update trpinjaman set " + "tanggal = @tanggal, " + "kodepeminjam=@kodepeminjam, " + "jumlah=@jumlah, lamabulan=@lamabulan, " + "bunga=@bunga, " + "angsuranpokok=@angsuranpokok, " + "angsuranbunga=@angsuranbunga, " + "totalangsuran=@totalangsuran, " + "kodeakunkeluar= @kodeakunkeluar, " + "tanggalpembayaran=@tanggalpembayaran, " + "tanggaledit = @tanggaledit, " + "persenadm=@persenadm, " + "biayaadm=@biayaadm, " + "kodeakunadm=@kodeakunadm, " + "asuransi=@asuransi, " + "kodeakunasuransi=@kodeakunasuransi, " + "belanja=@belanja, " + "kodeakunbelanja=@kodeakunbelanja, " + "terima=@terima, " + "kodeakunterima = @kodeakunterima " + "where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
                    // Unlike the insert, tanggal and tanggaledit are sent here as dates without
                    // time, and biayaadm is sent as the raw box text.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToString(Conversions.ToDecimal(TextBox1.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@lamabulan", Conversions.ToString(Conversions.ToDecimal(TextBox2.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bunga", Conversions.ToString(Conversions.ToDecimal(TextBox3.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranpokok", Conversions.ToString(Conversions.ToDecimal(txtangsuranpokok.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranbunga", Conversions.ToString(Conversions.ToDecimal(txtbunga.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@totalangsuran", Conversions.ToString(Conversions.ToDecimal(txttotalangsuran.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkeluar", kodeakunpiutang ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalpembayaran", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@persenadm", Conversions.ToString(Conversions.ToDecimal(txtpersenbiaya.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biayaadm", txtbiaya.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunadm", kodeakunadmin ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@asuransi", Conversions.ToString(Conversions.ToDecimal(txtasuransi.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunasuransi", kodeakunasuransi ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@belanja", Conversions.ToString(Conversions.ToDecimal(txtbelanja.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbelanja", kodeakunbelanja ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@terima", Conversions.ToString(Conversions.ToDecimal(txtterima.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunterima", LookUpEdit1.GetColumnValue("kodeakun").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);

                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    // Unlike the insert path, a failed update does not stop the save; the schedule
                    // is still replaced.
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                }
                Koneksi.sqlReader.Close();

                try
                {
                    // Same delete-then-insert replacement of the schedule as in the insert path.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trangsuran where kodepinjaman = @kodepinjaman", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                }
                Koneksi.sqlReader.Close();

                for (int i = 0, loopTo1 = ListView1.Items.Count - 1; i <= loopTo1; i++)
                {
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trangsuran(kodepinjaman, kodepeminjam, tanggal, tanggalangsuran, angsuranpokok, angsuranbunga, totalangsuran, status, angsuranke) " + "values(@kodepinjaman, @kodepeminjam, @tanggal, @tanggalangsuran, @angsuranpokok, @angsuranbunga, @totalangsuran, 'KREDIT', @angsuranke)", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", TextEdit1.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalangsuran", ListView1.Items[i].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranpokok", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[1].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranbunga", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[2].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalangsuran", Conversions.ToString(Conversions.ToDecimal(ListView1.Items[i].SubItems[3].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", Conversions.ToString(Conversions.ToInteger(ListView1.Items[i].SubItems[4].Text)));
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
            }
            // A final close covering whichever branch ran, before the list form is refreshed.
            Koneksi.sqlReader.Close();
            // Refreshes the list on the FLISTIPUTPINJAMAN instance held by My.Forms before this
            // form closes.
            TALDEDOR.My.MyProject.Forms.FLISTIPUTPINJAMAN.data_record();
            this.Close();
        }
        /// <summary>
        /// An emptied percent box is reset to 0, which raises TextChanged again; that nested call
        /// works out the fee with 0, and the outer call then works it out once more.
        /// </summary>
        private void txtpersenbiaya_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtpersenbiaya.Text, "", false) == 0)
                txtpersenbiaya.Text = Conversions.ToString(0);
            hitungbiaya();
        }
        /// <summary>
        /// Net amount paid out = amount − admin fee − insurance − shopping; for example, 1000000 −
        /// 10000.00 − 5000 − 0 = 985000.00. It reads the fee box, so hitungbiaya must have run
        /// first.
        /// </summary>
        public void hitungterima()
        {
            txtterima.Text = Conversions.ToString(((Conversions.ToDecimal(TextBox1.Text) - Conversions.ToDecimal(txtbiaya.Text)) - Conversions.ToDecimal(txtasuransi.Text)) - Conversions.ToDecimal(txtbelanja.Text));
        }
        /// <summary>
        /// Asks for confirmation and closes only on Yes; nothing is saved here.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Pinjaman?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
                this.Close();
        }

        private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
        {

        }
    }
}
