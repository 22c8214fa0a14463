/*
 * Edits or creates a sales invoice (SI). Its header comes from the customer, sales and warehouse
 * lookups and the two date pickers, and its lines live in the kodepelanggan ListView as rows of 20
 * text cells, in the column order that list_view fixes. Load builds those columns and fills the
 * lookups; data_record or data_record_SO then load stored lines, the line editor above the list
 * builds new rows through isitabel, and a double-click moves a row back into the editor. Saving
 * runs Button1_Click, then CEKLIMIT, then simpan, which writes the header, replaces all detail
 * rows inside one transaction, logs a history row in xyz, refreshes FLISTPENJUALAN, optionally
 * prints and closes. Most methods share the static Koneksi members sqlConnection, sqlCommand and
 * sqlReader, so they close Koneksi.sqlReader before running another command, because a
 * MySqlConnection allows one open reader at a time.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using static Microsoft.VisualBasic.Interaction;

namespace TALDEDOR
{
    public partial class FEDITPENJUALAN : XtraForm
    {
        /// <summary>
        /// Tax amount of the line being edited; set by hitungpajakdetail or restored from cell 11
        /// of a double-clicked row, and written into cell 11 by isitabel.
        /// </summary>
        private decimal pajak_detail;

        /// <summary>
        /// Load is subscribed before InitializeComponent, so FEDITPENJUALAN_Load builds the list
        /// columns and fills the lookups when the form is first shown, after all controls exist.
        /// </summary>
        public FEDITPENJUALAN()
        {
            Load += FEDITPENJUALAN_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Header account codes filled by isiakunheader from mssetupakun; they stay null until a
        /// matching row is found, and simpan then passes an empty string in their place through the
        /// ?? operator.
        /// </summary>
        public string kodeakunbiaya;
        public string kodeakunppn;
        public string kodeakuntotal;

        /// <summary>
        /// Purchase-price conversion of the row being saved; simpan first sets it from cell 16,
        /// then from msbarangkonversi when a matching row exists there.
        /// </summary>
        decimal hbk;
        decimal DPP;
        decimal TOTAL;
        /// <summary>
        /// Per-line account codes that isitabel copies into cells 12, 13, 14 and 17 and that the
        /// double-click handler restores from them. kodeakunpotongan is also overwritten by
        /// isiakunheader, and simpan writes this field, not cell 17, into every detail row.
        /// </summary>
        String kodeakunpenjualan;
        String kodeakunhpp;
        String kodeakunpersediaan;
        String kodeakunpotongan;
        /// <summary>
        /// Unit conversion factor and its purchase price for the line in the editor; isitabel
        /// stores them in cells 15 and 16, and simpan reloads konversi for each row while saving.
        /// </summary>
        Decimal konversi, hjkonversi, hbkonversi;

        /// <summary>
        /// Buffer reused for each loaded detail row; slot j takes column j of the query. With 101
        /// slots, each ListViewItem built from it gets 101 cells, of which only the first 20 hold
        /// query data; a query with more than 101 columns would throw IndexOutOfRangeException.
        /// </summary>
        string[] itemcool = new string[101];

        decimal totalbayar;

        /// <summary>
        /// Invoice rows for printing; data_record_invoices replaces it, and cetakIN and cetakSJ
        /// bind it as the report data source.
        /// </summary>
        DataTable dttable;

        /// <summary>
        /// Company details read from Perusahaan.ini and footnote.ini by cetakIN just before
        /// printing.
        /// </summary>
        private string namaperusahaan;
        private string alamatperusahaan;
        private string telp;
        private string email;
        private string footnote;
        /// <summary>
        /// Price tier code of the chosen customer, taken from the kodetingkat column whenever the
        /// customer lookup changes.
        /// </summary>
        private string tingkatharga;

        public string id;

        /// <summary>
        /// Loads the lines of an order (kodeso equal to txtkodepo) into the list, replacing the
        /// rows already there. The query returns the same 20 columns in list_view order;
        /// kodeakunpotongan comes back as an empty string because it is selected as a literal here.
        /// </summary>
        public void data_record_SO()
            {
            try
            {
                Koneksi.bukaDB();

                Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, '' as kodeakunpotongan, kodelokasi, id from vwdatarecordsodetail where kodeso = @kodeso order by namabarang", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodeso", txtkodepo.Text);
                // The reader is opened and closed without being read; Fill then runs the same
                // command again through the adapter, which needs the connection to have no other
                // open reader.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdatarecordsodetail");

                // The list is cleared only after the query succeeded, so a failed query leaves the
                // rows already shown in place.
                kodepelanggan.Items.Clear();
                // Each result row becomes one ListViewItem: column 0 (kodebarang) becomes the item
                // text and the rest become cells 1 to 19, matching the indexes that the
                // double-click handler and simpan read.
                for (var i = 0; i <= Koneksi.ds.Tables[0].Rows.Count - 1; i++)
                {
                    for (int j = 0; j <= Koneksi.ds.Tables[0].Columns.Count - 1; j++)
                    {
                        itemcool[j] = (Koneksi.ds.Tables[0].Rows[i][j].ToString());
                    }
                    var al_list = new ListViewItem(itemcool);
                    kodepelanggan.Items.Add(al_list);
                }
                Koneksi.TutupDB();

            }
            catch (Exception ex)
            {

                // On failure the connection is closed and the full exception text is shown;
                // hitungsub below runs in both cases.
                Koneksi.TutupDB();
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
            hitungsub();
        }

        /// <summary>
        /// Same flow as data_record_SO, but reads stored invoice lines from vwdatarecordsidetail by
        /// kodesi, including the real kodeakunpotongan and the row ID in cell 19.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();

                Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodeakunpotongan, kodelokasi, ID from vwdatarecordsidetail where kodesi = @kodesi order by namabarang", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwdatarecordsidetail");

                kodepelanggan.Items.Clear();
                for (var i = 0; i <= Koneksi.ds.Tables[0].Rows.Count - 1; i++)
                {
                    for (int j = 0; j <= Koneksi.ds.Tables[0].Columns.Count - 1; j++)
                    {
                        itemcool[j] = (Koneksi.ds.Tables[0].Rows[i][j].ToString());
                    }
                    var al_list = new ListViewItem(itemcool);
                    kodepelanggan.Items.Add(al_list);
                }
                Koneksi.TutupDB();

            }
            catch (Exception ex)
            {

                Koneksi.TutupDB();
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
            hitungsub();
        }

        /// <summary>
        /// Generates the next invoice code into txtkodepo. 'SI', the two-digit year, the month and
        /// the last two characters of the division caption form an 8-character prefix, followed by
        /// a 6-digit zero-padded counter one above the highest counter stored for that prefix.
        /// </summary>
        public void kodeotomatis()
        {
            String bulan;
            String tahun;

            // Month and year come from the current clock, not from dttanggal, so the prefix
            // follows the day the button is pressed.
            bulan = Strings.Format(DateAndTime.Now, "MM");
            tahun = Strings.Format(DateAndTime.Now, "yy");

            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Parameters are cleared because the shared command may still carry parameters from an
            // earlier query. Sorting on the 6-character suffix as text gives numeric order because
            // every stored suffix is zero-padded to the same width.
            Koneksi.sqlCommand.CommandText = "Select * from trsiheader where left(kodesi, 8)= @awalan order by right(kodesi, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                // Only the last row read remains in txtkodepo, and that row holds the highest
                // counter for this prefix.
                while (Koneksi.sqlReader.Read() == true)
                {
                    txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodesi"]);
                }

                // Example: if the highest code ends in 000041, Val gives 41, plus one is 42, its
                // text has length 2, so the branch below prepends four zeros and the code becomes
                // the prefix followed by 000042.
                txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1d);

                // Each branch pads the counter to 6 digits. A counter that reaches 7 digits
                // matches no branch, and txtkodepo then keeps the bare number without any prefix.
                if (Strings.Len(txtkodepo.Text) == 1)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "00000" + txtkodepo.Text ?? "";
                }
                else if (Strings.Len(txtkodepo.Text) == 2)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "0000" + txtkodepo.Text ?? "";
                }
                else if (Strings.Len(txtkodepo.Text) == 3)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "000" + txtkodepo.Text ?? "";
                }
                else if (Strings.Len(txtkodepo.Text) == 4)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "00" + txtkodepo.Text ?? "";
                }
                else if (Strings.Len(txtkodepo.Text) == 5)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "0" + txtkodepo.Text ?? "";
                }
                else if (Strings.Len(txtkodepo.Text) == 6)
                {
                    txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + txtkodepo.Text ?? "";
                }
            }
            else
            {
                // No code with this prefix exists yet, so the counter starts at 000001.
                txtkodepo.Text = "SI" + tahun + bulan + Strings.Right(((BarItem)My.MyProject.Forms.Form1.divisi).Caption, 2) + "000001";
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Fills lookupsales with active sales people from mssales. ValueMember and DisplayMember
        /// are both namasales (column 1); simpan reads the code through
        /// GetColumnValue("kodesales"), so the kodesales column has to stay in the query.
        /// </summary>
        public void isisales()
        {
            DataTable dt = new DataTable();

            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodesales, namasales from mssales where status = 'AKTIF'";
                using (var withBlock = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    // If Fill fails, the message is shown and dt has no columns, so dt.Columns[1]
                    // below throws outside the try.
                    withBlock.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }

            var lookup = lookupsales;
            // DataSource is reset to null before the new table is bound, so the lookup drops the
            // previous binding first.
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[1].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();


            Koneksi.sqlReader.Close();
            // Preselects the first active sales person so the lookup has a value before the user
            // picks one.
            lookupsales.ItemIndex = 0;
        }

        /// <summary>
        /// Fills the customer lookup, with kodepelanggan as value and namapelanggan as display.
        /// kodetingkat must stay in the query because the change handler reads it with
        /// GetColumnValue.
        /// </summary>
        public void isilookupsupplier()
        {
            DataTable dt = new DataTable();

            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodepelanggan, namapelanggan, alamat, telp, jalursales, kodetingkat from mspelanggan order by kodepelanggan";
                using (var withBlock = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    withBlock.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }

            var lookup = lookupsupplier;
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();


            Koneksi.sqlReader.Close();
            // Changing ItemIndex changes EditValue, which runs lookupsupplier_EditValueChanged_1
            // and fills the due date, the overdue count and the receivable labels for the first
            // customer.
            lookupsupplier.ItemIndex = 0;
        }

        /// <summary>
        /// Defines the 20 list columns whose positions are the cell indexes used everywhere else: 0
        /// Kode Barang, 1 Nama Barang, 2 Qty, 3 Satuan, 4 Harga Satuan, 5 to 7 discounts, 8
        /// Potongan, 9 Total Harga, 10 PPN, 11 Pajak Detail, 12 to 14 account codes, 15 konversi,
        /// 16 hbkonversi, 17 KA Potongan, 18 Lokasi, 19 ID. Columns of width 0 are hidden but still
        /// hold data. Columns.Add appends, so a second call would duplicate every column; only Load
        /// calls it.
        /// </summary>
        public void list_view()
        {
            //ListView 
            kodepelanggan.View = View.Details;
            kodepelanggan.GridLines = true;

            // Format ListView Columns

            // Kode Barang
            kodepelanggan.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
            // Nama Barang
            kodepelanggan.Columns.Add("Nama Barang", 280, HorizontalAlignment.Left);
            // Qty
            kodepelanggan.Columns.Add("Qty", 80, HorizontalAlignment.Right);
            // Satuan
            kodepelanggan.Columns.Add("Satuan", 80, HorizontalAlignment.Left);
            // Harga Satuan
            kodepelanggan.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
            // D1
            kodepelanggan.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
            // D2
            kodepelanggan.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
            // D3
            kodepelanggan.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
            //Potongan
            kodepelanggan.Columns.Add("Potongan", 100, HorizontalAlignment.Right);
            // Harga Total
            kodepelanggan.Columns.Add("Total Harga", 100, HorizontalAlignment.Right);
            // PPN
            kodepelanggan.Columns.Add("PPN", 0, HorizontalAlignment.Left);
            // Pajak Detail
            kodepelanggan.Columns.Add("Pajak Detail", 0, HorizontalAlignment.Right);
            // KA Penjualan
            kodepelanggan.Columns.Add("KA Penjualan", 0, HorizontalAlignment.Left);
            // KA HPP
            kodepelanggan.Columns.Add("KA HPP", 0, HorizontalAlignment.Left);
            // KA Persediaan
            kodepelanggan.Columns.Add("KA Persediaan", 0, HorizontalAlignment.Left);
            //konversi
            kodepelanggan.Columns.Add("konversi", 0, HorizontalAlignment.Right);
            //hbkonversi
            kodepelanggan.Columns.Add("hbkonversi", 0, HorizontalAlignment.Right);
            // KA Potongan
            kodepelanggan.Columns.Add("KA Potongan", 0, HorizontalAlignment.Left);
            // Lokasi
            kodepelanggan.Columns.Add("Lokasi", 100, HorizontalAlignment.Left);
            // ID
            kodepelanggan.Columns.Add("ID", 100, HorizontalAlignment.Left);
        }
        /// <summary>
        /// Shows the last three price records for the chosen customer and item, newest first, in
        /// GridControl2. It runs on every text change of the item name through
        /// TextBox1_TextChanged, and it takes the item from Koneksi.kodebarang, not from the typed
        /// text.
        /// </summary>
        public void carihistoriharga()
        {
            try{
            Koneksi.bukaDB();
                    // Uses Koneksi.konek as its connection rather than the shared sqlConnection.
                    MySqlDataAdapter adapter = new MySqlDataAdapter("select tanggalfaktur as tgl, satuan, hargasatuan, round(diskon1,0) as disc1, round(diskon2,0) as disc2, round(diskon3,0) as disc3, round(potongan,0) as pot from vwhistorihargasi where kodepelanggan = @kodepelanggan and kodebarang = @kodebarang order by tanggalfaktur desc limit 3", Koneksi.konek);
                    adapter.SelectCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
                    adapter.SelectCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);

                    DataTable dt = new DataTable();
                    adapter.Fill(dt);
                    GridControl2.DataSource = dt;
                    // The numeric format needs a grid column named hargasatuan, which the grid
                    // creates from the query column of that name.
                    GridView2.Columns["hargasatuan"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                    GridView2.Columns["hargasatuan"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // Only the message is shown here, while the other methods show the full exception
                // text.
                MsgBox(ex.Message, Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
        }

        /// <summary>
        /// Enter in the unit box moves on to the first discount. The Enter chain runs qty, price,
        /// unit, discounts 1 to 3, then potongan, where Enter adds the line.
        /// </summary>
        private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtdiskon1.Focus();
            }
        }

        /// <summary>
        /// Handler for text changes in txtnmbarang, wired in the designer. It fires on every
        /// keystroke, and also when bersihdetail clears the name or a double-click fills it, and
        /// each time it runs the four lookups in this order.
        /// </summary>
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            isisatuan();
            carihistoriharga();
            isiakun();
            isidiskon();
        }

        /// <summary>
        /// Builds a filter for the item list form. Spaces become % wildcards, and single quotes are
        /// doubled so the quoted filter literal stays valid. Example: typing "ab cd" gives
        /// [NamaBarang] like '%ab%cd%' or the same test on [KodeBarang], which matches text where
        /// ab appears before cd.
        /// </summary>
        public void cari_barang()
        {
            string word;
            word = txtnmbarang.Text.Replace(" ", "%").Replace("'", "''");

            TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.GridView1.ActiveFilterString = "[NamaBarang] like " + "'%" + word + "%'" + " or [KodeBarang] like " + "'%" + word + "%'";
        }

        /// <summary>
        /// Enter in the item name opens the item list with the filter applied; Koneksi.transaksi is
        /// set to SI before the list form is shown.
        /// </summary>
        private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                Koneksi.transaksi = "SI";
                cari_barang();
                TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.Show();
                TALDEDOR.My.MyProject.Forms.FLISTBARANGJUAL.Focus();
            }
        }

        /// <summary>
        /// Closes only after a Yes answer; rows not yet saved are discarded with the form.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari SI?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Fills the warehouse lookup from mslokasi rows with dlt = '0'. Its value member
        /// kodelokasi is what isitabel stores in cell 18 and what the double-click handler puts
        /// back as EditValue.
        /// </summary>
        public void isilookupgudang()
        {
            DataTable dt = new DataTable();

            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where dlt = '0' order by kodelokasi";
                using (var withBlock = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    withBlock.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }

            var lookup = LookUpEdit1;
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();

            Koneksi.sqlReader.Close();
            LookUpEdit1.ItemIndex = 0;
        }


        /// <summary>
        /// An emptied discount box is reset to 0. Setting Text inside its own TextChanged raises
        /// the event again, so hitungtotal runs once for the new 0 and once more when the outer
        /// call continues.
        /// </summary>
        private void txtdiskon1_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtdiskon1.Text, "", false) == 0)
            {
                txtdiskon1.Text = Conversions.ToString(0);
            }
            hitungtotal();
        }

        private void txtdiskon2_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtdiskon2.Text, "", false) == 0)
            {
                txtdiskon2.Text = Conversions.ToString(0);
            }
            hitungtotal();
        }

        private void txtdiskon3_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtdiskon3.Text, "", false) == 0)
            {
                txtdiskon3.Text = Conversions.ToString(0);
            }
            hitungtotal();
        }

        /// <summary>
        /// Sets pajak_detail to 10 percent of txttotal when Koneksi.PPN is exactly Y (a binary,
        /// case-sensitive comparison), and to 0 otherwise. Example: txttotal 250000 gives 25000.
        /// The value passes through double, and Convert.ToDecimal of a double keeps at most 15
        /// significant digits.
        /// </summary>
        public void hitungpajakdetail()
        {
            if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
            {
                pajak_detail = Convert.ToDecimal(0.1 * Convert.ToDouble(Conversions.ToDecimal(txttotal.Text)));
            }
            else
            {
                pajak_detail = Conversions.ToDecimal(0);
            }
        }

        /// <summary>
        /// Appends the line in the editor as a new list row, with cells in list_view order. The tax
        /// is computed first so that cell 11 matches the current total.
        /// </summary>
        public void isitabel()
        {
            hitungpajakdetail();

            ListViewItem lvw = new ListViewItem();
            lvw.Text = Koneksi.kodebarang;
            lvw.SubItems.Add(txtnmbarang.Text);
            lvw.SubItems.Add(txtqty.Text);
            lvw.SubItems.Add(cbosatuan.Text);
            lvw.SubItems.Add(txtharga.Text);
            lvw.SubItems.Add(txtdiskon1.Text);
            lvw.SubItems.Add(txtdiskon2.Text);
            lvw.SubItems.Add(txtdiskon3.Text);
            lvw.SubItems.Add(txtpotongan.Text);
            lvw.SubItems.Add(txttotal.Text);
            lvw.SubItems.Add(Koneksi.PPN);
            lvw.SubItems.Add(Conversions.ToString(pajak_detail));
            lvw.SubItems.Add(kodeakunpenjualan);
            lvw.SubItems.Add(kodeakunhpp);
            lvw.SubItems.Add(kodeakunpersediaan);
            lvw.SubItems.Add(Conversions.ToString(konversi));
            lvw.SubItems.Add(Conversions.ToString(hbkonversi));
            lvw.SubItems.Add(kodeakunpotongan);
            // The location is the kodelokasi column of the selected warehouse.
            lvw.SubItems.Add(((object)LookUpEdit1.GetColumnValue("kodelokasi")).ToString());
            // Cell 19 gets the row count from before the add, so with 3 rows present the new row
            // gets 3.
            lvw.SubItems.Add(Conversions.ToString(kodepelanggan.Items.Count));
            kodepelanggan.Items.Add(lvw);
        }

        /// <summary>
        /// Resets the line editor after a row is added. Each Text assignment raises that box's
        /// TextChanged, so clearing the name runs the lookups in TextBox1_TextChanged and resetting
        /// the discounts runs hitungtotal.
        /// </summary>
        public void bersihdetail()
        {
            Koneksi.kodebarang = "";
            txtnmbarang.Text = "";
            txtqty.Text = Conversions.ToString(0);
            cbosatuan.Properties.Items.Clear();
            txtharga.Text = Conversions.ToString(0);
            txtdiskon1.Text = Conversions.ToString(0);
            txtdiskon2.Text = Conversions.ToString(0);
            txtdiskon3.Text = Conversions.ToString(0);
            txtpotongan.Text = Conversions.ToString(0);
            txttotal.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Enter on potongan ends the Enter chain. With no item name, focus returns to the name and
        /// nothing is added; otherwise the row is added before the editor is cleared, because
        /// isitabel reads the editor fields.
        /// </summary>
        private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                if (Operators.CompareString(txtnmbarang.Text, "", false) == 0)
                {
                    txtnmbarang.Focus();
                    return;
                }
                isitabel();
                bersihdetail();
                // The item counter label follows the number of rows in the list.
                lblitem.Text = Conversions.ToString(kodepelanggan.Items.Count);
                hitungsub();
            }
        }

        /// <summary>
        /// Handler for a double-click on the lines list. It copies the selected row's cells back
        /// into the editor and the hidden fields, then removes the row, so Enter on potongan adds
        /// it again at the end with a new ID cell. It expects a selected row; SelectedItems[0]
        /// throws when there is none.
        /// </summary>
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            Koneksi.kodebarang = (kodepelanggan.SelectedItems[0].SubItems[0].Text);
            // Setting the name fires TextBox1_TextChanged, whose lookups run before the quantity,
            // price and discount fields below are filled.
            txtnmbarang.Text = (kodepelanggan.SelectedItems[0].SubItems[1].Text);
            // Numeric cells go through ToDecimal and back to text, so they must parse as numbers
            // in the current culture.
            txtqty.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[2].Text));
            cbosatuan.Text = (kodepelanggan.SelectedItems[0].SubItems[3].Text);
            txtharga.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[4].Text));
            txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[5].Text));
            txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[6].Text));
            txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[7].Text));
            txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[8].Text));
            txttotal.Text = Conversions.ToString(Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[9].Text));

            // The row's own PPN flag and tax replace the shared Koneksi.PPN and pajak_detail, so
            // hitungpajakdetail uses the row's flag when the line is added again.
            Koneksi.PPN = (kodepelanggan.SelectedItems[0].SubItems[10].Text);
            pajak_detail = Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[11].Text);
            kodeakunpenjualan = (kodepelanggan.SelectedItems[0].SubItems[12].Text);
            kodeakunhpp = (kodepelanggan.SelectedItems[0].SubItems[13].Text);
            kodeakunpersediaan = (kodepelanggan.SelectedItems[0].SubItems[14].Text);
            konversi = Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[15].Text);
            hbkonversi = Conversions.ToDecimal(kodepelanggan.SelectedItems[0].SubItems[16].Text);
            kodeakunpotongan = (kodepelanggan.SelectedItems[0].SubItems[17].Text);
            // EditValue takes the stored kodelokasi, which is the warehouse lookup's value member.
            LookUpEdit1.EditValue = kodepelanggan.SelectedItems[0].SubItems[18].Text;
            kodepelanggan.SelectedItems[0].Remove();
            lblitem.Text = Conversions.ToString(kodepelanggan.Items.Count);
            hitungsub();
        }

        /// <summary>
        /// Computes the next edit number for this invoice into Koneksi.editan: the jumlahedit of
        /// the newest xyz row for the code plus one, or 1 when there is none. Example: a latest
        /// jumlahedit of 2 gives 3.
        /// </summary>
        public void ambiledit()
        {

            // Any reader still open on the shared connection is closed first.
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            //mencari jumlah edit
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.editan = 0;
            Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    // The query is limited to one row, so this loop reads at most one value.
                    Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
                }
            }
            Koneksi.sqlReader.Close();
            Koneksi.editan = Koneksi.editan + 1;
        }
        /// <summary>
        /// Logs an edit in xyz with status EDIT PENJUALAN, the user code and name from the Form1
        /// captions, the edit number from ambiledit and the current time. simpan also calls
        /// ambiledit just before this; both calls read the same table, so they give the same
        /// number.
        /// </summary>
        public void edittrhistori()
        {
            ambiledit();
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'EDIT PENJUALAN', @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(Koneksi.editan));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                // The insert runs through ExecuteReader; Read finds no rows, and only the reader
                // is closed afterwards.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Logs the first save of a new invoice in xyz with status SIMPAN PENJUALAN and edit number
        /// 0. Errors are shown and not passed on, so the invoice already saved stays saved.
        /// </summary>
        public void tambahtrhistori()
        {
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'SIMPAN PENJUALAN', 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// SIMPAN goes through the credit check in CEKLIMIT, which decides whether simpan runs.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            CEKLIMIT();
        }

        /// <summary>
        /// Loads four header account codes from mssetupakun for form PENJUALAN, each by its
        /// deskripsi. If several rows match, the last one read wins; if none match, the field keeps
        /// its earlier value. These commands have no parameters, and the shared command is reused
        /// by changing only its text.
        /// </summary>
        public void isiakunheader()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            //mencari kode akun biaya
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BIAYA'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    kodeakunbiaya = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            //mencari kode akun ppn
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN PPN'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    kodeakunppn = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();

            Koneksi.bukaDB();
            //mencari kode akun potongan
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // This overwrites kodeakunpotongan, so the setup-table value is the one simpan writes
            // into every detail row.
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN POTONGAN'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    kodeakunpotongan = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            //mencari kode akun bayar
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BAYAR'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    kodeakuntotal = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
        }
        /// <summary>
        /// Credit check before saving: finds the oldest invoice of the chosen customer with status
        /// Kredit and counts the days from its invoice date to now. Under 120 days, or with no such
        /// invoice (selisih stays 0), simpan runs directly. At 120 days or more,
        /// Koneksi.ambilpasswordEdit runs, and simpan follows only when Koneksi.bisahapus is true.
        /// Example: an oldest credit invoice 150 days old takes the password path.
        /// </summary>
        public void CEKLIMIT()
        {
            double selisih = 0;
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();

            //mencari tanggal nota pertama kredit yang belum lunas
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Ordering by tanggalfaktur with limit 1 returns only the oldest credit invoice.
            Koneksi.sqlCommand.CommandText = "select tanggalfaktur from trsiheader where kodepelanggan = @kodepelanggan and status = 'Kredit' order by tanggalfaktur limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();

            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    // The date goes through its string form, so it must parse in the current
                    // culture.
                    DateTime tgl1 = Conversions.ToDate(Koneksi.sqlReader["tanggalfaktur"].ToString());

                    selisih = DateAndTime.DateDiff(Microsoft.VisualBasic.DateInterval.Day, tgl1, DateAndTime.Now, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1);
                }
            }
            if (selisih < 120)
            {
                simpan();
            }
            else if (selisih >= 120)
            {
                Koneksi.ambilpasswordEdit();
                if (!Koneksi.bisahapus)
                {
                    return;
                }
                simpan();
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Writes the invoice. If no header row exists for txtkodepo, it inserts one and logs a
        /// save; otherwise it updates the header and logs an edit. In both paths the detail rows
        /// for the code are deleted and every list row is inserted again inside one transaction.
        /// Any failure shows the exception and returns with the form still open, which skips the
        /// refresh, printing and closing.
        /// </summary>
        public void simpan()
        {
            // Account codes are loaded first because the header and detail writes below use them.
            isiakunheader();

            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trsiheader where kodesi = @kodesi", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // HasRows tells whether the code already exists, which chooses between the insert and
            // update paths.
            if (Koneksi.sqlReader.HasRows == false)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // A new header is always stored with status KREDIT. It is written before and
                    // outside the transaction below, so a later rollback of the detail rows leaves
                    // this header in place.
                    Koneksi.sqlCommand = new MySqlCommand("insert into trsiheader(kodesi, tanggalcreated, kodepelanggan, kodesales, status, biaya, tanggaledit, tanggalfaktur, tanggaljatuhtempo, kodeakunpajak, kodeakunbiaya, kodeakuntotal, kodedivisi) values(@kodesi, @tanggalcreated, @kodepelanggan, @kodesales, 'KREDIT', @biaya, @tanggaledit, @tanggalfaktur, @tanggaljatuhtempo, @kodeakunpajak, @kodeakunbiaya, @kodeakuntotal, @kodedivisi)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesales", lookupsales.GetColumnValue("kodesales").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(txtbiaya.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    // The invoice date keeps the time of dttanggal.Value; the due date is stored
                    // as a date only.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempo.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", kodeakunppn ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", kodeakunbiaya ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", kodeakuntotal ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", ((BarItem)My.MyProject.Forms.Form1.divisi).Caption);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();

                // The transaction covers the delete of the old detail rows and every insert below;
                // a failed step rolls all of them back.
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("delete from trsidetail where kodesi = @kodesi", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }
                Koneksi.sqlReader.Close();

                // simpan detail penjualan
                for (var i = 0; i <= kodepelanggan.Items.Count - 1; i++)
                {
                    // For each row, konversi and hbkonversi start from cells 15 and 16 and are
                    // replaced by msbarangkonversi values when the item and unit have a row there.
                    // Example: the cells hold 1 and 5000 and the master row for that unit holds 12
                    // and 60000, so 12 and 60000 are saved.
                    Koneksi.sqlReader.Close();
                    Koneksi.bukaDB();
                    konversi = Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[15].Text);
                    hbk = Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[16].Text);
                    Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                    Koneksi.sqlCommand.CommandType = CommandType.Text;
                    Koneksi.sqlCommand.CommandText = "select konversi, hjkonversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan";
                    Koneksi.sqlCommand.Parameters.Clear();
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", kodepelanggan.Items[i].SubItems[0].Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", kodepelanggan.Items[i].SubItems[3].Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    if (Koneksi.sqlReader.HasRows == true)
                    {
                        while (Koneksi.sqlReader.Read() == true)
                        {
                            hbk = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                            konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                        }
                        Koneksi.sqlReader.Close();
                    }

                    Koneksi.sqlReader.Close();
                    try
                    {
                        // Cells map by list_view index. Cell 19 (ID) is not saved, and
                        // kodeakunpotongan comes from the header field for every row.
                        Koneksi.sqlCommand = new MySqlCommand("insert into trsidetail(kodesi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodeakunpotongan, kodelokasi, PPN) values(@kodesi, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi, @kodeakunpotongan, @kodelokasi, @PPN)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", kodepelanggan.Items[i].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[2].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", kodepelanggan.Items[i].SubItems[3].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[4].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[5].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[6].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[7].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[8].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[9].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[11].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", kodepelanggan.Items[i].SubItems[12].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", kodepelanggan.Items[i].SubItems[13].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", kodepelanggan.Items[i].SubItems[14].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(konversi));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hbkonversi", Conversions.ToString(hbk));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpotongan", kodeakunpotongan ?? "");
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", kodepelanggan.Items[i].SubItems[18].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", kodepelanggan.Items[i].SubItems[10].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                // Commit comes first, then the history row, so a failure while logging does not
                // undo the committed invoice.
                trans.Commit();
                tambahtrhistori();
            }
            else
            {
                // Existing invoice: the edit number is computed before the header update. The
                // update leaves status and tanggalcreated unchanged.
                ambiledit();
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("update trsiheader set kodepelanggan = @kodepelanggan, kodesales = @kodesales, biaya = @biaya, tanggaledit = @tanggaledit, tanggalfaktur = @tanggalfaktur, tanggaljatuhtempo = @tanggaljatuhtempo, kodeakunbiaya = @kodeakunbiaya, kodeakunpajak = @kodeakunpajak, kodeakuntotal = @kodeakuntotal, kodedivisi = @kodedivisi where kodesi = @kodesi", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", lookupsupplier.GetColumnValue("kodepelanggan").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesales", lookupsales.GetColumnValue("kodesales").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(txtbiaya.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempo.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", kodeakunbiaya ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpajak", kodeakunppn ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakuntotal", kodeakuntotal ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", ((BarItem)My.MyProject.Forms.Form1.divisi).Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();

                // Same replace-all detail write as the insert path.
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("delete from trsidetail where kodesi = @kodesi", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }
                Koneksi.sqlReader.Close();

                // simpan detail penjualan
                for (var i = 0; i <= kodepelanggan.Items.Count - 1; i++)
                {
                    Koneksi.sqlReader.Close();
                    Koneksi.bukaDB();
                    konversi = Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[15].Text);
                    hbk = Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[16].Text);
                    Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                    Koneksi.sqlCommand.CommandType = CommandType.Text;
                    Koneksi.sqlCommand.CommandText = "select konversi, hjkonversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan";
                    Koneksi.sqlCommand.Parameters.Clear();
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", kodepelanggan.Items[i].SubItems[0].Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", kodepelanggan.Items[i].SubItems[3].Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    if (Koneksi.sqlReader.HasRows == true)
                    {
                        while (Koneksi.sqlReader.Read() == true)
                        {
                            hbk = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                            konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                        }
                        Koneksi.sqlReader.Close();
                    }

                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trsidetail(kodesi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodeakunpotongan, kodelokasi, PPN) values(@kodesi, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi, @kodeakunpotongan, @kodelokasi, @PPN)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", kodepelanggan.Items[i].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[2].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", kodepelanggan.Items[i].SubItems[3].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[4].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[5].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[6].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[7].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[8].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[9].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToString(Conversions.ToDecimal(kodepelanggan.Items[i].SubItems[11].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", kodepelanggan.Items[i].SubItems[12].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", kodepelanggan.Items[i].SubItems[13].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", kodepelanggan.Items[i].SubItems[14].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToString(konversi));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hbkonversi", Conversions.ToString(hbk));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpotongan", kodeakunpotongan ?? "");
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", kodepelanggan.Items[i].SubItems[18].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@PPN", kodepelanggan.Items[i].SubItems[10].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        MsgBox(ex.ToString(), Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                trans.Commit();

                edittrhistori();
            }
            // Both successful paths end here: tutupSO, a refresh of the sales list form, printing
            // when Print is checked (it starts checked), then Close.
            Koneksi.sqlReader.Close();
            tutupSO();
            My.MyProject.Forms.FLISTPENJUALAN.data_record();
            if (CheckBox1.Checked)
            {
                cetakIN();
            }
            Close();
        }

        /// <summary>
        /// list_view must run before any rows are loaded into the list. The first selection in
        /// isilookupsupplier already triggers the customer handler, which reads dttanggal.
        /// </summary>
        private void FEDITPENJUALAN_Load(object sender, EventArgs e)
        {
            list_view();
            isilookupsupplier();
            isisales();
            isilookupgudang();
        }

        /// <summary>
        /// Fills dttable with the vwinvoices rows for the current code, to serve as the report data
        /// source. The adapter opens a closed connection itself and closes it again after Fill, so
        /// this works with the new connection object that cetakIN creates just before.
        /// </summary>
        public void data_record_invoices()
        {
            using (DataSet ds = new DataSet())
            {
                MySqlCommand cmd = new MySqlCommand("select * from vwinvoices where kodesi = @kodesi", Koneksi.sqlConnection);
                cmd.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                MySqlDataAdapter adapt = new MySqlDataAdapter(cmd);
                ds.Tables.Clear();

                adapt.Fill(ds, "vwinvoices");
                dttable = null;
                dttable = ds.Tables["vwinvoices"];
            }
        }

        private void lookupsales_EditValueChanged(object sender, EventArgs e)
        {
        }

        private void LookUpEdit1_EditValueChanged(object sender, EventArgs e)
        {
        }

        private void kodepelanggan_SelectedIndexChanged(object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// On a customer change it stores the price tier and shows the code, sets the due date from
        /// the customer's limithari, then shows the number of overdue KREDIT invoices and the
        /// receivable. Each query reuses the shared command after clearing its parameters.
        /// </summary>
        private void lookupsupplier_EditValueChanged_1(object sender, EventArgs e)
        {
            tingkatharga = ((object)lookupsupplier.GetColumnValue("kodetingkat")).ToString();
            lblkodepelanggan.Text = ((object)lookupsupplier.GetColumnValue("kodepelanggan")).ToString();
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = System.Data.CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mspelanggan where kodepelanggan = @kodepelanggan";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", ((object)lookupsupplier.GetColumnValue("kodepelanggan")).ToString());
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            int limit = default;
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    // With no mspelanggan row, limit stays 0 and the due date equals the invoice
                    // date.
                    limit = Conversions.ToInteger(Koneksi.sqlReader["limithari"]);
                }
            }
            Koneksi.sqlReader.Close();
            // The due date is the invoice date plus limithari days; with limithari 30 it lands 30
            // days after dttanggal. The value passes through text in both directions.
            dtjatuhtempo.Text = Conversions.ToString(DateAndTime.DateAdd("d", (double)limit, dttanggal.Text));
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Counts this customer's KREDIT invoices whose due date has already passed.
            Koneksi.sqlCommand.CommandText = "select count(kodesi) as tunggakkannota from trsiheader where status = 'KREDIT' and tanggaljatuhtempo < now() and kodepelanggan = @kodepelanggan";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", ((object)lookupsupplier.GetColumnValue("kodepelanggan")).ToString());
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    lblstatus.Text = Conversions.ToString(Koneksi.sqlReader["tunggakkannota"]);
                }
            }
            Koneksi.sqlReader.Close();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select piutang from vwpelanggan where kodepelanggan = @kodepelanggan";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepelanggan", ((object)lookupsupplier.GetColumnValue("kodepelanggan")).ToString());
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read() == true)
                {
                    // Format #,###.## groups thousands and shows at most two decimals, so
                    // 1234567.5 shows as 1,234,567.5 with the current culture's separators; a zero
                    // balance shows as an empty string.
                    lblpiutang.Text = Strings.Format(RuntimeHelpers.GetObjectValue(Koneksi.sqlReader["piutang"]), "#,###.##");
                }
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Cek Nomor SI replaces txtkodepo with a newly generated code. Because simpan chooses
        /// insert or update by that code, a save afterwards takes the insert path for the new code.
        /// </summary>
        private void Button3_Click(object sender, EventArgs e)
        {
            kodeotomatis();
        }

        /// <summary>
        /// Prints the invoice. It reads company details and an optional footnote from ini files
        /// under Koneksi.myPath, replaces Koneksi.sqlConnection with a new connection built from
        /// the stored server settings, loads the invoice rows and sends the INVOICE report to the
        /// default printer.
        /// </summary>
        public void cetakIN()
        {
            Koneksi.sr = File.OpenText(Koneksi.myPath + "Perusahaan.ini");
            // Each pass reads four lines, so a file with more than four lines leaves the last
            // group in the fields. A line count that is not a multiple of four makes ReadLine
            // return null, and Trim then throws before the try below.
            while (Koneksi.sr.Peek() != -1)
            {
                namaperusahaan = Koneksi.sr.ReadLine().Trim();
                alamatperusahaan = Koneksi.sr.ReadLine().Trim();
                telp = Koneksi.sr.ReadLine().Trim();
                email = Koneksi.sr.ReadLine().Trim();
            }
            Koneksi.sr.Close();

            if (File.Exists(Koneksi.myPath + "footnote.ini"))
            {
            Koneksi.sr = File.OpenText(Koneksi.myPath + "footnote.ini");
            while (Koneksi.sr.Peek() != -1)
            {
                // Only the last line of footnote.ini is kept.
                footnote = Koneksi.sr.ReadLine().Trim();
            }
            Koneksi.sr.Close();
            }
            Koneksi.sqlReader.Close();

            // The shared connection is replaced, so code that later reads Koneksi.sqlConnection
            // gets this new object, which starts closed.
            Koneksi.sqlConnection = new MySqlConnection("SERVER = '" + Koneksi.namaserver + "';USERID = '" + Koneksi.userid + "'; PASSWORD = '" + Koneksi.password + "';DATABASE = '" + Koneksi.database + "'; Convert Zero Datetime = True; Allow Zero Datetime = True;");

            try
            {
                this.Cursor = Cursors.WaitCursor;
                data_record_invoices();
                INVOICE lap = new INVOICE();

                // A new PrinterSettings refers to the system default printer, and the report is
                // given that printer's name.
                System.Drawing.Printing.PrinterSettings Bunny = new System.Drawing.Printing.PrinterSettings();
                lap.DataSource = dttable;
                lap.DataMember = lap.DataMember;
                lap.PrinterName = Bunny.PrinterName;
                // The footnote text goes into the npwp parameter. All five parameters are hidden
                // from the parameter panel, so printing does not prompt for them.
                lap.namaperusahaan.Value = (object)namaperusahaan;
                lap.telp.Value = (object)telp;
                lap.alamat.Value = (object)alamatperusahaan;
                lap.npwp.Value = (object)footnote;
                lap.namaperusahaan.Visible = false;
                lap.telp.Visible = false;
                lap.footnote.Visible = false;
                lap.npwp.Visible = false;
                lap.alamat.Visible = false;
                lap.CreateDocument(true);
                lap.Print("");
                // The cursor is restored on both the success path and the error path.
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.Cursor = Cursors.Default;
                MessageBox.Show(ex.Message);
            }
        }
        /// <summary>
        /// Same print flow as cetakIN, but for the SuratJalan report, without company details and
        /// without reading the ini files.
        /// </summary>
        public void cetakSJ()
        {
            Koneksi.sqlConnection = new MySqlConnection("SERVER = '" + Koneksi.namaserver + "';USERID = '" + Koneksi.userid + "'; PASSWORD = '" + Koneksi.password + "';DATABASE = '" + Koneksi.database + "'; Convert Zero Datetime = True; Allow Zero Datetime = True;");

            try
            {
                this.Cursor = Cursors.WaitCursor;
                data_record_invoices();
                SuratJalan lap = new SuratJalan();

                System.Drawing.Printing.PrinterSettings Bunny = new System.Drawing.Printing.PrinterSettings();
                lap.DataSource = dttable;
                lap.DataMember = lap.DataMember;
                lap.PrinterName = Bunny.PrinterName;
                lap.CreateDocument(true);
                lap.Print("");
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.Cursor = Cursors.Default;
                MessageBox.Show(ex.Message);
            }
        }

        /// <summary>
        /// Enter chain step from quantity to price.
        /// </summary>
        private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtharga.Focus();
            }
        }

        /// <summary>
        /// Enter chain step from price to the unit box.
        /// </summary>
        private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                cbosatuan.Focus();
            }
        }

        /// <summary>
        /// Enter chain step from the second discount to the third.
        /// </summary>
        private void txtdiskon2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtdiskon3.Focus();
            }
        }

        /// <summary>
        /// Enter chain step from the first discount to the second.
        /// </summary>
        private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtdiskon2.Focus();
            }
        }

        /// <summary>
        /// Enter chain step from the third discount to potongan, where the next Enter adds the
        /// line.
        /// </summary>
        private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                txtpotongan.Focus();
            }
        }

        /// <summary>
        /// Leaving the name box runs isidiskon again; TextBox1_TextChanged also calls it on every
        /// change.
        /// </summary>
        private void txtnmbarang_Leave(object sender, EventArgs e)
        {
            isidiskon();
        }
    }
}
