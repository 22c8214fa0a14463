/*
 * Records a physical stock count: on load it proposes the next HF code, fills a grid with per-item
 * stock quantities and purchase prices, and reads two setup accounts. The user edits only the
 * hitung column, and unbound columns derive the difference and its value with footer sums. Saving
 * keeps only rows with a nonzero difference, inserts or updates the trhitungfisikheader row, and
 * replaces its detail rows in a transaction. It then opens the print form and refreshes the list
 * form. All database work shares the Koneksi command, reader and connection, so each step closes
 * the reader before reusing them.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FHITUNGFISIK : DevExpress.XtraEditors.XtraForm
    {
        private System.ComponentModel.IContainer components;
        internal DevExpress.XtraEditors.PanelControl PanelControl1;
        internal Label Label1;
        internal DevExpress.XtraEditors.PanelControl PanelControl2;
        internal DevExpress.XtraEditors.PanelControl PanelControl3;
        internal Panel Panel1;
        internal DevExpress.XtraGrid.GridControl GridControl1;
        internal GridView GridView1;
        internal TextBox txtketerangan;
        internal Label Label5;
        internal DateTimePicker dttanggal;
        internal Label Label21;
        internal TextBox txtkodepo;
        internal Label Label9;
        internal Button Button2;
        internal Button Button1;
        internal TextBox TextBox1;
        internal Label Label2;

        /// <summary>
        /// Account code from the mssetupakun row for 'HITUNG FISIK' with deskripsi 'D', filled by
        /// isilookupakun and written as the header's kodeakun; stays null if no such row exists.
        /// </summary>
        private string d;
        /// <summary>
        /// Account code from the matching row with deskripsi 'K', filled by isilookupakun and
        /// written as kodeakun on every detail row.
        /// </summary>
        private string k;
        private string id;

        public FHITUNGFISIK()
        {
            // Subscribed before the controls exist, but Load only fires once the form is shown, so
            // all controls are built by then.
            this.Load += FHITUNGFISIK_Load;
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Layout: a title strip docked top, the SIMPAN/KELUAR strip docked bottom, the input panel
        /// docked left and the grid filling the rest. TextBox1 (L/R) is disabled and only filled by
        /// hitung; ControlBox is off, so the KELUAR button is the only close path on this form.
        /// </summary>
        private void InitializeComponent()
        {
            PanelControl1 = new DevExpress.XtraEditors.PanelControl();
            Label1 = new Label();
            Label1.Click += Label1_Click;
            PanelControl2 = new DevExpress.XtraEditors.PanelControl();
            Button2 = new Button();
            Button2.Click += Button2_Click;
            Button1 = new Button();
            Button1.Click += Button1_Click;
            PanelControl3 = new DevExpress.XtraEditors.PanelControl();
            TextBox1 = new TextBox();
            TextBox1.TextChanged += TextBox1_TextChanged;
            Label2 = new Label();
            txtketerangan = new TextBox();
            Label5 = new Label();
            dttanggal = new DateTimePicker();
            dttanggal.Leave += dttanggal_Leave;
            Label21 = new Label();
            txtkodepo = new TextBox();
            Label9 = new Label();
            Panel1 = new Panel();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new GridView();
            ((System.ComponentModel.ISupportInitialize)PanelControl1).BeginInit();
            PanelControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PanelControl2).BeginInit();
            PanelControl2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PanelControl3).BeginInit();
            PanelControl3.SuspendLayout();
            Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            SuspendLayout();
            // PanelControl1
            PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 128);
            PanelControl1.Appearance.Options.UseBackColor = true;
            PanelControl1.AutoSize = true;
            PanelControl1.Controls.Add(Label1);
            PanelControl1.Dock = DockStyle.Top;
            PanelControl1.Location = new System.Drawing.Point(0, 0);
            PanelControl1.Margin = new Padding(2, 3, 2, 3);
            PanelControl1.Name = "PanelControl1";
            PanelControl1.Size = new System.Drawing.Size(1053, 46);
            PanelControl1.TabIndex = 0;
            // Label1
            Label1.BackColor = System.Drawing.Color.FromArgb(255, 255, 128);
            Label1.Dock = DockStyle.Top;
            Label1.Font = new System.Drawing.Font("Tahoma", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            Label1.Location = new System.Drawing.Point(2, 2);
            Label1.Margin = new Padding(2, 0, 2, 0);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(1049, 42);
            Label1.TabIndex = 0;
            Label1.Text = "HITUNG FISIK";
            // PanelControl2
            PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 128);
            PanelControl2.Appearance.Options.UseBackColor = true;
            PanelControl2.AutoSize = true;
            PanelControl2.Controls.Add(Button2);
            PanelControl2.Controls.Add(Button1);
            PanelControl2.Dock = DockStyle.Bottom;
            PanelControl2.Location = new System.Drawing.Point(0, 538);
            PanelControl2.Margin = new Padding(2, 3, 2, 3);
            PanelControl2.Name = "PanelControl2";
            PanelControl2.Size = new System.Drawing.Size(1053, 62);
            PanelControl2.TabIndex = 1;
            // Button2
            Button2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Button2.Location = new System.Drawing.Point(957, 10);
            Button2.Margin = new Padding(2);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(87, 46);
            Button2.TabIndex = 175;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;
            // Button1
            Button1.Location = new System.Drawing.Point(37, 10);
            Button1.Margin = new Padding(2);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(87, 45);
            Button1.TabIndex = 174;
            Button1.Text = "SIMPAN";
            Button1.UseVisualStyleBackColor = true;
            // PanelControl3
            PanelControl3.AutoSize = true;
            PanelControl3.Controls.Add(TextBox1);
            PanelControl3.Controls.Add(Label2);
            PanelControl3.Controls.Add(txtketerangan);
            PanelControl3.Controls.Add(Label5);
            PanelControl3.Controls.Add(dttanggal);
            PanelControl3.Controls.Add(Label21);
            PanelControl3.Controls.Add(txtkodepo);
            PanelControl3.Controls.Add(Label9);
            PanelControl3.Dock = DockStyle.Left;
            PanelControl3.Location = new System.Drawing.Point(0, 46);
            PanelControl3.Margin = new Padding(2, 3, 2, 3);
            PanelControl3.Name = "PanelControl3";
            PanelControl3.Size = new System.Drawing.Size(264, 492);
            PanelControl3.TabIndex = 2;
            // TextBox1
            TextBox1.Enabled = false;
            TextBox1.Location = new System.Drawing.Point(71, 76);
            TextBox1.Margin = new Padding(2);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new System.Drawing.Size(187, 23);
            TextBox1.TabIndex = 94;
            TextBox1.Text = "0";
            TextBox1.TextAlign = HorizontalAlignment.Right;
            // Label2
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(4, 79);
            Label2.Margin = new Padding(2, 0, 2, 0);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(29, 17);
            Label2.TabIndex = 93;
            Label2.Text = "L/R";
            // txtketerangan
            txtketerangan.Location = new System.Drawing.Point(12, 138);
            txtketerangan.Margin = new Padding(2, 3, 2, 3);
            txtketerangan.Multiline = true;
            txtketerangan.Name = "txtketerangan";
            txtketerangan.Size = new System.Drawing.Size(246, 122);
            txtketerangan.TabIndex = 92;
            // Label5
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(9, 120);
            Label5.Margin = new Padding(2, 0, 2, 0);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(78, 17);
            Label5.TabIndex = 91;
            Label5.Text = "Keterangan";
            // dttanggal
            dttanggal.Format = DateTimePickerFormat.Short;
            dttanggal.Location = new System.Drawing.Point(71, 45);
            dttanggal.Margin = new Padding(2, 3, 2, 3);
            dttanggal.Name = "dttanggal";
            dttanggal.Size = new System.Drawing.Size(187, 23);
            dttanggal.TabIndex = 88;
            // Label21
            Label21.AutoSize = true;
            Label21.Location = new System.Drawing.Point(4, 45);
            Label21.Margin = new Padding(2, 0, 2, 0);
            Label21.Name = "Label21";
            Label21.Size = new System.Drawing.Size(56, 17);
            Label21.TabIndex = 87;
            Label21.Text = "Tanggal";
            // txtkodepo
            txtkodepo.Location = new System.Drawing.Point(71, 13);
            txtkodepo.Margin = new Padding(2);
            txtkodepo.Name = "txtkodepo";
            txtkodepo.Size = new System.Drawing.Size(187, 23);
            txtkodepo.TabIndex = 86;
            // Label9
            Label9.AutoSize = true;
            Label9.Location = new System.Drawing.Point(6, 13);
            Label9.Margin = new Padding(2, 0, 2, 0);
            Label9.Name = "Label9";
            Label9.Size = new System.Drawing.Size(49, 17);
            Label9.TabIndex = 85;
            Label9.Text = "No. HF";
            // Panel1
            Panel1.Controls.Add(GridControl1);
            Panel1.Dock = DockStyle.Fill;
            Panel1.Location = new System.Drawing.Point(264, 46);
            Panel1.Margin = new Padding(2, 3, 2, 3);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(789, 492);
            Panel1.TabIndex = 3;
            // GridControl1
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(2, 3, 2, 3);
            GridControl1.Location = new System.Drawing.Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(2, 3, 2, 3);
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(789, 492);
            GridControl1.TabIndex = 11;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // GridView1
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            GridView1.OptionsView.ShowGroupPanel = false;
            // FHITUNGFISIK
            AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1053, 600);
            ControlBox = false;
            Controls.Add(Panel1);
            Controls.Add(PanelControl3);
            Controls.Add(PanelControl2);
            Controls.Add(PanelControl1);
            Margin = new Padding(2, 3, 2, 3);
            Name = "FHITUNGFISIK";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "HITUNG FISIK";
            WindowState = FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)PanelControl1).EndInit();
            PanelControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PanelControl2).EndInit();
            PanelControl2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PanelControl3).EndInit();
            PanelControl3.ResumeLayout(false);
            PanelControl3.PerformLayout();
            Panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Sets txtkodepo to the next free code for the current month and division: "HF" +
        /// two-digit year + two-digit month + the last two characters of the division caption, an
        /// 8-character prefix that matches the left(kodehf, 8) filter.
        /// </summary>
        public void kodeotomatis()
        {
            string bulan = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            string awalan = "HF" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2);
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = System.Data.CommandType.Text;
            Koneksi.sqlCommand.CommandText = "Select * from trhitungfisikheader where left(kodehf, 8)= @awalan order by right(kodehf, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", awalan);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                // Rows are sorted by the 6-digit suffix ascending, so after the loop txtkodepo
                // holds the code with the highest suffix.
                while (Koneksi.sqlReader.Read())
                {
                    txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodehf"]);
                }
                string nomor = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1d);
                txtkodepo.Text = nomor;
                if (nomor.Length >= 1 && nomor.Length <= 6)
                {
                    txtkodepo.Text = awalan + nomor.PadLeft(6, '0');
                }
            }
            else
            {
                txtkodepo.Text = awalan + "000001";
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Loads one row per item and location from the stock view into the grid, shows the wait
        /// form during the load, and reports any exception in a message box.
        /// </summary>
        public void data_record()
        {
            My.MyProject.Forms.WaitForm1.Show();
            try
            {
                Koneksi.bukaDB();
                // qty and hitung are the same sum(Qtyk), so each row starts with the counted
                // quantity equal to the book quantity and a difference of zero. Column order here
                // fixes the grid indices used below and in the Load handler: 0 kodebarang to 9
                // kodelokasi, then 10 hitung.
                MySqlDataAdapter adapter = new MySqlDataAdapter("select kodebarang, barcode, namabarang, kategori, merk, sum(Qtyk) as qty, satuan, HB, namaSupplier, kodelokasi, sum(Qtyk) as hitung FROM vwpersediaanbaranghargabeli where aktif = 'AKTIF' group by KodeBarang, Barcode, NamaBarang, Kategori, Merk, Satuan, HB, NamaSupplier, Aktif, Jenis, KodeLokasi", Koneksi.konek);
                System.Data.DataTable tabel = new System.Data.DataTable();
                adapter.Fill(tabel);
                GridControl1.DataSource = tabel;
                GridView1.Columns[2].Width = 300;
                GridView1.Columns[7].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns[7].DisplayFormat.FormatString = "N2";
                GridView1.Columns[5].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns[5].DisplayFormat.FormatString = "N2";
                // Locks columns 0 through 9, leaving hitung (index 10) as the only editable bound
                // column.
                for (int i = 0; i <= 9; i++)
                {
                    GridView1.Columns[i].OptionsColumn.AllowEdit = false;
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message);
            }
            // Runs after the catch as well, so the wait form closes even when loading fails.
            My.MyProject.Forms.WaitForm1.Close();
        }

        /// <summary>
        /// Order matters: kodeotomatis opens the first reader that isilookupakun closes on entry,
        /// and the unbound columns need the bound columns from data_record.
        /// </summary>
        private void FHITUNGFISIK_Load(object sender, EventArgs e)
        {
            kodeotomatis();
            data_record();
            isilookupakun();
            // DataSource is only set when data_record succeeded; without it the unbound columns
            // and summaries are not added.
            if (GridControl1.DataSource == null)
            {
                return;
            }

            GridColumn kolomSelisih = new GridColumn();
            kolomSelisih.FieldName = "selisih";
            kolomSelisih.Caption = "selisih";
            kolomSelisih.UnboundType = UnboundColumnType.Decimal;
            // Counted minus book quantity, e.g. hitung 8, qty 10 gives -2.
            kolomSelisih.UnboundExpression = "[hitung] - [qty]";
            GridView1.Columns.Add(kolomSelisih);
            // Indices 0 to 10 are the bound columns, so the added columns land at 11 (selisih) and
            // 12 (labarugi), matching the summary indices below.
            kolomSelisih.VisibleIndex = 11;
            kolomSelisih.AppearanceCell.BackColor = System.Drawing.Color.LemonChiffon;

            GridColumn kolomLabaRugi = new GridColumn();
            kolomLabaRugi.FieldName = "labarugi";
            kolomLabaRugi.Caption = "labarugi";
            kolomLabaRugi.UnboundType = UnboundColumnType.Decimal;
            // Difference valued at purchase price, e.g. HB 5000 times selisih -2 gives -10000.
            kolomLabaRugi.UnboundExpression = "[HB] * [selisih]";
            GridView1.Columns.Add(kolomLabaRugi);
            kolomLabaRugi.VisibleIndex = 12;
            kolomLabaRugi.AppearanceCell.BackColor = System.Drawing.Color.Coral;
            kolomLabaRugi.DisplayFormat.FormatType = FormatType.Numeric;
            kolomLabaRugi.DisplayFormat.FormatString = "N2";

            GridView view = GridView1;
            view.OptionsView.ShowFooter = true;
            // Footer and group sums for qty, hitung, selisih and labarugi. The labarugi footer sum
            // is Summary[0] of column 12, which hitung reads back.
            view.Columns[5].Summary.Add(SummaryItemType.Sum, "qty", "{0:n2}");
            view.GroupSummary.Add(SummaryItemType.Sum, "qty", view.Columns["qty"], "{0:n2}");
            view.Columns[10].Summary.Add(SummaryItemType.Sum, "hitung", "{0:n2}");
            view.GroupSummary.Add(SummaryItemType.Sum, "hitung", view.Columns["hitung"], "{0:n2}");
            view.Columns[11].Summary.Add(SummaryItemType.Sum, "selisih", "{0:n2}");
            view.GroupSummary.Add(SummaryItemType.Sum, "selisih", view.Columns["selisih"], "{0:n2}");
            view.Columns[12].Summary.Add(SummaryItemType.Sum, "labarugi", "{0:n2}");
            view.GroupSummary.Add(SummaryItemType.Sum, "labarugi", view.Columns["labarugi"], "{0:n2}");
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Hitung Fisik?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Reads the two setup accounts into d and k with two queries on the shared command. When
        /// several rows match, the last one read wins.
        /// </summary>
        public void isilookupakun()
        {
            // Closes the reader left open by the previous query on the shared command.
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = System.Data.CommandType.Text;
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'D'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    d = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = System.Data.CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'K'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    k = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Must run before saving. The filter hides rows whose difference is zero, so both the
        /// footer sums and GridView1.RowCount in simpandetail cover only rows with a nonzero
        /// difference. The labarugi sum over those rows becomes the L/R total in TextBox1.
        /// </summary>
        public void hitung()
        {
            GridView1.ActiveFilterString = "[selisih] > 0 or [selisih] < 0";
            TextBox1.Text = Conversions.ToString(Conversions.ToDouble(GridView1.Columns["labarugi"].Summary[0].SummaryValue));
        }

        /// <summary>
        /// Writes one log row to xyz for a newly created count, with jumlahedit 0 and status
        /// "TAMBAH HITUNG FISIK-" plus the code. Errors are shown in a message box and not passed
        /// on.
        /// </summary>
        public void tambahtrhistori()
        {
            Koneksi.sqlReader.Close();
            try
            {
                // Replaces the shared Koneksi.sqlCommand with a new command object, so later
                // callers that set properties on it work on this one.
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "TAMBAH HITUNG FISIK-" + txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString());
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Writes an edit log row whose jumlahedit is one more than the newest logged value for
        /// this code. Example: if the latest row has 2, this one gets 3.
        /// </summary>
        public void edittrhistori()
        {
            ambiledit();
            // The checked block makes an int overflow throw instead of wrapping.
            Koneksi.editan = checked(Koneksi.editan + 1);
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT HITUNG FISIK-" + txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Koneksi.editan);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString());
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Sets Koneksi.editan to the jumlahedit of the newest xyz row for the current code, or 0
        /// when there is none.
        /// </summary>
        public void ambiledit()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = System.Data.CommandType.Text;
            Koneksi.editan = 0;
            Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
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
        /// Replaces all detail rows for the current code inside one transaction: it deletes the
        /// existing rows, then inserts one per row still visible after hitung's filter. It returns
        /// false after rolling back on the first failed insert, which also undoes the delete. It
        /// returns true after commit.
        /// </summary>
        private bool simpandetail()
        {
            MySqlTransaction transaksi = Koneksi.sqlConnection.BeginTransaction();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("delete from trhitungfisikdetail where kodehf = @kodehf", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Transaction = transaksi;
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString());
            }
            Koneksi.sqlReader.Close();
            // RowCount and the row handles 0..RowCount-1 follow the active filter, so rows with
            // zero difference are not stored.
            for (int i = 0; i <= GridView1.RowCount - 1; i++)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // konversi is always written as '1'. kodeakun comes from k, while the header
                    // uses d.
                    Koneksi.sqlCommand = new MySqlCommand("insert into trhitungfisikdetail(kodehf, kodebarang, qtyawal, qtyfisik, selisih, satuan, harga, totalharga, konversi, kodeakun, kodelokasi)  values (@kodehf, @kodebarang, @qtyawal, @qtyfisik, @selisih, @satuan, @harga, @totalharga, '1', @kodeakun, @kodelokasi)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Transaction = transaksi;
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text);
                    // A null cell makes ToString throw here; the catch below then rolls back the
                    // whole detail save.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", GridView1.GetRowCellValue(i, "kodebarang").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@qtyawal", Conversions.ToDouble(GridView1.GetRowCellValue(i, "qty").ToString()));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@qtyfisik", Conversions.ToDouble(GridView1.GetRowCellValue(i, "hitung").ToString()));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@selisih", Conversions.ToDouble(GridView1.GetRowCellValue(i, "selisih").ToString()));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(i, "satuan").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@harga", Conversions.ToDouble(GridView1.GetRowCellValue(i, "HB").ToString()));
                    // totalharga stores the unbound labarugi value, that is HB times selisih for
                    // the row.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@totalharga", Conversions.ToDouble(GridView1.GetRowCellValue(i, "labarugi").ToString()));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", k);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", GridView1.GetRowCellValue(i, "kodelokasi").ToString());
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString());
                    Koneksi.sqlReader.Close();
                    transaksi.Rollback();
                    return false;
                }
                Koneksi.sqlReader.Close();
            }
            Koneksi.sqlReader.Close();
            transaksi.Commit();
            return true;
        }

        /// <summary>
        /// Saves the count. It applies the filter and total first, checks whether the header code
        /// already exists, then inserts or updates the header and rewrites the details. Only a
        /// first save writes a history row. After a successful save it prints, refreshes the list
        /// form and closes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            hitung();
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trhitungfisikheader where kodehf = @kodehf", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // HasRows tells a new code apart from one already saved, which picks the insert or
            // update path.
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("insert into trhitungfisikheader(kodehf, tanggal, tanggalcreated, tanggaledit, total, keterangan, kodeakun, kodedivisi) values(@kodehf, @tanggal, @tanggalcreated, @tanggaledit, @total, @keterangan, @kodeakun, @kodedivisi)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    // TextBox1 holds the L/R total just computed by hitung.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDouble(TextBox1.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", txtketerangan.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", d);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", My.MyProject.Forms.Form1.divisi.Caption);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString());
                    // An insert failure returns before any detail rows are written.
                    return;
                }
                Koneksi.sqlReader.Close();
                if (!simpandetail())
                {
                    return;
                }
                tambahtrhistori();
            }
            else
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("update trhitungfisikheader set tanggal = @tanggal, tanggaledit = @tanggaledit, total = @total, keterangan = @keterangan, kodeakun = @kodeakun, kodedivisi = @kodedivisi where kodehf = @kodehf", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDouble(TextBox1.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", txtketerangan.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", d);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", My.MyProject.Forms.Form1.divisi.Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    // An update failure only shows the message; the detail rewrite below still
                    // runs.
                    Interaction.MsgBox(ex.ToString());
                }
                Koneksi.sqlReader.Close();
                if (!simpandetail())
                {
                    return;
                }
            }
            Koneksi.sqlReader.Close();
            // The print form is shown modally after the code is stored in Koneksi.kodeprint, and
            // the list form is refreshed before this form closes.
            Koneksi.kodeprint = txtkodepo.Text;
            My.MyProject.Forms.FCETAKBUKTIHITUNGFISIK.ShowDialog();
            My.MyProject.Forms.FLISTHITUNGFISIK.data_record();
            Close();
        }

        /// <summary>
        /// Wired to the title label's Click event and does nothing.
        /// </summary>
        private void Label1_Click(object sender, EventArgs e)
        {
        }
    }
}
