/*
 * Edits one purchase order. Detail lines are held in ListView1, loaded by data_record from
 * vwpodetail or typed into the entry row. Enter moves focus along that row, and Enter in
 * txtpotongan appends the row to the list. Saving writes the header to trpoheader, replaces every
 * trpodetail row inside a transaction and logs a history row in xyz. All database work goes
 * through the shared static Koneksi members (sqlConnection, sqlCommand, sqlReader, kodebarang,
 * PPN, editan), which each method overwrites in turn. That is why almost every step closes
 * Koneksi.sqlReader before running a new command on the same connection.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using TALDEDOR.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using DevExpress.XtraEditors;
using System.Data;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraEditors.Controls;
namespace TALDEDOR
{
    public partial class FEDITORDERPEMBELIAN : XtraForm
    {

        /// <summary>
        /// Load is hooked before InitializeComponent, so FEDITORDERPEMBELIAN_Load runs once the
        /// designer controls exist.
        /// </summary>
        public FEDITORDERPEMBELIAN()
        {
            Load += FEDITORDERPEMBELIAN_Load;
            // Scratch row buffer for data_record. It is reused for every row, and each
            // ListViewItem built from it receives one subitem per slot, so loaded items carry 101
            // subitems of which only the first 18 are read back.
            itemcool = new string[101];
            InitializeComponent();
        }

        /// <summary>
        /// Tax for the line in the entry row. hitungpajakdetail computes it, or
        /// ListView1_DoubleClick restores it, and isitabel stores it in subitem 11.
        /// </summary>
        private decimal pajak_detail;
        /// <summary>
        /// Added to the txtbiaya amount in ListView1_DoubleClick to produce the lbltotal text.
        /// </summary>
        private decimal totalbayar;
        /// <summary>
        /// The three account codes travel with the entry row: isitabel writes them to subitems 12
        /// to 14 and ListView1_DoubleClick reads them back.
        /// </summary>
        private string kodeakunpenjualan;
        private string kodeakunhpp;
        private string kodeakunpersediaan;
        private string[] itemcool;
        private decimal DPP;
        /// <summary>
        /// Unit conversion factor of the entry row, written to subitem 15 by isitabel and saved to
        /// trpodetail.konversi.
        /// </summary>
        private decimal konversi;
        private decimal hbkonversi;
        private string id;
        /// <summary>
        /// Replaces every ListView1 item with the detail rows of the PO whose code is in txtkodepo,
        /// sorted by namabarang. The select lists its 18 columns in the same order as list_view's
        /// headers, so SubItems[0..16] match what isitabel writes and what Button1_Click saves;
        /// slot 17 here holds the row id from the view.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi, id from vwpodetail where kodepo = @kodepo order by namabarang", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                // The reader is opened and closed before the adapter fills. A MySQL connection
                // allows only one open reader, so Fill has to wait until Close runs.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "vwpodetail");
                ListView1.Items.Clear();
                // For each row, only columns 0 to 17 are copied into itemcool. The remaining slots
                // are left as they were.
                int loopTo = Koneksi.ds.Tables[0].Rows.Count - 1;
                for (int i = 0; i <= loopTo; i++)
                {
                    int loopTo1 = Koneksi.ds.Tables[0].Columns.Count - 1;
                    for (int z = 0; z <= loopTo1; z++)
                        itemcool[z] = Koneksi.ds.Tables[0].Rows[i][z].ToString();
                    var ls = new ListViewItem(itemcool);
                    ListView1.Items.Add(ls);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            // Runs after the catch, so totals are recalculated even when loading failed and the
            // list was left empty or partly filled.
            hitungsub();
        }

        /// <summary>
        /// Builds the next PO code from the prefix "PO" + two-digit year + two-digit month + the
        /// last two characters of the division caption, eight characters in all. The query sorts
        /// matching headers by their last six digits, and the while loop keeps the last one read,
        /// so txtkodepo ends up with the highest code.
        /// </summary>
        public void kodeotomatis()
        {
            // cek otomatis
            string tanggal = Strings.Format(DateAndTime.Now, "MM");
            string tahun = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // left(kodepo, 8) only lines up with the prefix when the division caption contributes
            // exactly two characters.
            Koneksi.sqlCommand.CommandText = "Select * from trpoheader where left(kodepo, 8)= @prefix order by right(kodepo,6) asc";
            // The shared command may still hold parameters from an earlier use, so they are
            // cleared before @prefix is added.
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    txtkodepo.Text = Conversions.ToString(Koneksi.sqlReader["kodepo"]);
                // Takes the six-digit counter and adds one. If the highest code ends in 000041,
                // Val gives 41, plus 1 is 42, and the length-2 branch pads it to the prefix
                // followed by 000042.
                txtkodepo.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodepo.Text, 6)) + 1d);
                // Each branch pads the counter back to six digits. A counter of 999999 becomes
                // 1000000, which has seven digits and matches no branch, so txtkodepo keeps the
                // bare number.
                if (Strings.Len(txtkodepo.Text) == 1)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "00000" + txtkodepo.Text;
                else if (Strings.Len(txtkodepo.Text) == 2)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "0000" + txtkodepo.Text;
                else if (Strings.Len(txtkodepo.Text) == 3)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "000" + txtkodepo.Text;
                else if (Strings.Len(txtkodepo.Text) == 4)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "00" + txtkodepo.Text;
                else if (Strings.Len(txtkodepo.Text) == 5)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "0" + txtkodepo.Text;
                else if (Strings.Len(txtkodepo.Text) == 6)
                    txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + txtkodepo.Text;
            }
            else
            {
                // No code with this prefix exists yet, so numbering starts at 000001.
                txtkodepo.Text = "PO" + tahun + tanggal + Strings.Right(MyProject.Forms.Form1.divisi.Caption, 2) + "000001";
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Loads suppliers whose dlt is '0' into lookupsupplier. ValueMember and DisplayMember are
        /// both column 1 (namasupplier), so EditValue is the name. The supplier code is read with
        /// GetColumnValue("kodesupplier") in carihistory and Button1_Click.
        /// </summary>
        public void isilookupsupplier()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodesupplier, namasupplier, alamat, telp from mssupplier where dlt = '0' order by kodesupplier";
                using (MySqlDataAdapter daProduct = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    daProduct.Fill(dt);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            // Resetting DataSource to null before assigning dt makes the lookup take the new table
            // even when it is bound again.
            lookupsupplier.Properties.DataSource = null;
            lookupsupplier.Properties.DataSource = dt;
            // The binding below relies on the query having returned its four columns. Column
            // indexes are taken from dt, which is empty if Fill threw.
            lookupsupplier.Properties.ValueMember = dt.Columns[1].ColumnName;
            lookupsupplier.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookupsupplier.Properties.AutoSearchColumnIndex = 1;
            lookupsupplier.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
            lookupsupplier.Properties.BestFit();
            // Closes whatever reader the shared Koneksi.sqlReader field still holds from earlier
            // work. The adapter above does not use that field.
            Koneksi.sqlReader.Close();
            // Selects the first supplier so GetColumnValue has a row to read from.
            lookupsupplier.ItemIndex = 0;
        }

        /// <summary>
        /// Defines the 18 columns whose positions every other method reads by index. Width 0 hides
        /// PPN, tax, the account codes, konversi and ID while keeping them as data for saving. Each
        /// call appends another 18 columns, so it runs only from Load.
        /// </summary>
        public void list_view()
        {
            ListView1.View = System.Windows.Forms.View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Kode Barang", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Nama Barang", 270, HorizontalAlignment.Left);
            ListView1.Columns.Add("Qty", 80, HorizontalAlignment.Right);
            ListView1.Columns.Add("Satuan", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Harga Satuan", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 1", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 2", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Disc 3", 50, HorizontalAlignment.Right);
            ListView1.Columns.Add("Potongan", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Total Harga", 120, HorizontalAlignment.Right);
            ListView1.Columns.Add("PPN", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("Pajak Detail", 0, HorizontalAlignment.Right);
            ListView1.Columns.Add("KA Penjualan", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("KA HPP", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("KA Persediaan", 0, HorizontalAlignment.Left);
            ListView1.Columns.Add("Konversi", 0, HorizontalAlignment.Right);
            ListView1.Columns.Add("Lokasi", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("ID", 0, HorizontalAlignment.Left);
        }

        /// <summary>
        /// Shows up to three of the latest price records for the selected supplier and the current
        /// Koneksi.kodebarang, newest invoice date first, in GridControl2. It uses Koneksi.konek
        /// rather than sqlConnection. Failures show only the exception message, not the full text.
        /// </summary>
        public void carihistory()
        {
            MySqlDataAdapter dsx;
            try
            {
                Koneksi.bukaDB();
                dsx = new MySqlDataAdapter("select tanggalfaktur as tgl, satuan, hargasatuan from vwhistorihargapi where kodesupplier = @kodesupplier and kodebarang = @kodebarang order by tanggalfaktur desc limit 3", Koneksi.konek);
                dsx.SelectCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
                dsx.SelectCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                var ds = new DataTable();
                dsx.Fill(ds);
                GridControl2.DataSource = ds;
                // The column name comes from the query alias list. Renaming hargasatuan in the
                // select makes this lookup return null.
                GridView2.Columns["hargasatuan"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView2.Columns["hargasatuan"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Fires on every change to txtnmbarang, whether typed, cleared by bersihdetail or set by
        /// ListView1_DoubleClick. Each change reloads units, price history and account codes for
        /// whatever Koneksi.kodebarang holds at that moment.
        /// </summary>
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            isisatuan();
            carihistory();
            isiakun();
        }

        /// <summary>
        /// Filters the item picker grid on FLISTBARANGBELI. Quotes are doubled because the key sits
        /// inside a quoted filter literal. Spaces become %, so typing "kopi susu" matches any
        /// NamaBarang or Barcode containing "kopi" followed later by "susu".
        /// </summary>
        public void cari_barang()
        {
            string key = txtnmbarang.Text.Replace("'", "''").Replace(" ", "%");
            MyProject.Forms.FLISTBARANGBELI.GridView1.ActiveFilterString = "[NamaBarang] like '%" + key + "%' or [Barcode] like '%" + key + "%' ";
        }

        private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // Koneksi.transaksi is set to "PO" before the picker opens. The filter is applied
                // before Show, so the list appears already narrowed.
                Koneksi.transaksi = "PO";
                cari_barang();
                MyProject.Forms.FLISTBARANGBELI.Show();
                MyProject.Forms.FLISTBARANGBELI.Focus();
            }
        }

        /// <summary>
        /// Closes only after a Yes answer, without saving anything.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari PO?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Each discount box recalculates the line total on every text change, and so do the other
        /// two handlers below.
        /// </summary>
        private void txtdiskon1_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtdiskon2_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtdiskon3_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        /// <summary>
        /// Tax is 10% of txttotal when Koneksi.PPN is exactly "Y" (case-sensitive binary compare),
        /// and 0 otherwise. FormatNumber with 0 decimals rounds it, so a total of 12346 gives
        /// 1234.6 and a tax of 1235.
        /// </summary>
        public void hitungpajakdetail()
        {
            if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
                pajak_detail = Conversions.ToDecimal(Strings.FormatNumber(0.1d * Convert.ToDouble(Conversions.ToDecimal(txttotal.Text)), 0));
            else
                pajak_detail = 0m;
        }

        /// <summary>
        /// Appends the entry row to ListView1 in list_view's column order. Tax is computed first
        /// because subitem 11 needs pajak_detail.
        /// </summary>
        public void isitabel()
        {
            hitungpajakdetail();
            var ls = new ListViewItem();
            ls.Text = Koneksi.kodebarang;
            ls.SubItems.Add(txtnmbarang.Text);
            ls.SubItems.Add(txtqty.Text);
            ls.SubItems.Add(cbosatuan.Text);
            ls.SubItems.Add(txtharga.Text);
            ls.SubItems.Add(txtdiskon1.Text);
            ls.SubItems.Add(txtdiskon2.Text);
            ls.SubItems.Add(txtdiskon3.Text);
            ls.SubItems.Add(txtpotongan.Text);
            ls.SubItems.Add(txttotal.Text);
            ls.SubItems.Add(Koneksi.PPN);
            ls.SubItems.Add(Conversions.ToString(pajak_detail));
            ls.SubItems.Add(kodeakunpenjualan);
            ls.SubItems.Add(kodeakunhpp);
            ls.SubItems.Add(kodeakunpersediaan);
            ls.SubItems.Add(Conversions.ToString(konversi));
            // Stores the warehouse code, not its name, because LookUpEdit1 is bound with
            // kodelokasi as its first column.
            ls.SubItems.Add(LookUpEdit1.GetColumnValue("kodelokasi").ToString());
            // The slot headed ID receives the PO code here. Button1_Click does not save this slot.
            ls.SubItems.Add(txtkodepo.Text);
            ListView1.Items.Add(ls);
        }

        /// <summary>
        /// Resets the entry row after a line is added. Koneksi.kodebarang is cleared first, so the
        /// TextChanged handlers fired by the following assignments already see no selected item.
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
        /// Enter in txtpotongan ends the entry row. With no item name, focus returns to txtnmbarang
        /// and nothing is added.
        /// </summary>
        private void txtpotongan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (Operators.CompareString(txtnmbarang.Text, "", false) == 0)
                {
                    txtnmbarang.Focus();
                }
                else
                {
                    // Order matters here: isitabel must read the fields before bersihdetail clears
                    // them. The item count and totals are refreshed after the list changes.
                    isitabel();
                    bersihdetail();
                    lblitem.Text = Conversions.ToString(ListView1.Items.Count);
                    hitungsub();
                }
            }
        }

        /// <summary>
        /// Moves the selected line back into the entry row for editing and removes it from the
        /// list. Pressing Enter in txtpotongan adds it again as a new item at the end. Numbers go
        /// through ToDecimal and back to strings so the boxes get a plain number.
        /// </summary>
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            Koneksi.kodebarang = ListView1.SelectedItems[0].SubItems[0].Text;
            // Setting txtnmbarang fires TextBox1_TextChanged, which uses the Koneksi.kodebarang
            // value assigned on the line before.
            txtnmbarang.Text = ListView1.SelectedItems[0].SubItems[1].Text;
            txtqty.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[2].Text));
            cbosatuan.Text = ListView1.SelectedItems[0].SubItems[3].Text;
            txtharga.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[4].Text));
            txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[5].Text));
            txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[6].Text));
            txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[7].Text));
            txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[8].Text));
            txttotal.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[9].Text));
            // The line's own PPN flag replaces the shared Koneksi.PPN, so a later
            // hitungpajakdetail for this line uses the same setting.
            Koneksi.PPN = ListView1.SelectedItems[0].SubItems[10].Text;
            pajak_detail = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[11].Text);
            kodeakunpenjualan = ListView1.SelectedItems[0].SubItems[12].Text;
            kodeakunhpp = ListView1.SelectedItems[0].SubItems[13].Text;
            kodeakunpersediaan = ListView1.SelectedItems[0].SubItems[14].Text;
            konversi = Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[15].Text);
            // EditValue takes the warehouse code, which matches LookUpEdit1's ValueMember of
            // kodelokasi.
            LookUpEdit1.EditValue = ListView1.SelectedItems[0].SubItems[16].Text;
            ListView1.SelectedItems[0].Remove();
            lblitem.Text = Conversions.ToString(ListView1.Items.Count);
            hitungsub();
            // The format "#,##0.##" shows at most two decimals, so 1234567.5 appears as
            // 1,234,567.5 in a culture that uses a comma for grouping.
            lbltotal.Text = Strings.Format(totalbayar + Conversions.ToDecimal(txtbiaya.Text), "#,##0.##");
        }

        /// <summary>
        /// Loads the warehouses of the current division into LookUpEdit1. The code (column 0) is
        /// the value and the name (column 1) is displayed. The first entry is selected so isitabel
        /// always has a kodelokasi to read once rows exist.
        /// </summary>
        public void isilookupgudang()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "select kodelokasi, lokasi from mslokasi where kodedivisi = @kodedivisi order by kodelokasi";
                using (MySqlDataAdapter daProduct = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    daProduct.SelectCommand.Parameters.AddWithValue("@kodedivisi", MyProject.Forms.Form1.divisi.Caption);
                    daProduct.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            var lkp = LookUpEdit1;
            lkp.Properties.DataSource = null;
            lkp.Properties.DataSource = dt;
            lkp.Properties.ValueMember = dt.Columns[0].ColumnName;
            lkp.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lkp.Properties.AutoSearchColumnIndex = 1;
            lkp.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
            lkp.Properties.BestFit();
            Koneksi.sqlReader.Close();
            LookUpEdit1.ItemIndex = 0;
        }

        /// <summary>
        /// Columns are created before any rows can be added. Load only prepares the list and the
        /// two lookups; it neither loads detail rows nor assigns a PO code.
        /// </summary>
        private void FEDITORDERPEMBELIAN_Load(object sender, EventArgs e)
        {
            list_view();
            isilookupsupplier();
            isilookupgudang();
        }

        /// <summary>
        /// Sets Koneksi.editan to one more than the most recent jumlahedit logged in xyz for this
        /// PO. With no history row the count starts at 0, so the first edit becomes 1; after a row
        /// holding 3, it becomes 4.
        /// </summary>
        public void ambiledit()
        {
            // Closes the shared reader first, because the command below runs on the same
            // connection.
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.editan = 0;
            Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                    Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
            }

            Koneksi.sqlReader.Close();
            Koneksi.editan += 1;
        }

        /// <summary>
        /// Logs an 'EDIT PO' row with the count from ambiledit. Button1_Click has already called
        /// ambiledit, and no xyz row is written in between, so this second call yields the same
        /// number.
        /// </summary>
        public void edittrhistori()
        {
            ambiledit();
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'EDIT PO', @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(Conversions.ToDecimal(Koneksi.editan)));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                // The insert runs through ExecuteReader. Read returns no row, and the reader is
                // closed after the catch.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Logs a 'SIMPAN PO' row with jumlahedit 0. That row is what ambiledit later reads as the
        /// starting count for edits.
        /// </summary>
        public void tambahtrhistori()
        {
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, 'SIMPAN PO', 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var err = ex;
                Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Saves the PO. A header lookup by code chooses between inserting a new header and
        /// updating the existing one. Both paths then delete and re-insert every detail row in one
        /// transaction, write a history row, refresh FLISTORDERPEMBELIAN and close. Any error shows
        /// a message and returns, leaving the form open.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trpoheader where kodepo = @kodepo", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // HasRows tells whether a header with this code already exists, whatever Read
            // returned.
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // The header is written outside the transaction, so a later detail rollback
                    // leaves this header in place.
                    Koneksi.sqlCommand = new MySqlCommand("insert into trpoheader( kodepo, tanggalcreated, kodesupplier, status, biaya, subtotal, pajak, total, tanggaledit, kodedivisi) values(@kodepo, @tanggalcreated, @kodesupplier, 'ORDER', @biaya, @subtotal, @pajak, @total, @tanggaledit, @kodedivisi)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
                    // The totals are parsed back from the label texts, so they must stay strings
                    // that ToDecimal accepts in the current culture.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDecimal(lbltotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", MyProject.Forms.Form1.divisi.Caption);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var err = ex;
                    Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    return;
                }

                Koneksi.sqlReader.Close();
                // The transaction covers only the delete and the detail inserts below, so the PO's
                // detail rows are either all replaced or left as before.
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    // The header is new, but any detail rows already stored under this code are
                    // removed before the list is written.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trpodetail where kodepo = @kodepo", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var err = ex;
                    Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }

                Koneksi.sqlReader.Close();
                // Each list item becomes one trpodetail row from subitems 0 and 2 to 16; the name
                // in subitem 1 is not saved. An empty list leaves the header with no detail rows.
                int loopTo = ListView1.Items.Count - 1;
                for (int l = 0; l <= loopTo; l++)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trpodetail(kodepo, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodepo, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @ppn, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[l].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToDecimal(ListView1.Items[l].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", ListView1.Items[l].SubItems[3].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToDecimal(ListView1.Items[l].SubItems[4].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToDecimal(ListView1.Items[l].SubItems[5].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToDecimal(ListView1.Items[l].SubItems[6].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToDecimal(ListView1.Items[l].SubItems[7].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(ListView1.Items[l].SubItems[8].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToDecimal(ListView1.Items[l].SubItems[9].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@ppn", ListView1.Items[l].SubItems[10].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToDecimal(ListView1.Items[l].SubItems[11].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", ListView1.Items[l].SubItems[12].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", ListView1.Items[l].SubItems[13].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", ListView1.Items[l].SubItems[14].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToDecimal(ListView1.Items[l].SubItems[15].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", ListView1.Items[l].SubItems[16].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        var err = ex;
                        Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }

                    Koneksi.sqlReader.Close();
                }

                Koneksi.sqlReader.Close();
                // History is written only after the commit, so a rolled-back save logs nothing.
                trans.Commit();
                tambahtrhistori();
            }
            else
            {
                // Existing header: the next edit count is computed before the header changes.
                ambiledit();
                Koneksi.sqlReader.Close();
                try
                {
                    // The update also sets dlt back to '0' and records the current division and
                    // edit time.
                    Koneksi.sqlCommand = new MySqlCommand("update trpoheader set kodesupplier = @kodesupplier, biaya = @biaya, subtotal = @subtotal, pajak = @pajak, total = @total, tanggaledit = @tanggaledit, kodedivisi = @kodedivisi, dlt = '0' where kodepo = @kodepo", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesupplier", lookupsupplier.GetColumnValue("kodesupplier").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToDecimal(txtbiaya.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@pajak", Conversions.ToDecimal(lblpajak.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDecimal(lbltotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", MyProject.Forms.Form1.divisi.Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var err = ex;
                    Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    return;
                }

                Koneksi.sqlReader.Close();
                Koneksi.sqlReader.Close();
                // Same delete-and-reinsert pattern as the insert branch, so the stored details
                // always mirror ListView1 exactly.
                var trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("delete from trpodetail where kodepo = @kodepo", Koneksi.sqlConnection, trans);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var err = ex;
                    Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    trans.Rollback();
                    return;
                }

                Koneksi.sqlReader.Close();
                int loopTo1 = ListView1.Items.Count - 1;
                for (int m = 0; m <= loopTo1; m++)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trpodetail(kodepo, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) values(@kodepo, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @ppn, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @kodelokasi)", Koneksi.sqlConnection, trans);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepo", txtkodepo.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", ListView1.Items[m].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToDecimal(ListView1.Items[m].SubItems[2].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", ListView1.Items[m].SubItems[3].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargasatuan", Conversions.ToDecimal(ListView1.Items[m].SubItems[4].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon1", Conversions.ToDecimal(ListView1.Items[m].SubItems[5].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon2", Conversions.ToDecimal(ListView1.Items[m].SubItems[6].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@diskon3", Conversions.ToDecimal(ListView1.Items[m].SubItems[7].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(ListView1.Items[m].SubItems[8].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@hargatotal", Conversions.ToDecimal(ListView1.Items[m].SubItems[9].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@ppn", ListView1.Items[m].SubItems[10].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@pajakdetail", Conversions.ToDecimal(ListView1.Items[m].SubItems[11].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", ListView1.Items[m].SubItems[12].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunhpp", ListView1.Items[m].SubItems[13].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", ListView1.Items[m].SubItems[14].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@konversi", Conversions.ToDecimal(ListView1.Items[m].SubItems[15].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodelokasi", ListView1.Items[m].SubItems[16].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        var err = ex;
                        Interaction.MsgBox(err.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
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

            Koneksi.sqlReader.Close();
            // Only reached after a successful commit. The list form reloads so it shows the saved
            // totals.
            MyProject.Forms.FLISTORDERPEMBELIAN.data_record();
            Close();
        }

        /// <summary>
        /// Enter on an empty unit picks the first unit in the list, then moves on to the first
        /// discount.
        /// </summary>
        private void cbosatuan_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (Operators.CompareString(cbosatuan.Text, "", false) == 0)
                    cbosatuan.Text = Conversions.ToString(cbosatuan.Properties.Items[0]);
                txtdiskon1.Focus();
            }
        }

        /// <summary>
        /// Enter walks the entry row in order: qty, price, unit, three discounts, then potongan,
        /// where Enter adds the line.
        /// </summary>
        private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                txtharga.Focus();
        }

        /// <summary>
        /// Enter in the price box moves focus to the unit combo.
        /// </summary>
        private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                cbosatuan.Focus();
        }

        /// <summary>
        /// Enter in the second discount moves focus to the third discount.
        /// </summary>
        private void txtdiskon2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                txtdiskon3.Focus();
        }

        /// <summary>
        /// Enter in the first discount moves focus to the second discount.
        /// </summary>
        private void txtdiskon1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                txtdiskon2.Focus();
        }

        /// <summary>
        /// Enter in the third discount moves focus to potongan, the last field before the line is
        /// committed.
        /// </summary>
        private void txtdiskon3_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                txtpotongan.Focus();
        }
    }
}
