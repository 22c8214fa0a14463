/*
 * Edits or creates one double-entry journal and saves it to MySQL as a trjurnalheader row plus
 * trjurnaldetail rows. Debit lines sit in ListView1 and credit lines in ListView2, each built from
 * an account lookup, an amount box and a division lookup, and pressing Enter in an amount box
 * moves the entry into its list. Existing lines are pulled by journal code through DATARECORDD and
 * DATARECORDK, and the kodeotomatis methods can generate a fresh code instead. All database work
 * shares the static Koneksi connection, command and reader, so most methods close
 * Koneksi.sqlReader before issuing another command. Button1 writes header, details and a history
 * row in that order, then opens a print dialog and closes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using TALDEDOR.My;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated]
    public partial class FEDITJURNAL : XtraForm
    {
        /// <summary>
        /// Designer component container; Dispose releases it only on the disposing path.
        /// </summary>
        private IContainer components;

        /// <summary>
        /// Row buffer shared by DATARECORDD and DATARECORDK. Each result row overwrites slots 0 to
        /// Columns.Count-1, six for the queries here, and the same array is passed to the
        /// ListViewItem constructor for every row.
        /// </summary>
        private string[] itemcool;

        private string ID;

        /// <summary>
        /// The Load handler is attached before InitializeComponent, but it only fires when the form
        /// is shown, by which time every control below exists.
        /// </summary>
        public FEDITJURNAL()
        {
            base.Load += this.FEDITJURNAL_Load;
            this.itemcool = new string[101];
            this.InitializeComponent();
        }

        /// <summary>
        /// Standard designer disposal: the component container is released only when called from
        /// Dispose(), never from the finalizer path, and the base form is disposed last either way.
        /// </summary>
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the layout: a title panel docked top, Panel5 with code, date, journal, type,
        /// subject and remarks docked below it, and a 2x3 TableLayoutPanel filling the rest, whose
        /// left column holds the debit entry row, ListView1 and the debit total and whose right
        /// column holds the credit counterparts. Panel4 with SIMPAN and KELUAR is docked bottom.
        /// TableLayoutPanel1 is added to Controls first so, as the Fill control, it gets only the
        /// space the docked panels leave.
        /// </summary>
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(FEDITJURNAL));
            this.BarButtonItem1 = new BarButtonItem();
            this.ComboBox2 = new ComboBox();
            this.Label16 = new Label();
            this.Label17 = new Label();
            this.txtkredit = new KotakAngka();
            this.LookUpEdit2 = new LookUpEdit();
            this.BarButtonItem14 = new BarButtonItem();
            this.BarButtonItem13 = new BarButtonItem();
            this.BarButtonItem12 = new BarButtonItem();
            this.Label15 = new Label();
            this.BarButtonItem15 = new BarButtonItem();
            this.BarButtonItem11 = new BarButtonItem();
            this.Label13 = new Label();
            this.Button2 = new Button();
            this.BarStaticItem2 = new BarStaticItem();
            this.Panel4 = new Panel();
            this.Button1 = new Button();
            this.Label11 = new Label();
            this.txtjumlahkredit = new TextBox();
            this.CBOBULAN = new BarEditItem();
            this.RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.BarStaticItem1 = new BarStaticItem();
            this.txtketerangan = new TextBox();
            this.Label9 = new Label();
            this.ComboBox1 = new ComboBox();
            this.Label7 = new Label();
            this.Label6 = new Label();
            this.Label5 = new Label();
            this.Label4 = new Label();
            this.Label3 = new Label();
            this.DateTimePicker1 = new DateTimePicker();
            this.txtkodejurnal = new TextBox();
            this.Label2 = new Label();
            this.ListView2 = new ListView();
            this.ListView1 = new ListView();
            this.Panel1 = new Panel();
            this.Label1 = new Label();
            this.BarButtonItem10 = new BarButtonItem();
            this.BarDockControl6 = new BarDockControl();
            this.BarEditItem1 = new BarEditItem();
            this.RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.TXTTAHUN = new BarEditItem();
            this.RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.BarDockControl7 = new BarDockControl();
            this.BarDockControl3 = new BarDockControl();
            this.Label19 = new Label();
            this.CBODIVISI2 = new LookUpEdit();
            this.Panel5 = new Panel();
            this.ComboBox3 = new ComboBox();
            this.Label20 = new Label();
            this.Label8 = new Label();
            this.TableLayoutPanel1 = new TableLayoutPanel();
            this.Panel6 = new Panel();
            this.Label10 = new Label();
            this.txtjumlahdebet = new TextBox();
            this.Panel7 = new Panel();
            this.Panel8 = new Panel();
            this.Panel9 = new Panel();
            this.Panel10 = new Panel();
            this.Panel11 = new Panel();
            this.Label12 = new Label();
            this.Label14 = new Label();
            this.LookUpEdit1 = new LookUpEdit();
            this.CBODIVISI1 = new LookUpEdit();
            this.txtdebet = new KotakAngka();
            this.Label18 = new Label();
            ((ISupportInitialize)this.LookUpEdit2.Properties).BeginInit();
            this.Panel4.SuspendLayout();
            ((ISupportInitialize)this.RepositoryItemComboBox2).BeginInit();
            this.Panel1.SuspendLayout();
            ((ISupportInitialize)this.RepositoryItemComboBox1).BeginInit();
            ((ISupportInitialize)this.RepositoryItemTextEdit1).BeginInit();
            ((ISupportInitialize)this.CBODIVISI2.Properties).BeginInit();
            this.Panel5.SuspendLayout();
            this.TableLayoutPanel1.SuspendLayout();
            this.Panel6.SuspendLayout();
            this.Panel7.SuspendLayout();
            this.Panel8.SuspendLayout();
            this.Panel9.SuspendLayout();
            this.Panel10.SuspendLayout();
            this.Panel11.SuspendLayout();
            ((ISupportInitialize)this.LookUpEdit1.Properties).BeginInit();
            ((ISupportInitialize)this.CBODIVISI1.Properties).BeginInit();
            base.SuspendLayout();
            // BarButtonItem1
            this.BarButtonItem1.Caption = "EXCEL";
            this.BarButtonItem1.Id = 3;
            this.BarButtonItem1.Name = "BarButtonItem1";
            // ComboBox2
            this.ComboBox2.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            this.ComboBox2.AutoCompleteSource = AutoCompleteSource.ListItems;
            this.ComboBox2.FormattingEnabled = true;
            this.ComboBox2.Items.AddRange(new object[] { "JURNAL UMUM", "KAS KELUAR", "KAS MASUK" });
            this.ComboBox2.Location = new Point(120, 49);
            this.ComboBox2.Margin = new Padding(2, 3, 2, 3);
            this.ComboBox2.Name = "ComboBox2";
            this.ComboBox2.Size = new Size(198, 24);
            this.ComboBox2.TabIndex = 64;
            this.ComboBox2.SelectedIndexChanged += new EventHandler(this.ComboBox2_SelectedIndexChanged);
            // Label16
            this.Label16.AutoSize = true;
            this.Label16.Location = new Point(103, 54);
            this.Label16.Margin = new Padding(2, 0, 2, 0);
            this.Label16.Name = "Label16";
            this.Label16.Size = new Size(13, 17);
            this.Label16.TabIndex = 63;
            this.Label16.Text = ":";
            // Label17
            this.Label17.AutoSize = true;
            this.Label17.Location = new Point(11, 51);
            this.Label17.Margin = new Padding(2, 0, 2, 0);
            this.Label17.Name = "Label17";
            this.Label17.Size = new Size(56, 17);
            this.Label17.TabIndex = 62;
            this.Label17.Text = "JURNAL";
            // txtkredit
            this.txtkredit.Location = new Point(305, 34);
            this.txtkredit.Margin = new Padding(2, 3, 2, 3);
            this.txtkredit.Name = "txtkredit";
            this.txtkredit.Size = new Size(113, 23);
            this.txtkredit.TabIndex = 61;
            this.txtkredit.Text = "0";
            this.txtkredit.TextAlign = HorizontalAlignment.Right;
            this.txtkredit.TextChanged += new EventHandler(this.txtkredit_TextChanged);
            this.txtkredit.KeyPress += new KeyPressEventHandler(this.txtkredit_KeyPress);
            // LookUpEdit2
            this.LookUpEdit2.Location = new Point(20, 35);
            this.LookUpEdit2.Margin = new Padding(2, 3, 2, 3);
            this.LookUpEdit2.Name = "LookUpEdit2";
            this.LookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.LookUpEdit2.Size = new Size(277, 22);
            this.LookUpEdit2.TabIndex = 59;
            // BarButtonItem14
            this.BarButtonItem14.Caption = "HAPUS";
            this.BarButtonItem14.Id = 2;
            this.BarButtonItem14.Name = "BarButtonItem14";
            // BarButtonItem13
            this.BarButtonItem13.Caption = "EDIT";
            this.BarButtonItem13.Id = 1;
            this.BarButtonItem13.Name = "BarButtonItem13";
            // BarButtonItem12
            this.BarButtonItem12.Caption = "TAMBAH";
            this.BarButtonItem12.Id = 0;
            this.BarButtonItem12.Name = "BarButtonItem12";
            // Label15
            this.Label15.AutoSize = true;
            this.Label15.Location = new Point(302, 17);
            this.Label15.Margin = new Padding(2, 0, 2, 0);
            this.Label15.Name = "Label15";
            this.Label15.Size = new Size(55, 17);
            this.Label15.TabIndex = 57;
            this.Label15.Text = "KREDIT";
            // BarButtonItem15
            this.BarButtonItem15.Caption = "KELUAR";
            this.BarButtonItem15.Id = 4;
            this.BarButtonItem15.Name = "BarButtonItem15";
            // BarButtonItem11
            this.BarButtonItem11.Caption = "TAMBAH";
            this.BarButtonItem11.Id = 0;
            this.BarButtonItem11.Name = "BarButtonItem11";
            // Label13
            this.Label13.AutoSize = true;
            this.Label13.Location = new Point(17, 17);
            this.Label13.Margin = new Padding(2, 0, 2, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new Size(93, 17);
            this.Label13.TabIndex = 55;
            this.Label13.Text = "AKUN KREDIT";
            // Button2
            this.Button2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.Button2.Location = new Point(1235, 18);
            this.Button2.Margin = new Padding(2, 3, 2, 3);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(101, 45);
            this.Button2.TabIndex = 52;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Click += new EventHandler(this.Button2_Click);
            // BarStaticItem2
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
            // Panel4
            this.Panel4.BackColor = Color.FromArgb(255, 192, 192);
            this.Panel4.Controls.Add(this.Button2);
            this.Panel4.Controls.Add(this.Button1);
            this.Panel4.Dock = DockStyle.Bottom;
            this.Panel4.Location = new Point(0, 646);
            this.Panel4.Margin = new Padding(2, 3, 2, 3);
            this.Panel4.Name = "Panel4";
            this.Panel4.Size = new Size(1358, 75);
            this.Panel4.TabIndex = 53;
            // Button1
            this.Button1.Location = new Point(6, 18);
            this.Button1.Margin = new Padding(2, 3, 2, 3);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(101, 45);
            this.Button1.TabIndex = 51;
            this.Button1.Text = "SIMPAN";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new EventHandler(this.Button1_Click);
            // Label11
            this.Label11.AutoSize = true;
            this.Label11.Location = new Point(2, 15);
            this.Label11.Margin = new Padding(2, 0, 2, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new Size(108, 17);
            this.Label11.TabIndex = 22;
            this.Label11.Text = "JUMLAH KREDIT";
            // txtjumlahkredit
            this.txtjumlahkredit.Location = new Point(129, 12);
            this.txtjumlahkredit.Margin = new Padding(2, 3, 2, 3);
            this.txtjumlahkredit.Name = "txtjumlahkredit";
            this.txtjumlahkredit.Size = new Size(144, 23);
            this.txtjumlahkredit.TabIndex = 20;
            this.txtjumlahkredit.Text = "0";
            this.txtjumlahkredit.TextAlign = HorizontalAlignment.Right;
            this.txtjumlahkredit.TextChanged += new EventHandler(this.txtjumlahkredit_TextChanged);
            // CBOBULAN
            this.CBOBULAN.Caption = "BarEditItem3";
            this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
            this.CBOBULAN.Id = 9;
            this.CBOBULAN.Name = "CBOBULAN";
            // RepositoryItemComboBox2
            this.RepositoryItemComboBox2.AutoHeight = false;
            this.RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // BarStaticItem1
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            // txtketerangan
            this.txtketerangan.Location = new Point(687, 67);
            this.txtketerangan.Margin = new Padding(2, 3, 2, 3);
            this.txtketerangan.Multiline = true;
            this.txtketerangan.Name = "txtketerangan";
            this.txtketerangan.Size = new Size(674, 74);
            this.txtketerangan.TabIndex = 50;
            // Label9
            this.Label9.AutoSize = true;
            this.Label9.Location = new Point(684, 49);
            this.Label9.Margin = new Padding(2, 0, 2, 0);
            this.Label9.Name = "Label9";
            this.Label9.Size = new Size(92, 17);
            this.Label9.TabIndex = 48;
            this.Label9.Text = "KETERANGAN";
            // ComboBox1
            this.ComboBox1.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            this.ComboBox1.AutoCompleteSource = AutoCompleteSource.ListItems;
            this.ComboBox1.FormattingEnabled = true;
            this.ComboBox1.Location = new Point(119, 121);
            this.ComboBox1.Margin = new Padding(2, 3, 2, 3);
            this.ComboBox1.Name = "ComboBox1";
            this.ComboBox1.Size = new Size(199, 24);
            this.ComboBox1.TabIndex = 47;
            // Label7
            this.Label7.AutoSize = true;
            this.Label7.Location = new Point(103, 126);
            this.Label7.Margin = new Padding(2, 0, 2, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new Size(13, 17);
            this.Label7.TabIndex = 46;
            this.Label7.Text = ":";
            // Label6
            this.Label6.AutoSize = true;
            this.Label6.Location = new Point(775, 16);
            this.Label6.Margin = new Padding(2, 0, 2, 0);
            this.Label6.Name = "Label6";
            this.Label6.Size = new Size(13, 17);
            this.Label6.TabIndex = 45;
            this.Label6.Text = ":";
            // Label5
            this.Label5.AutoSize = true;
            this.Label5.Location = new Point(103, 15);
            this.Label5.Margin = new Padding(2, 0, 2, 0);
            this.Label5.Name = "Label5";
            this.Label5.Size = new Size(13, 17);
            this.Label5.TabIndex = 44;
            this.Label5.Text = ":";
            // Label4
            this.Label4.AutoSize = true;
            this.Label4.Location = new Point(12, 126);
            this.Label4.Margin = new Padding(2, 0, 2, 0);
            this.Label4.Name = "Label4";
            this.Label4.Size = new Size(55, 17);
            this.Label4.TabIndex = 43;
            this.Label4.Text = "SUBJEK";
            // Label3
            this.Label3.AutoSize = true;
            this.Label3.Location = new Point(684, 16);
            this.Label3.Margin = new Padding(2, 0, 2, 0);
            this.Label3.Name = "Label3";
            this.Label3.Size = new Size(66, 17);
            this.Label3.TabIndex = 42;
            this.Label3.Text = "TANGGAL";
            // DateTimePicker1
            this.DateTimePicker1.Format = DateTimePickerFormat.Short;
            this.DateTimePicker1.Location = new Point(792, 10);
            this.DateTimePicker1.Margin = new Padding(2, 3, 2, 3);
            this.DateTimePicker1.Name = "DateTimePicker1";
            this.DateTimePicker1.Size = new Size(160, 23);
            this.DateTimePicker1.TabIndex = 41;
            this.DateTimePicker1.Leave += new EventHandler(this.DateTimePicker1_Leave);
            // txtkodejurnal
            this.txtkodejurnal.Location = new Point(119, 13);
            this.txtkodejurnal.Margin = new Padding(2, 3, 2, 3);
            this.txtkodejurnal.Name = "txtkodejurnal";
            this.txtkodejurnal.Size = new Size(199, 23);
            this.txtkodejurnal.TabIndex = 40;
            this.txtkodejurnal.TextChanged += new EventHandler(this.txtkodejurnal_TextChanged);
            // Label2
            this.Label2.AutoSize = true;
            this.Label2.Location = new Point(11, 13);
            this.Label2.Margin = new Padding(2, 0, 2, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new Size(96, 17);
            this.Label2.TabIndex = 39;
            this.Label2.Text = "KODE JURNAL";
            // ListView2
            this.ListView2.BackColor = Color.FromArgb(224, 224, 224);
            this.ListView2.Dock = DockStyle.Fill;
            this.ListView2.FullRowSelect = true;
            this.ListView2.Location = new Point(0, 0);
            this.ListView2.Margin = new Padding(2, 3, 2, 3);
            this.ListView2.Name = "ListView2";
            this.ListView2.Size = new Size(673, 319);
            this.ListView2.TabIndex = 28;
            this.ListView2.UseCompatibleStateImageBehavior = false;
            this.ListView2.SelectedIndexChanged += new EventHandler(this.ListView2_SelectedIndexChanged);
            this.ListView2.DoubleClick += new EventHandler(this.ListView2_DoubleClick);
            // ListView1
            this.ListView1.BackColor = Color.FromArgb(224, 224, 224);
            this.ListView1.Dock = DockStyle.Fill;
            this.ListView1.FullRowSelect = true;
            this.ListView1.Location = new Point(0, 0);
            this.ListView1.Margin = new Padding(2, 3, 2, 3);
            this.ListView1.Name = "ListView1";
            this.ListView1.Size = new Size(673, 319);
            this.ListView1.TabIndex = 27;
            this.ListView1.UseCompatibleStateImageBehavior = false;
            this.ListView1.SelectedIndexChanged += new EventHandler(this.ListView1_SelectedIndexChanged);
            this.ListView1.DoubleClick += new EventHandler(this.ListView1_DoubleClick);
            // Panel1
            this.Panel1.BackColor = Color.FromArgb(255, 192, 192);
            this.Panel1.Controls.Add(this.Label1);
            this.Panel1.Dock = DockStyle.Top;
            this.Panel1.Location = new Point(0, 0);
            this.Panel1.Margin = new Padding(2, 3, 2, 3);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new Size(1358, 40);
            this.Panel1.TabIndex = 36;
            // Label1
            this.Label1.AutoSize = true;
            this.Label1.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
            this.Label1.Location = new Point(9, 8);
            this.Label1.Margin = new Padding(2, 0, 2, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(90, 24);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "JURNAL";
            // BarButtonItem10
            this.BarButtonItem10.Caption = "TAMBAH";
            this.BarButtonItem10.Id = 0;
            this.BarButtonItem10.Name = "BarButtonItem10";
            // BarDockControl6
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = DockStyle.Right;
            this.BarDockControl6.Location = new Point(1358, 0);
            this.BarDockControl6.Manager = null;
            this.BarDockControl6.Margin = new Padding(2);
            this.BarDockControl6.Size = new Size(0, 721);
            // BarEditItem1
            this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
            this.BarEditItem1.Id = 6;
            this.BarEditItem1.Name = "BarEditItem1";
            // RepositoryItemComboBox1
            this.RepositoryItemComboBox1.AutoHeight = false;
            this.RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // TXTTAHUN
            this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
            this.TXTTAHUN.Id = 8;
            this.TXTTAHUN.Name = "TXTTAHUN";
            // RepositoryItemTextEdit1
            this.RepositoryItemTextEdit1.AutoHeight = false;
            this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // BarDockControl7
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = DockStyle.Right;
            this.BarDockControl7.Location = new Point(1358, 0);
            this.BarDockControl7.Manager = null;
            this.BarDockControl7.Margin = new Padding(2);
            this.BarDockControl7.Size = new Size(0, 721);
            // BarDockControl3
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = DockStyle.Right;
            this.BarDockControl3.Location = new Point(1358, 0);
            this.BarDockControl3.Manager = null;
            this.BarDockControl3.Margin = new Padding(2, 3, 2, 3);
            this.BarDockControl3.Size = new Size(0, 721);
            // Label19
            this.Label19.AutoSize = true;
            this.Label19.Location = new Point(422, 17);
            this.Label19.Margin = new Padding(2, 0, 2, 0);
            this.Label19.Name = "Label19";
            this.Label19.Size = new Size(46, 17);
            this.Label19.TabIndex = 69;
            this.Label19.Text = "DIVISI";
            // CBODIVISI2
            this.CBODIVISI2.Location = new Point(425, 34);
            this.CBODIVISI2.Margin = new Padding(2, 3, 2, 3);
            this.CBODIVISI2.Name = "CBODIVISI2";
            this.CBODIVISI2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.CBODIVISI2.Size = new Size(176, 22);
            this.CBODIVISI2.TabIndex = 71;
            // Panel5
            this.Panel5.Controls.Add(this.ComboBox3);
            this.Panel5.Controls.Add(this.Label20);
            this.Panel5.Controls.Add(this.Label8);
            this.Panel5.Controls.Add(this.Label2);
            this.Panel5.Controls.Add(this.txtkodejurnal);
            this.Panel5.Controls.Add(this.DateTimePicker1);
            this.Panel5.Controls.Add(this.Label3);
            this.Panel5.Controls.Add(this.Label4);
            this.Panel5.Controls.Add(this.ComboBox2);
            this.Panel5.Controls.Add(this.Label5);
            this.Panel5.Controls.Add(this.Label16);
            this.Panel5.Controls.Add(this.Label6);
            this.Panel5.Controls.Add(this.Label17);
            this.Panel5.Controls.Add(this.Label7);
            this.Panel5.Controls.Add(this.ComboBox1);
            this.Panel5.Controls.Add(this.Label9);
            this.Panel5.Controls.Add(this.txtketerangan);
            this.Panel5.Dock = DockStyle.Top;
            this.Panel5.Location = new Point(0, 40);
            this.Panel5.Name = "Panel5";
            this.Panel5.Size = new Size(1358, 152);
            this.Panel5.TabIndex = 75;
            // ComboBox3
            this.ComboBox3.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            this.ComboBox3.AutoCompleteSource = AutoCompleteSource.ListItems;
            this.ComboBox3.FormattingEnabled = true;
            this.ComboBox3.Items.AddRange(new object[] { "JURNAL UMUM", "KAS KELUAR", "KAS MASUK" });
            this.ComboBox3.Location = new Point(120, 85);
            this.ComboBox3.Margin = new Padding(2, 3, 2, 3);
            this.ComboBox3.Name = "ComboBox3";
            this.ComboBox3.Size = new Size(198, 24);
            this.ComboBox3.TabIndex = 67;
            this.ComboBox3.SelectedIndexChanged += new EventHandler(this.ComboBox3_SelectedIndexChanged);
            // Label20
            this.Label20.AutoSize = true;
            this.Label20.Location = new Point(103, 88);
            this.Label20.Margin = new Padding(2, 0, 2, 0);
            this.Label20.Name = "Label20";
            this.Label20.Size = new Size(13, 17);
            this.Label20.TabIndex = 66;
            this.Label20.Text = ":";
            // Label8
            this.Label8.AutoSize = true;
            this.Label8.Location = new Point(13, 88);
            this.Label8.Name = "Label8";
            this.Label8.Size = new Size(33, 17);
            this.Label8.TabIndex = 65;
            this.Label8.Text = "Tipe";
            // TableLayoutPanel1
            this.TableLayoutPanel1.ColumnCount = 2;
            this.TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 50f));
            this.TableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 50f));
            this.TableLayoutPanel1.Controls.Add(this.Panel6, 0, 2);
            this.TableLayoutPanel1.Controls.Add(this.Panel7, 1, 2);
            this.TableLayoutPanel1.Controls.Add(this.Panel8, 1, 1);
            this.TableLayoutPanel1.Controls.Add(this.Panel9, 0, 1);
            this.TableLayoutPanel1.Controls.Add(this.Panel10, 1, 0);
            this.TableLayoutPanel1.Controls.Add(this.Panel11, 0, 0);
            this.TableLayoutPanel1.Dock = DockStyle.Fill;
            this.TableLayoutPanel1.Location = new Point(0, 192);
            this.TableLayoutPanel1.Name = "TableLayoutPanel1";
            this.TableLayoutPanel1.RowCount = 3;
            this.TableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Absolute, 72f));
            this.TableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 100f));
            this.TableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Absolute, 57f));
            this.TableLayoutPanel1.Size = new Size(1358, 454);
            this.TableLayoutPanel1.TabIndex = 76;
            // Panel6
            this.Panel6.BackColor = SystemColors.ActiveCaption;
            this.Panel6.Controls.Add(this.Label10);
            this.Panel6.Controls.Add(this.txtjumlahdebet);
            this.Panel6.Dock = DockStyle.Fill;
            this.Panel6.Location = new Point(3, 400);
            this.Panel6.Name = "Panel6";
            this.Panel6.Size = new Size(673, 51);
            this.Panel6.TabIndex = 0;
            // Label10
            this.Label10.AutoSize = true;
            this.Label10.Location = new Point(6, 15);
            this.Label10.Margin = new Padding(2, 0, 2, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new Size(103, 17);
            this.Label10.TabIndex = 21;
            this.Label10.Text = "JUMLAH DEBET";
            // txtjumlahdebet
            this.txtjumlahdebet.Location = new Point(128, 12);
            this.txtjumlahdebet.Margin = new Padding(2, 3, 2, 3);
            this.txtjumlahdebet.Name = "txtjumlahdebet";
            this.txtjumlahdebet.Size = new Size(144, 23);
            this.txtjumlahdebet.TabIndex = 19;
            this.txtjumlahdebet.Text = "0";
            this.txtjumlahdebet.TextAlign = HorizontalAlignment.Right;
            this.txtjumlahdebet.TextChanged += new EventHandler(this.txtjumlahdebet_TextChanged);
            // Panel7
            this.Panel7.BackColor = SystemColors.ActiveCaption;
            this.Panel7.Controls.Add(this.Label11);
            this.Panel7.Controls.Add(this.txtjumlahkredit);
            this.Panel7.Dock = DockStyle.Fill;
            this.Panel7.Location = new Point(682, 400);
            this.Panel7.Name = "Panel7";
            this.Panel7.Size = new Size(673, 51);
            this.Panel7.TabIndex = 1;
            // Panel8
            this.Panel8.Controls.Add(this.ListView2);
            this.Panel8.Dock = DockStyle.Fill;
            this.Panel8.Location = new Point(682, 75);
            this.Panel8.Name = "Panel8";
            this.Panel8.Size = new Size(673, 319);
            this.Panel8.TabIndex = 2;
            // Panel9
            this.Panel9.Controls.Add(this.ListView1);
            this.Panel9.Dock = DockStyle.Fill;
            this.Panel9.Location = new Point(3, 75);
            this.Panel9.Name = "Panel9";
            this.Panel9.Size = new Size(673, 319);
            this.Panel9.TabIndex = 3;
            // Panel10
            this.Panel10.Controls.Add(this.Label13);
            this.Panel10.Controls.Add(this.Label15);
            this.Panel10.Controls.Add(this.CBODIVISI2);
            this.Panel10.Controls.Add(this.LookUpEdit2);
            this.Panel10.Controls.Add(this.Label19);
            this.Panel10.Controls.Add(this.txtkredit);
            this.Panel10.Dock = DockStyle.Fill;
            this.Panel10.Location = new Point(682, 3);
            this.Panel10.Name = "Panel10";
            this.Panel10.Size = new Size(673, 66);
            this.Panel10.TabIndex = 4;
            // Panel11
            this.Panel11.Controls.Add(this.Label12);
            this.Panel11.Controls.Add(this.Label14);
            this.Panel11.Controls.Add(this.LookUpEdit1);
            this.Panel11.Controls.Add(this.CBODIVISI1);
            this.Panel11.Controls.Add(this.txtdebet);
            this.Panel11.Controls.Add(this.Label18);
            this.Panel11.Dock = DockStyle.Fill;
            this.Panel11.Location = new Point(3, 3);
            this.Panel11.Name = "Panel11";
            this.Panel11.Size = new Size(673, 66);
            this.Panel11.TabIndex = 5;
            // Label12
            this.Label12.AutoSize = true;
            this.Label12.Location = new Point(9, 17);
            this.Label12.Margin = new Padding(2, 0, 2, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new Size(88, 17);
            this.Label12.TabIndex = 54;
            this.Label12.Text = "AKUN DEBET";
            // Label14
            this.Label14.AutoSize = true;
            this.Label14.Location = new Point(291, 17);
            this.Label14.Margin = new Padding(2, 0, 2, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new Size(50, 17);
            this.Label14.TabIndex = 56;
            this.Label14.Text = "DEBET";
            // LookUpEdit1
            this.LookUpEdit1.Location = new Point(13, 35);
            this.LookUpEdit1.Margin = new Padding(2, 3, 2, 3);
            this.LookUpEdit1.Name = "LookUpEdit1";
            this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.LookUpEdit1.Size = new Size(277, 22);
            this.LookUpEdit1.TabIndex = 58;
            // CBODIVISI1
            this.CBODIVISI1.Location = new Point(424, 34);
            this.CBODIVISI1.Margin = new Padding(2, 3, 2, 3);
            this.CBODIVISI1.Name = "CBODIVISI1";
            this.CBODIVISI1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.CBODIVISI1.Size = new Size(190, 22);
            this.CBODIVISI1.TabIndex = 70;
            // txtdebet
            this.txtdebet.Location = new Point(294, 34);
            this.txtdebet.Margin = new Padding(2, 3, 2, 3);
            this.txtdebet.Name = "txtdebet";
            this.txtdebet.Size = new Size(126, 23);
            this.txtdebet.TabIndex = 60;
            this.txtdebet.Text = "0";
            this.txtdebet.TextAlign = HorizontalAlignment.Right;
            this.txtdebet.TextChanged += new EventHandler(this.txtdebet_TextChanged);
            this.txtdebet.KeyPress += new KeyPressEventHandler(this.txtdebet_KeyPress);
            // Label18
            this.Label18.AutoSize = true;
            this.Label18.Location = new Point(424, 17);
            this.Label18.Margin = new Padding(2, 0, 2, 0);
            this.Label18.Name = "Label18";
            this.Label18.Size = new Size(46, 17);
            this.Label18.TabIndex = 68;
            this.Label18.Text = "DIVISI";
            // FEDITJURNAL
            base.AutoScaleDimensions = new SizeF(7f, 16f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(1358, 721);
            base.Controls.Add(this.TableLayoutPanel1);
            base.Controls.Add(this.Panel5);
            base.Controls.Add(this.Panel4);
            base.Controls.Add(this.Panel1);
            base.Controls.Add(this.BarDockControl6);
            base.Controls.Add(this.BarDockControl7);
            base.Controls.Add(this.BarDockControl3);
            base.Icon = (Icon)resources.GetObject("$this.Icon");
            base.Margin = new Padding(2, 3, 2, 3);
            base.Name = "FEDITJURNAL";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "EDIT JURNAL";
            ((ISupportInitialize)this.LookUpEdit2.Properties).EndInit();
            this.Panel4.ResumeLayout(false);
            ((ISupportInitialize)this.RepositoryItemComboBox2).EndInit();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            ((ISupportInitialize)this.RepositoryItemComboBox1).EndInit();
            ((ISupportInitialize)this.RepositoryItemTextEdit1).EndInit();
            ((ISupportInitialize)this.CBODIVISI2.Properties).EndInit();
            this.Panel5.ResumeLayout(false);
            this.Panel5.PerformLayout();
            this.TableLayoutPanel1.ResumeLayout(false);
            this.Panel6.ResumeLayout(false);
            this.Panel6.PerformLayout();
            this.Panel7.ResumeLayout(false);
            this.Panel7.PerformLayout();
            this.Panel8.ResumeLayout(false);
            this.Panel9.ResumeLayout(false);
            this.Panel10.ResumeLayout(false);
            this.Panel10.PerformLayout();
            this.Panel11.ResumeLayout(false);
            this.Panel11.PerformLayout();
            ((ISupportInitialize)this.LookUpEdit1.Properties).EndInit();
            ((ISupportInitialize)this.CBODIVISI1.Properties).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        internal BarButtonItem BarButtonItem1;
        internal ComboBox ComboBox2;
        internal Label Label16;
        internal Label Label17;
        /// <summary>
        /// Declared as TextBox yet created as KotakAngka in InitializeComponent, so KotakAngka must
        /// derive from TextBox; code here uses only TextBox members on it. The same holds for
        /// txtdebet.
        /// </summary>
        internal TextBox txtkredit;
        internal LookUpEdit LookUpEdit2;
        internal BarButtonItem BarButtonItem14;
        internal BarButtonItem BarButtonItem13;
        internal BarButtonItem BarButtonItem12;
        internal Label Label15;
        internal BarButtonItem BarButtonItem15;
        internal BarButtonItem BarButtonItem11;
        internal Label Label13;
        internal Button Button2;
        internal BarStaticItem BarStaticItem2;
        internal Panel Panel4;
        internal Label Label11;
        internal TextBox txtjumlahkredit;
        internal BarEditItem CBOBULAN;
        internal DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2;
        internal BarStaticItem BarStaticItem1;
        internal TextBox txtketerangan;
        internal Button Button1;
        internal Label Label9;
        internal ComboBox ComboBox1;
        internal Label Label7;
        internal Label Label6;
        internal Label Label5;
        internal Label Label4;
        internal Label Label3;
        internal DateTimePicker DateTimePicker1;
        internal TextBox txtkodejurnal;
        internal Label Label2;
        internal ListView ListView2;
        internal ListView ListView1;
        internal Panel Panel1;
        internal Label Label1;
        internal BarButtonItem BarButtonItem10;
        internal BarDockControl BarDockControl6;
        internal BarEditItem BarEditItem1;
        internal DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1;
        internal BarEditItem TXTTAHUN;
        internal DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1;
        internal BarDockControl BarDockControl7;
        internal BarDockControl BarDockControl3;
        internal Label Label19;
        internal LookUpEdit CBODIVISI2;
        internal Panel Panel5;
        internal TableLayoutPanel TableLayoutPanel1;
        internal Panel Panel6;
        internal Label Label10;
        internal TextBox txtjumlahdebet;
        internal Panel Panel7;
        internal Panel Panel8;
        internal Panel Panel9;
        internal Panel Panel10;
        internal Panel Panel11;
        internal Label Label12;
        internal Label Label14;
        internal LookUpEdit LookUpEdit1;
        internal LookUpEdit CBODIVISI1;
        internal TextBox txtdebet;
        internal Label Label18;
        internal ComboBox ComboBox3;
        internal Label Label20;
        internal Label Label8;

        /// <summary>
        /// Reloads the debit list for the journal in txtkodejurnal, replacing whatever ListView1
        /// held, then recomputes the debit total.
        /// </summary>
        public void DATARECORDD()
        {
            try
            {
                // Rows with K = 0 are debit lines. MySQL FORMAT(D,0) returns the amount rounded
                // and grouped as text, for example 1500000 becomes "1,500,000", so the list shows
                // formatted strings, not numbers. Column order matches the columns list_view
                // creates: code, name, amount, division code, division name, ID.
                Koneksi.sqlCommand = new MySqlCommand("select kodeakun, namaakun, format(D,0), kodedivisi, namadivisi, ID from vwdetailjurnal where K = 0 and kodejurnal = @kodejurnal", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                // The probe reader is closed before Fill because a MySqlConnection allows only one
                // open reader; Fill re-runs the same command through the adapter.
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdetailjurnal");
                this.ListView1.Items.Clear();
                // Upper bound is Count-1, so an empty result leaves the list cleared and the loop
                // never runs.
                int num = Koneksi.ds.Tables[0].Rows.Count - 1;
                int num2 = 0;
                while (num2 <= num)
                {
                    int num3 = Koneksi.ds.Tables[0].Columns.Count - 1;
                    int num4 = 0;
                    while (num4 <= num3)
                    {
                        this.itemcool[num4] = Koneksi.ds.Tables[0].Rows[num2][num4].ToString();
                        num4 = checked(num4 + 1);
                    }
                    ListViewItem listViewItem = new ListViewItem(this.itemcool);
                    this.ListView1.Items.Add(listViewItem);
                    num2 = checked(num2 + 1);
                }
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                // Any failure is shown as a message box and swallowed, so execution still reaches
                // the total recalculation below.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            // Runs on success or failure, against whatever rows ListView1 holds at that point.
            this.HITUNGTOTALD();
        }

        /// <summary>
        /// Credit-side twin of DATARECORDD: fills ListView2 and then calls HITUNGTOTALK.
        /// </summary>
        public void DATARECORDK()
        {
            try
            {
                // Rows with D = 0 are credit lines, with K formatted the same way as the debit
                // amounts.
                Koneksi.sqlCommand = new MySqlCommand("select kodeakun, namaakun, format(K,0), kodedivisi, namadivisi, ID from vwdetailjurnal where D = 0 and kodejurnal = @kodejurnal", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdetailjurnal");
                this.ListView2.Items.Clear();
                int num = Koneksi.ds.Tables[0].Rows.Count - 1;
                int num2 = 0;
                while (num2 <= num)
                {
                    int num3 = Koneksi.ds.Tables[0].Columns.Count - 1;
                    int num4 = 0;
                    while (num4 <= num3)
                    {
                        this.itemcool[num4] = Koneksi.ds.Tables[0].Rows[num2][num4].ToString();
                        num4 = checked(num4 + 1);
                    }
                    ListViewItem listViewItem = new ListViewItem(this.itemcool);
                    this.ListView2.Items.Add(listViewItem);
                    num2 = checked(num2 + 1);
                }
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            this.HITUNGTOTALK();
        }

        /// <summary>
        /// Writes the next free journal code with the JU prefix into txtkodejurnal. The code is
        /// prefix letters, two-digit year, two-digit month, the last two characters of
        /// Form1.divisi.Caption, then a six-digit sequence, all taken from the current clock.
        /// </summary>
        public void kodeotomatisJU()
        {
            string bulan = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            // The shared command object is reused, so its connection, type and old parameters are
            // reset before the new query.
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // left(kodejurnal, 8) matches the eight-character prefix, and ordering by the
            // six-character suffix ascending puts the highest sequence last.
            Koneksi.sqlCommand.CommandText = "Select * from trjurnalheader where left(kodejurnal, 8)= @prefix order by right(kodejurnal, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "JU" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                // Each row overwrites the text box, so after the loop it holds the last, that is
                // highest, code in this prefix.
                while (Koneksi.sqlReader.Read())
                {
                    this.txtkodejurnal.Text = Conversions.ToString(Koneksi.sqlReader["kodejurnal"]);
                }
                // Only the numeric suffix survives here: a last code ending in 000041 gives Val
                // 41, plus one is 42, and the text becomes "42".
                this.txtkodejurnal.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkodejurnal.Text, 6)) + 1.0);
                // Pads the incremented number back to six digits by its length: "42" has length 2,
                // gets "0000" and ends as prefix + "000042".
                if (Strings.Len(this.txtkodejurnal.Text) == 1)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "JU",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "00000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 2)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "JU",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "0000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 3)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "JU",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 4)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "JU",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "00",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 5)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "JU",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "0",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 6)
                {
                    this.txtkodejurnal.Text = "JU" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + this.txtkodejurnal.Text;
                }
            }
            else
            {
                // No code yet for this year, month and division, so the sequence starts at 000001.
                this.txtkodejurnal.Text = string.Concat(new string[]
                {
                    "JU",
                    tahun,
                    bulan,
                    Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                    "000001"
                });
            }
            // Closed here so later commands on the shared connection can open their own readers.
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Same numbering scheme as kodeotomatisJU with the KK prefix and the last two characters
        /// of Form1.divisi.Caption.
        /// </summary>
        public void kodeotomatisKK()
        {
            string bulan = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "Select * from trjurnalheader where left(kodejurnal, 8)= @prefix order by right(kodejurnal, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "KK" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    this.txtkodejurnal.Text = Conversions.ToString(Koneksi.sqlReader["kodejurnal"]);
                }
                this.txtkodejurnal.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkodejurnal.Text, 6)) + 1.0);
                if (Strings.Len(this.txtkodejurnal.Text) == 1)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KK",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "00000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 2)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KK",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "0000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 3)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KK",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 4)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KK",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "00",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 5)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KK",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                        "0",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 6)
                {
                    this.txtkodejurnal.Text = "KK" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + this.txtkodejurnal.Text;
                }
            }
            else
            {
                this.txtkodejurnal.Text = string.Concat(new string[]
                {
                    "KK",
                    tahun,
                    bulan,
                    Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2),
                    "000001"
                });
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Same numbering scheme with the KM prefix, but the last two characters come from
        /// Form1.KODE.Caption rather than Form1.divisi.Caption.
        /// </summary>
        public void kodeotomatisKM()
        {
            string bulan = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "Select * from trjurnalheader where left(kodejurnal, 8)= @prefix order by right(kodejurnal, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            // The prefix built here must match the one used when composing the new code below, or
            // the next lookup would find no rows and restart at 000001.
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "KM" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    this.txtkodejurnal.Text = Conversions.ToString(Koneksi.sqlReader["kodejurnal"]);
                }
                this.txtkodejurnal.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkodejurnal.Text, 6)) + 1.0);
                if (Strings.Len(this.txtkodejurnal.Text) == 1)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KM",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                        "00000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 2)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KM",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                        "0000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 3)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KM",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                        "000",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 4)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KM",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                        "00",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 5)
                {
                    this.txtkodejurnal.Text = string.Concat(new string[]
                    {
                        "KM",
                        tahun,
                        bulan,
                        Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                        "0",
                        this.txtkodejurnal.Text
                    });
                }
                else if (Strings.Len(this.txtkodejurnal.Text) == 6)
                {
                    this.txtkodejurnal.Text = "KM" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + this.txtkodejurnal.Text;
                }
            }
            else
            {
                this.txtkodejurnal.Text = string.Concat(new string[]
                {
                    "KM",
                    tahun,
                    bulan,
                    Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2),
                    "000001"
                });
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Loads every division from msdivisi into a single DataTable and binds that same table to
        /// both the debit and the credit division lookups.
        /// </summary>
        public void isi_lookup_divisi()
        {
            DataTable dataTable = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodedivisi, namadivisi from msdivisi";
                // The adapter opens its own query on the shared connection and is disposed on
                // leaving the using block.
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.Fill(dataTable);
                }
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            LookUpEdit lookUpEdit = this.CBODIVISI1;
            lookUpEdit.Properties.DataSource = null;
            lookUpEdit.Properties.DataSource = dataTable;
            // Both value and display point at column 1, namadivisi, so EditValue is the division
            // name; the code is read separately via GetColumnValue("kodedivisi").
            lookUpEdit.Properties.ValueMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.AutoSearchColumnIndex = 1;
            lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookUpEdit.Properties.BestFit();
            LookUpEdit lookUpEdit2 = this.CBODIVISI2;
            lookUpEdit2.Properties.DataSource = null;
            lookUpEdit2.Properties.DataSource = dataTable;
            lookUpEdit2.Properties.ValueMember = dataTable.Columns[1].ColumnName;
            lookUpEdit2.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
            lookUpEdit2.Properties.AutoSearchColumnIndex = 1;
            lookUpEdit2.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookUpEdit2.Properties.BestFit();
            // Closes the shared reader left open by earlier calls so the next command on the
            // connection can run.
            Koneksi.sqlReader.Close();
            // Selects the first division in both lookups, so a new line always carries a division
            // unless the user changes it.
            this.CBODIVISI1.ItemIndex = 0;
            this.CBODIVISI2.ItemIndex = 0;
        }

        /// <summary>
        /// Fills the credit account lookup with accounts of posisi K whose tipe and jurnal equal
        /// the current texts of ComboBox3 and ComboBox2.
        /// </summary>
        public void isi_lookupK()
        {
            DataTable dataTable = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeakun, namaakun from vwakunjurnal where posisi = 'K' and tipe = @tipe and jurnal = @jurnal";
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    // Parameters are taken from the combo texts at call time, so the list must be
                    // reloaded whenever either combo changes.
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@tipe", this.ComboBox3.Text);
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jurnal", this.ComboBox2.Text);
                    mySqlDataAdapter.Fill(dataTable);
                }
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            // Same binding as the division lookups: column 1, namaakun, serves as both value and
            // display.
            LookUpEdit lookUpEdit = this.LookUpEdit2;
            lookUpEdit.Properties.DataSource = null;
            lookUpEdit.Properties.DataSource = dataTable;
            lookUpEdit.Properties.ValueMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.AutoSearchColumnIndex = 1;
            lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookUpEdit.Properties.BestFit();
            // Selects the first account; with an empty result nothing is selected and
            // GetColumnValue would have no row to read.
            this.LookUpEdit2.ItemIndex = 0;
        }

        /// <summary>
        /// Debit counterpart of isi_lookupK: accounts of posisi D for the same tipe and jurnal,
        /// bound to LookUpEdit1.
        /// </summary>
        public void isi_lookupD()
        {
            DataTable dataTable = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeakun, namaakun from vwakunjurnal where posisi = 'D' and tipe = @tipe and jurnal = @jurnal";
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@tipe", this.ComboBox3.Text);
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jurnal", this.ComboBox2.Text);
                    mySqlDataAdapter.Fill(dataTable);
                }
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            LookUpEdit lookUpEdit = this.LookUpEdit1;
            lookUpEdit.Properties.DataSource = null;
            lookUpEdit.Properties.DataSource = dataTable;
            lookUpEdit.Properties.ValueMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
            lookUpEdit.Properties.AutoSearchColumnIndex = 1;
            lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookUpEdit.Properties.BestFit();
            this.LookUpEdit1.ItemIndex = 0;
        }

        /// <summary>
        /// Creates six columns per list in the same order as the DATARECORD queries and isilistview
        /// rows. Kode Divisi and ID get width 0 so they are carried but hidden; Button1 reads the
        /// division code from index 3. Each call appends columns, so it runs once, from Load.
        /// </summary>
        public void list_view()
        {
            this.ListView1.View = View.Details;
            this.ListView1.GridLines = true;
            this.ListView1.Columns.Add("Kode Akun", 100, HorizontalAlignment.Left);
            this.ListView1.Columns.Add("Nama Akun", 250, HorizontalAlignment.Left);
            this.ListView1.Columns.Add("Debet", 100, HorizontalAlignment.Right);
            this.ListView1.Columns.Add("Kode Divisi", 0, HorizontalAlignment.Left);
            this.ListView1.Columns.Add("Divisi", 100, HorizontalAlignment.Left);
            this.ListView1.Columns.Add("ID", 0, HorizontalAlignment.Left);
            this.ListView2.View = View.Details;
            this.ListView2.GridLines = true;
            this.ListView2.Columns.Add("Kode Akun", 100, HorizontalAlignment.Left);
            this.ListView2.Columns.Add("Nama Akun", 250, HorizontalAlignment.Left);
            this.ListView2.Columns.Add("Kredit", 100, HorizontalAlignment.Right);
            this.ListView2.Columns.Add("Kode Divisi", 0, HorizontalAlignment.Left);
            this.ListView2.Columns.Add("Divisi", 100, HorizontalAlignment.Left);
            this.ListView2.Columns.Add("ID", 0, HorizontalAlignment.Left);
        }

        /// <summary>
        /// list_view runs first so the lists have columns before any rows are added; the division
        /// lookups are filled before the journal type and subject lists.
        /// </summary>
        private void FEDITJURNAL_Load(object sender, EventArgs e)
        {
            this.list_view();
            this.isi_lookup_divisi();
            this.isitipejurnal();
            this.isisubjek();
        }

        /// <summary>
        /// Appends one debit line built from the selected account, the typed amount and the
        /// selected division. Subitem order must match list_view, because Button1 reads code from
        /// 0, amount from 2 and division code from 3.
        /// </summary>
        public void isilistview1()
        {
            ListViewItem listViewItem = new ListViewItem();
            listViewItem.Text = this.LookUpEdit1.GetColumnValue("kodeakun").ToString();
            listViewItem.SubItems.Add(this.LookUpEdit1.GetColumnValue("namaakun").ToString());
            // The amount is stored exactly as typed, unlike rows loaded by DATARECORDD, which come
            // already formatted by the database.
            listViewItem.SubItems.Add(this.txtdebet.Text);
            listViewItem.SubItems.Add(this.CBODIVISI1.GetColumnValue("kodedivisi").ToString());
            listViewItem.SubItems.Add(this.CBODIVISI1.GetColumnValue("namadivisi").ToString());
            // The sixth column gets the journal code here, while rows loaded from the database
            // carry the detail ID in that slot.
            listViewItem.SubItems.Add(this.txtkodejurnal.Text);
            this.ListView1.Items.Add(listViewItem);
        }

        /// <summary>
        /// Resets the debit entry for the next line: first account and amount 0. The division
        /// choice is deliberately left as it was.
        /// </summary>
        public void bersihdetail1()
        {
            this.LookUpEdit1.ItemIndex = 0;
            this.txtdebet.Text = Conversions.ToString(0);
        }

        public void isilistview2()
        {
            ListViewItem listViewItem = new ListViewItem();
            listViewItem.Text = this.LookUpEdit2.GetColumnValue("kodeakun").ToString();
            listViewItem.SubItems.Add(this.LookUpEdit2.GetColumnValue("namaakun").ToString());
            listViewItem.SubItems.Add(this.txtkredit.Text);
            listViewItem.SubItems.Add(this.CBODIVISI2.GetColumnValue("kodedivisi").ToString());
            listViewItem.SubItems.Add(this.CBODIVISI2.GetColumnValue("namadivisi").ToString());
            listViewItem.SubItems.Add(this.txtkodejurnal.Text);
            this.ListView2.Items.Add(listViewItem);
        }

        public void bersihdetail2()
        {
            this.LookUpEdit2.ItemIndex = 0;
            this.txtkredit.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Enter in the debit amount box commits the line. A non-numeric or zero amount, for
        /// example "0" or "abc", adds nothing and sends focus back to the account lookup.
        /// </summary>
        private void txtdebet_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != '\r')
            {
                return;
            }
            if (!Information.IsNumeric(this.txtdebet.Text) || Conversions.ToDouble(this.txtdebet.Text) == 0.0)
            {
                this.LookUpEdit1.Focus();
                return;
            }
            // Add, then recompute the total, then clear: clearing first would add a zero line.
            this.isilistview1();
            this.HITUNGTOTALD();
            this.bersihdetail1();
        }

        /// <summary>
        /// Credit twin of txtdebet_KeyPress, using the credit lookup, list and total.
        /// </summary>
        private void txtkredit_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != '\r')
            {
                return;
            }
            if (!Information.IsNumeric(this.txtkredit.Text) || Conversions.ToDouble(this.txtkredit.Text) == 0.0)
            {
                this.LookUpEdit2.Focus();
                return;
            }
            this.isilistview2();
            this.HITUNGTOTALK();
            this.bersihdetail2();
        }

        /// <summary>
        /// Asks for confirmation and closes only on Yes; nothing unsaved is written.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Jurnal?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                base.Close();
            }
        }

        private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Moves the double-clicked debit line back into the entry controls for editing and removes
        /// it from the list, so pressing Enter again re-adds it once instead of duplicating it.
        /// </summary>
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            // Sets the account by its display text, which is namaakun because of the binding in
            // isi_lookupD.
            this.LookUpEdit1.Text = this.ListView1.SelectedItems[0].SubItems[1].Text;
            // Round-trips the amount through decimal so a grouped value from the database becomes
            // plain digits the Enter handler accepts.
            this.txtdebet.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[2].Text));
            this.CBODIVISI1.Text = this.ListView1.SelectedItems[0].SubItems[4].Text;
            this.ListView1.SelectedItems[0].Remove();
            // The total is recomputed after the removal, so it excludes the line now sitting in
            // the entry boxes.
            this.HITUNGTOTALD();
        }

        private void ListView2_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Credit twin of ListView1_DoubleClick, restoring into LookUpEdit2, txtkredit and
        /// CBODIVISI2.
        /// </summary>
        private void ListView2_DoubleClick(object sender, EventArgs e)
        {
            this.LookUpEdit2.Text = this.ListView2.SelectedItems[0].SubItems[1].Text;
            this.txtkredit.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView2.SelectedItems[0].SubItems[2].Text));
            this.CBODIVISI2.Text = this.ListView2.SelectedItems[0].SubItems[4].Text;
            this.ListView2.SelectedItems[0].Remove();
            this.HITUNGTOTALK();
        }

        /// <summary>
        /// Writes a history row for a newly created journal with jumlahedit 0 and status "TAMBAH
        /// JURNAL-" plus the code, stamped with the user's KODE and NAMA captions and the current
        /// time.
        /// </summary>
        public void tambahtrhistori()
        {
            // Clears any reader still open on the shared connection before the insert.
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodejurnal.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "TAMBAH JURNAL-" + this.txtkodejurnal.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                // The insert is run through ExecuteReader; the reader is closed after the catch
                // whether or not it failed.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Writes an edit history row whose jumlahedit is one more than the latest recorded for
        /// this code: if the last row says 2, this one says 3.
        /// </summary>
        public void edittrhistori()
        {
            this.ambiledit();
            // ambiledit leaves 0 when no history exists, so the first edit row gets 1.
            Koneksi.editan = checked(Koneksi.editan + 1);
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodejurnal.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT JURNAL-" + this.txtkodejurnal.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(new decimal(Koneksi.editan)));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception projectError)
            {
                Exception ex = projectError;
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Reads the jumlahedit of the newest history row for the current code into Koneksi.editan,
        /// or leaves it 0 when there is none.
        /// </summary>
        public void ambiledit()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.editan = 0;
            // Newest by tanggal, and only one row is returned, so the while loop assigns at most
            // once.
            Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodejurnal.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
                }
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Saves the journal. It proceeds only when the two total boxes match and PeriodeTerbuka
        /// returns true, inserts the header if the code is new or updates it otherwise, and then
        /// replaces all detail rows inside one transaction. Afterwards it logs history, refreshes
        /// the journal list, opens the proof-print dialog and closes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // The totals are compared as text, not as numbers, so both boxes must be rendered
            // identically; any difference returns silently without a message.
            if (Operators.CompareString(this.txtjumlahdebet.Text, this.txtjumlahkredit.Text, false) != 0)
            {
                return;
            }
            if (!this.PeriodeTerbuka())
            {
                return;
            }
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trjurnalheader where kodejurnal = @kodejurnal", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            // Read is called before HasRows, but HasRows only reports whether the query matched,
            // so one existing row selects the update branch.
            Koneksi.sqlReader.Read();
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // The header is written without a transaction and with an empty kodedivisi. A
                    // failure returns before any detail is touched; a later rollback undoes only
                    // detail rows, not this header.
                    Koneksi.sqlCommand = new MySqlCommand("insert into trjurnalheader(kodejurnal, tanggal, tanggalcreated,  keterangan, D, K, kodepengguna, subjek, tanggaledit, jurnal, tipe, kodedivisi) values(@kodejurnal, @tanggal, @tanggalcreated, @keterangan, @D, @K, @kodepengguna, @subjek, @tanggaledit, @jurnal, @tipe, '')", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(this.DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", this.txtketerangan.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@D", Conversions.ToDecimal(this.txtjumlahdebet.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@K", Conversions.ToDecimal(this.txtjumlahkredit.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subjek", this.ComboBox1.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jurnal", this.ComboBox2.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tipe", this.ComboBox3.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception projectError)
                {
                    Exception ex = projectError;
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();
                // Deleting and reinserting the details share one transaction, so either every line
                // lands or the previous detail set stays.
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    // Removes any detail rows already stored under this code before the lists are
                    // written, so rows are never doubled.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trjurnaldetail where kodejurnal = @kodejurnal", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception projectError2)
                {
                    Exception ex2 = projectError2;
                    Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }
                Koneksi.sqlReader.Close();
                // Each debit line becomes a detail row with its amount in D and 0 in K. The list
                // text is converted to decimal, so an entry that fails conversion rolls everything
                // back.
                int num = checked(this.ListView1.Items.Count - 1);
                int num2 = 0;
                while (num2 <= num)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trjurnaldetail(kodejurnal, kodeakun, D, K, kodedivisi) values(@kodejurnal, @kodeakun, @D, 0, @kodedivisi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", this.ListView1.Items[num2].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@D", Conversions.ToDecimal(this.ListView1.Items[num2].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", this.ListView1.Items[num2].SubItems[3].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception projectError3)
                    {
                        Exception ex3 = projectError3;
                        Interaction.MsgBox(ex3.ToString(), MsgBoxStyle.OkOnly);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    num2 = checked(num2 + 1);
                }
                Koneksi.sqlReader.Close();
                // Each credit line becomes a detail row with 0 in D and its amount in K.
                int num3 = checked(this.ListView2.Items.Count - 1);
                int num4 = 0;
                while (num4 <= num3)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trjurnaldetail(kodejurnal, kodeakun, D, K, kodedivisi) values(@kodejurnal, @kodeakun, 0, @K, @kodedivisi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", this.ListView2.Items[num4].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@K", Conversions.ToDecimal(this.ListView2.Items[num4].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", this.ListView2.Items[num4].SubItems[3].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception projectError4)
                    {
                        Exception ex4 = projectError4;
                        Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    num4 = checked(num4 + 1);
                }
                Koneksi.sqlReader.Close();
                trans.Commit();
                // New journals get a TAMBAH history row here; execution then falls through to
                // edittrhistori below, so a brand-new journal ends with rows counting 0 and then
                // 1.
                this.tambahtrhistori();
            }
            else
            {
                // Loads the current edit count; edittrhistori reloads it after saving.
                this.ambiledit();
                try
                {
                    // Updates every header field except kodejurnal and the creation time, outside
                    // the transaction that follows.
                    Koneksi.sqlCommand = new MySqlCommand("update trjurnalheader set tanggal = @tanggal, keterangan = @keterangan, D = @D, K = @K, kodepengguna = @kodepengguna, subjek = @subjek, tanggaledit = @tanggaledit, jurnal = @jurnal, tipe = @tipe where kodejurnal = @kodejurnal", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(this.DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", this.txtketerangan.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@D", Conversions.ToDecimal(this.txtjumlahdebet.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@K", Conversions.ToDecimal(this.txtjumlahkredit.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subjek", this.ComboBox1.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jurnal", this.ComboBox2.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tipe", this.ComboBox3.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception projectError5)
                {
                    Exception ex5 = projectError5;
                    Interaction.MsgBox(ex5.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("delete from trjurnaldetail where kodejurnal = @kodejurnal", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception projectError6)
                {
                    Exception ex6 = projectError6;
                    Interaction.MsgBox(ex6.ToString(), MsgBoxStyle.OkOnly);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }
                Koneksi.sqlReader.Close();
                Koneksi.sqlReader.Close();
                int num5 = checked(this.ListView1.Items.Count - 1);
                int num6 = 0;
                while (num6 <= num5)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trjurnaldetail(kodejurnal, kodeakun, D, K, kodedivisi) values(@kodejurnal, @kodeakun, @D, 0, @kodedivisi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", this.ListView1.Items[num6].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@D", Conversions.ToDecimal(this.ListView1.Items[num6].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", this.ListView1.Items[num6].SubItems[3].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception projectError7)
                    {
                        Exception ex7 = projectError7;
                        Interaction.MsgBox(ex7.ToString(), MsgBoxStyle.OkOnly);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    num6 = checked(num6 + 1);
                }
                Koneksi.sqlReader.Close();
                int num7 = checked(this.ListView2.Items.Count - 1);
                int num8 = 0;
                while (num8 <= num7)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trjurnaldetail(kodejurnal, kodeakun, D, K, kodedivisi) values(@kodejurnal, @kodeakun, 0, @K, @kodedivisi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", this.txtkodejurnal.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", this.ListView2.Items[num8].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@K", Conversions.ToDecimal(this.ListView2.Items[num8].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", this.ListView2.Items[num8].SubItems[3].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception projectError8)
                    {
                        Exception ex8 = projectError8;
                        Interaction.MsgBox(ex8.ToString(), MsgBoxStyle.OkOnly);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    num8 = checked(num8 + 1);
                }
                // Commit is reached only if the delete and every insert succeeded, since each
                // failure path rolls back and returns.
                trans.Commit();
            }
            Koneksi.sqlReader.Close();
            // Runs for both branches, after the commit.
            this.edittrhistori();
            // Refreshes the already-created journal list form so it reflects the saved header.
            MyProject.Forms.FLISTJURNAL.data_record();
            // The print dialog takes its inputs from these shared fields: the journal code and the
            // debit total as a decimal.
            Koneksi.kodejurnal = this.txtkodejurnal.Text;
            Koneksi.angka2 = Conversions.ToDecimal(this.txtjumlahdebet.Text);
            // Modal, so the edit form closes only after the print dialog is dismissed.
            MyProject.Forms.FCETAKBUKTIKAS.ShowDialog();
            base.Close();
        }

        /// <summary>
        /// Changing the journal kind reloads the type choices through isitipejurnal.
        /// </summary>
        private void ComboBox2_SelectedIndexChanged(object sender, EventArgs e)
        {
            this.isitipejurnal();
        }

        /// <summary>
        /// Both account queries filter on ComboBox3 and ComboBox2, so both lookups are rebuilt when
        /// the type changes; already entered lines are not checked again.
        /// </summary>
        private void ComboBox3_SelectedIndexChanged(object sender, EventArgs e)
        {
            this.isi_lookupD();
            this.isi_lookupK();
        }

        private void txtkodejurnal_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
