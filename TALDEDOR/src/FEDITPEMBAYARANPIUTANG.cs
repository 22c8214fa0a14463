/*
 * Edits or creates a receivables payment record, identified by the code in txtkodeph and made up
 * of the sales invoices listed in ListView1, and saves it to MySQL through the shared Koneksi
 * command, reader and connection. Rows reach the list in three ways: data_record loads the saved
 * detail of txtkodeph, Button3_Click loads the detail of the RTP picked in LookUpEdit1, and
 * pressing Enter in txtnominalbayar adds the row being edited through isitabel. Double-clicking a
 * row moves it back into the edit boxes. Button1_Click then writes the header, replaces all detail
 * rows with the ticked list rows, copies each invoice's status, logs history, marks the RTP and
 * writes the BG. Every method reuses Koneksi.sqlReader, so each query closes it first, because a
 * MySQL connection can hold only one open reader.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated]
    public partial class FEDITPEMBAYARANPIUTANG : DevExpress.XtraEditors.XtraForm
    {
        #region Fields
        private decimal totalbayar;
        public string kodeakun;
        /// <summary>
        /// Date written into the Tanggal column of rows added by isitabel. No control on this form
        /// sets it, so it holds whatever value was last assigned to it.
        /// </summary>
        public DateTime tanggal;
        /// <summary>
        /// Customer name for rows added by isitabel. ListView1_DoubleClick refills it from the
        /// removed row's third column, so re-adding that row keeps the same name.
        /// </summary>
        public string supplier;
        /// <summary>
        /// Set to TUNAI or KREDIT by labelstatus just before isitabel writes it into the row's last
        /// column.
        /// </summary>
        public string status;
        /// <summary>
        /// Scratch buffer for one result row in data_record and Button3_Click. Each column is
        /// copied in by index, so a query can supply at most the 101 columns sized in the
        /// constructor.
        /// </summary>
        private string[] itemcool;
        /// <summary>
        /// Account code that KODEHUTANG reads from the setup table and isitabel writes into the
        /// Kode Akun column of new rows. A double-clicked row overwrites it with that row's own
        /// code.
        /// </summary>
        private string KODEAKUNHUTANG;
        /// <summary>
        /// Discount account read by KODEPOTONGAN and saved in the header's kodeakunpotongan column.
        /// </summary>
        private string KODEAKUNPOTONGAN;
        /// <summary>
        /// Paying account taken from lookupakun1 by pilihkodeakun and saved as the header's
        /// kodeakun.
        /// </summary>
        public string kodeakunbayar;
        public string kodeakunbayarselisih;
        /// <summary>
        /// Set by pilihkodeakun from the BG amount box: it gets the amount when a BG is made and 0
        /// when not; selisih gets the amount in the second case.
        /// </summary>
        public decimal nominal;
        public decimal selisih;
        /// <summary>
        /// Set to 1 when a BG is made and 0 otherwise, then saved as text in the header's denganbg
        /// column.
        /// </summary>
        public int denganbg;
        private string id;
        #endregion

        /// <summary>
        /// Load is hooked before InitializeComponent, but the handler only runs when the form is
        /// shown, by which time every control exists.
        /// </summary>
        public FEDITPEMBAYARANPIUTANG()
        {
            Load += FEDITPELUNASANPIUTANG_Load;
            itemcool = new string[101];
            InitializeComponent();
        }

        #region Methods
        /// <summary>
        /// Fills the BG tab from the non-deleted BG linked to the payment code in txtkodeph, so
        /// txtkodeph must be set first. When several rows match, the last one read wins. When none
        /// match, the three BG boxes keep whatever text they already held.
        /// </summary>
        public void isikodebg()
        {
            Koneksi.sqlReader.Close();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from trbgmasuk where kodesh = @kodesh and dlt = '0'";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    txtnobg.Text = Conversions.ToString(Koneksi.sqlReader["kodebg"]);
                    txttujuanbg.Text = Conversions.ToString(Koneksi.sqlReader["kepada"]);
                    txtnominalbg.Text = Conversions.ToString(Conversions.ToDecimal(Koneksi.sqlReader["nominal"].ToString()));
                }
            }
            Koneksi.sqlReader.Close();
            // Ticking or clearing CHCREATEBG raises its CheckedChanged handler, which enables or
            // disables the four BG inputs to match. The tick follows txtnobg even when no row was
            // read.
            if (txtnobg.Text != "")
            {
                CHCREATEBG.Checked = true;
            }
            else
            {
                CHCREATEBG.Checked = false;
            }
        }

        /// <summary>
        /// Reads into KODEAKUNHUTANG the account code set up under form PENJUALAN with description
        /// KODE AKUN BAYAR. It runs on every text change of txtkodepi, so each keystroke costs one
        /// query. If no setup row exists, the field keeps its earlier value.
        /// </summary>
        public void KODEHUTANG()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BAYAR'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    KODEAKUNHUTANG = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Same kind of lookup as KODEHUTANG, but for the discount account of form PEMBAYARAN
        /// PIUTANG. Button1_Click calls it first, so the saved header always gets the value current
        /// at save time.
        /// </summary>
        public void KODEPOTONGAN()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBAYARAN PIUTANG' and deskripsi = 'KODE AKUN POTONGAN'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    KODEAKUNPOTONGAN = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Builds the next payment code. The prefix is SH, then a two-digit year, a two-digit month
        /// and the last two characters of the division caption, which makes eight characters and
        /// matches left(kodesh, 8). A six-digit counter follows.
        /// </summary>
        public void kodeotomatis()
        {
            string str = Strings.Format(DateAndTime.Now, "MM");
            string str2 = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Rows are ordered by their last six characters. These are zero-padded digits, so text
            // order equals numeric order, and the loop below ends holding the highest counter
            // under this prefix.
            Koneksi.sqlCommand.CommandText = "Select * from trshheader where left(kodesh, 8)= @prefix order by right(kodesh, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    txtkodeph.Text = Conversions.ToString(Koneksi.sqlReader["kodesh"]);
                }
                // Worked example: if the highest code ends in 000042, Val gives 42 and adding one
                // gives 43. The text 43 is two characters long, so the matching branch below pads
                // it to 000043 after the prefix.
                txtkodeph.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkodeph.Text, 6)) + 1.0);
                // Each branch pads the counter to six digits. A counter of 1000000 has seven
                // characters, matches no branch and is left as the bare number without the prefix.
                if (Strings.Len(txtkodeph.Text) == 1)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "00000" + txtkodeph.Text;
                }
                else if (Strings.Len(txtkodeph.Text) == 2)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "0000" + txtkodeph.Text;
                }
                else if (Strings.Len(txtkodeph.Text) == 3)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "000" + txtkodeph.Text;
                }
                else if (Strings.Len(txtkodeph.Text) == 4)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "00" + txtkodeph.Text;
                }
                else if (Strings.Len(txtkodeph.Text) == 5)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "0" + txtkodeph.Text;
                }
                else if (Strings.Len(txtkodeph.Text) == 6)
                {
                    txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + txtkodeph.Text;
                }
            }
            else
            {
                // No code exists yet under this month's prefix, so the counter starts at 000001.
                txtkodeph.Text = "SH" + str2 + str + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "000001";
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Writes the BG described on the BG tab, and only while CHCREATEBG is ticked. It inserts
        /// the BG when no non-deleted BG with that number exists and otherwise updates the existing
        /// one. Either way the BG gets status KREDIT, an empty account code and a link to the
        /// payment code in txtkodeph.
        /// </summary>
        public void createbg()
        {
            bool drowstatus;
            if (CHCREATEBG.Checked)
            {
                Koneksi.bukaDB();
                Koneksi.sqlReader.Close();
                Koneksi.sqlCommand = new MySqlCommand("Select * from trbgmasuk where kodebg = @kodebg and dlt = '0'", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebg", txtnobg.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                // HasRows reports whether the lookup matched at all. It does not depend on the
                // Read just before it.
                drowstatus = Koneksi.sqlReader.HasRows;
                if (!drowstatus)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trbgmasuk(kodebg, tanggalcreated, tanggaljatuhtempo, kepada, nominal, kodesh, kodeakun, status) values(@kodebg, @tanggalcreated, @tanggaljatuhtempo, @kepada, @nominal, @kodesh, '', 'KREDIT')", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebg", txtnobg.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempobg.Value, "yyyy-MM-dd"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kepada", txttujuanbg.Text);
                        // Conversions.ToDecimal throws on non-numeric text. The catch then shows
                        // the exception, and the BG is not inserted.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@nominal", Conversions.ToDecimal(txtnominalbg.Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception1)
                    {
                        Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
                else
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        // The update matches by BG number alone, without the dlt filter used in
                        // the lookup above. It leaves tanggalcreated unchanged.
                        Koneksi.sqlCommand = new MySqlCommand("update trbgmasuk set tanggaljatuhtempo=@tanggaljatuhtempo, kepada =@kepada, nominal=@nominal, kodesh=@kodesh, kodeakun='', status= 'KREDIT' where kodebg = @kodebg", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Strings.Format(dtjatuhtempobg.Value, "yyyy-MM-dd"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kepada", txttujuanbg.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@nominal", Conversions.ToDecimal(txtnominalbg.Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodebg", txtnobg.Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception3)
                    {
                        Interaction.MsgBox(exception3.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
            }
        }

        /// <summary>
        /// Loads into lookupakun1 the accounts that are not deleted and whose code starts with 11,
        /// using kodeakun as value and namaakun as display, then selects the first one. On a query
        /// error it shows the message and returns before touching the lookup, so the previous list
        /// stays.
        /// </summary>
        public void isikodeakun()
        {
            DataTable rowstatus = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and left(kodeakun,2) = '11' and dlt = '0' order by kodeakun";
                using (MySqlDataAdapter da = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    da.Fill(rowstatus);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }
            DevExpress.XtraEditors.LookUpEdit with = lookupakun1;
            with.Properties.DataSource = null;
            with.Properties.DataSource = rowstatus;
            // Columns are taken by position, so the select list must keep kodeakun first and
            // namaakun second.
            with.Properties.ValueMember = rowstatus.Columns[0].ColumnName;
            with.Properties.DisplayMember = rowstatus.Columns[1].ColumnName;
            with.Properties.AutoSearchColumnIndex = 1;
            with.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            with.Properties.BestFit();
            // Selects the first account. pilihkodeakun later reads kodeakun from this selection,
            // and the history rows use its displayed text.
            lookupakun1.ItemIndex = 0;
        }

        /// <summary>
        /// Turns the text of txtkodepi into a filter on the grid of the receivables list form. Each
        /// space becomes a % wildcard, and each single quote is doubled so it stays inside the
        /// quoted literal. For input ab c the filter is [namapelanggan] like '%ab%c%' or [kodesi]
        /// like '%ab%c%'.
        /// </summary>
        public void cari_nota()
        {
            string s = txtkodepi.Text.Replace(" ", "%").Replace("'", "''");
            My.MyProject.Forms.FLISTPIUTANG.GridView1.ActiveFilterString = "[namapelanggan] like '%" + s + "%' or [kodesi] like '%" + s + "%' ";
        }

        /// <summary>
        /// Loads the open RTP headers, those with dlt 0 and status 0, into LookUpEdit1 in date
        /// order, using kodertp as both value and display. Unlike isikodeakun, the catch does not
        /// return, so the binding steps still run after a failed query.
        /// </summary>
        public void isipelanggan()
        {
            DataTable rowstatus = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                // format(total,0) returns the total as grouped text with no decimals. It is only
                // shown in the lookup popup.
                Koneksi.tabel = "select kodertp, tanggal, format(total,0) from trrtpheader where dlt = '0' and status = '0' order by tanggal";
                using (MySqlDataAdapter da = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    da.Fill(rowstatus);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
            }
            DevExpress.XtraEditors.LookUpEdit with = LookUpEdit1;
            with.Properties.DataSource = null;
            with.Properties.DataSource = rowstatus;
            with.Properties.ValueMember = rowstatus.Columns[0].ColumnName;
            with.Properties.DisplayMember = rowstatus.Columns[0].ColumnName;
            with.Properties.AutoSearchColumnIndex = 1;
            with.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            with.Properties.BestFit();
            Koneksi.sqlReader.Close();
            LookUpEdit1.ItemIndex = 0;
        }

        /// <summary>
        /// Any text change in the invoice code box re-reads KODEAKUNHUTANG, including the clear
        /// done by bersihdetail and the fill done by ListView1_DoubleClick.
        /// </summary>
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            KODEHUTANG();
        }

        /// <summary>
        /// Adds the nine detail columns. Their order is shared with data_record, Button3_Click and
        /// isitabel, and with the SubItems indexes 0 to 8 used by ListView1_DoubleClick and
        /// Button1_Click, so reordering them here means changing all of those. Load calls it once;
        /// each call appends another full set.
        /// </summary>
        public void list_view()
        {
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Kode SI", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Tanggal", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Nama Pelanggan", 200, HorizontalAlignment.Left);
            ListView1.Columns.Add("Total Faktur", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Returan", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Total Bayar", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Nominal Bayar", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Kode Akun", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Status", 100, HorizontalAlignment.Left);
        }

        /// <summary>
        /// Enter in the invoice code box filters the receivables list by that text and brings the
        /// list form forward so an invoice can be picked.
        /// </summary>
        private void TextBox1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                cari_nota();
                My.MyProject.Forms.FLISTPIUTANG.Show();
                My.MyProject.Forms.FLISTPIUTANG.Focus();
            }
        }

        /// <summary>
        /// Resets the edit row after it has been added to the list. Each of these five boxes has a
        /// TextChanged handler, so clearing them runs those handlers too.
        /// </summary>
        public void bersihdetail()
        {
            txtkodepi.Text = "";
            txttotalfaktur.Text = Conversions.ToString(0);
            txtreturan.Text = Conversions.ToString(0);
            txtbayar.Text = Conversions.ToString(0);
            txtnominalbayar.Text = Conversions.ToString(0);
        }

        private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Marks the edit row TUNAI only when the invoice total equals the return plus earlier
        /// payments plus this payment; otherwise it marks it KREDIT. Example: total 1000, return
        /// 100, paid 400 and nominal 500 sum to 1000, so TUNAI. Nominal 300 sums to 800, and
        /// nominal 600 sums to 1100; both give KREDIT, because only equality counts.
        /// </summary>
        public void labelstatus()
        {
            if (Conversions.ToDecimal(txttotalfaktur.Text) == (Conversions.ToDecimal(txtreturan.Text) + Conversions.ToDecimal(txtbayar.Text)) + Conversions.ToDecimal(txtnominalbayar.Text))
            {
                status = "TUNAI";
            }
            else
            {
                status = "KREDIT";
            }
        }

        /// <summary>
        /// Appends the edit row to ListView1 in the nine-column order set by list_view, after
        /// labelstatus has recomputed its status. The new item starts unticked.
        /// </summary>
        public void isitabel()
        {
            labelstatus();
            ListViewItem lvItem = new ListViewItem();
            lvItem.Text = txtkodepi.Text;
            lvItem.SubItems.Add(Conversions.ToString(tanggal));
            lvItem.SubItems.Add(supplier);
            lvItem.SubItems.Add(txttotalfaktur.Text);
            lvItem.SubItems.Add(txtreturan.Text);
            lvItem.SubItems.Add(txtbayar.Text);
            lvItem.SubItems.Add(txtnominalbayar.Text);
            lvItem.SubItems.Add(KODEAKUNHUTANG);
            lvItem.SubItems.Add(status);
            ListView1.Items.Add(lvItem);
        }

        /// <summary>
        /// On Enter, a zero invoice total adds nothing and sends focus back to the invoice code
        /// box. Any other total adds the row, clears the edit boxes, recalculates the totals and
        /// shows the new item count.
        /// </summary>
        private void txtnominalbayar_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                if (Conversions.ToDouble(txttotalfaktur.Text) == 0.0)
                {
                    txtkodepi.Focus();
                }
                else if (Conversions.ToDouble(txttotalfaktur.Text) != 0.0)
                {
                    isitabel();
                    bersihdetail();
                    hitungsub();
                    lblitem.Text = Conversions.ToString(ListView1.Items.Count);
                }
                // Every row, old or new, ends up ticked, so rows unticked earlier are ticked
                // again. Each change of tick raises ItemChecked, which calls hitungsub.
                int num = ListView1.Items.Count - 1;
                for (int i = 0; i <= num; i++)
                {
                    ListView1.Items[i].Checked = true;
                }
            }
        }

        /// <summary>
        /// Sets the sales invoice named in txtkodepi back to KREDIT in trsiheader at once, without
        /// waiting for a save. The loop bound is 0, so the update runs exactly once.
        /// </summary>
        public void ubahstatus()
        {
            Koneksi.sqlReader.Close();
            int num = 0;
            for (int i = 0; i <= num; i++)
            {
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("update trsiheader set status = 'KREDIT' where kodesi = @kodesi", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", txtkodepi.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception1)
                {
                    Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
                }
                Koneksi.sqlReader.Close();
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Moves the selected row back into the edit boxes for correction. Its values are copied
        /// out, the row is removed, the count and totals are recalculated, and ubahstatus stores
        /// the invoice as KREDIT.
        /// </summary>
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            // Setting txtkodepi fires KODEHUTANG first. Assigning KODEAKUNHUTANG from the row
            // afterwards keeps the row's own account unless the code box is edited again.
            txtkodepi.Text = ListView1.SelectedItems[0].SubItems[0].Text;
            supplier = ListView1.SelectedItems[0].SubItems[2].Text;
            // The date column is not copied back. When the row is re-added with Enter, isitabel
            // uses the tanggal field instead.
            txttotalfaktur.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[3].Text));
            txtreturan.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[4].Text));
            txtbayar.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[5].Text));
            txtnominalbayar.Text = Conversions.ToString(Conversions.ToDecimal(ListView1.SelectedItems[0].SubItems[6].Text));
            KODEAKUNHUTANG = ListView1.SelectedItems[0].SubItems[7].Text;
            ListView1.SelectedItems[0].Remove();
            lblitem.Text = Conversions.ToString(ListView1.Items.Count);
            hitungsub();
            ubahstatus();
        }

        /// <summary>
        /// Closes the form only after a Yes answer. Nothing is saved on this path.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Pelunasan Piutang?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Reloads ListView1 from the saved, non-deleted detail rows of the payment in txtkodeph,
        /// ticking each row, then recalculates the totals. The select list follows the nine-column
        /// order of list_view, with the amounts as grouped text from format(...,0).
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("select kodesi, tanggal, namapelanggan, format(totalfaktur,0), format(returan,0), format(totalbayar,0), format(bayar,0), kodeakun, status from trshdetail where kodesh = @kodesh and dlt = '0'", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                // The reader opened here is closed before Fill. The adapter then runs the same
                // command again to fill the DataSet, which it could not do while that reader
                // stayed open on the shared connection.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trshdetail");
                // Clearing first means a reload replaces the list instead of adding to it.
                ListView1.Items.Clear();
                int num = Koneksi.ds.Tables[0].Rows.Count - 1;
                for (int i = 0; i <= num; i++)
                {
                    int num2 = Koneksi.ds.Tables[0].Columns.Count - 1;
                    for (int j = 0; j <= num2; j++)
                    {
                        itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
                    }
                    ListViewItem lvItem = new ListViewItem(itemcool);
                    ListView1.Items.Add(lvItem);
                    // Ticking each row as it is added raises ItemChecked, so hitungsub runs once
                    // per row as well as once at the end.
                    ListView1.Items[i].Checked = true;
                }
            }
            catch (Exception exception2)
            {
                Interaction.MsgBox(exception2.ToString(), MsgBoxStyle.OkOnly, null);
            }
            hitungsub();
        }

        /// <summary>
        /// Replaces the list with the detail rows of the RTP chosen in LookUpEdit1. The seventh
        /// column, shown as Nominal Bayar, is computed as bayar minus returan minus totalbayar, and
        /// every row is labelled TUNAI. Example: bayar 1000, returan 100 and totalbayar 400 give
        /// 500.
        /// </summary>
        private void Button3_Click(object sender, EventArgs e)
        {
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("select kodesi, tanggal, namapelanggan, format(totalfaktur,0), format(returan,0), format(totalbayar,0), format((bayar-returan-totalbayar),0) as sisa, kodeakun, 'TUNAI' as status from trrtpdetail where kodertp = @kodertp", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodertp", LookUpEdit1.GetColumnValue("kodertp").ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trrtpdetail");
                ListView1.Items.Clear();
                int num = Koneksi.ds.Tables[0].Rows.Count - 1;
                for (int i = 0; i <= num; i++)
                {
                    int num2 = Koneksi.ds.Tables[0].Columns.Count - 1;
                    for (int j = 0; j <= num2; j++)
                    {
                        itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
                    }
                    ListViewItem lvItem = new ListViewItem(itemcool);
                    ListView1.Items.Add(lvItem);
                }
            }
            catch (Exception exception1)
            {
                Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
            }
            // Rows are ticked after the try block. If the query fails before the list is cleared,
            // the rows already in the list get ticked instead.
            int num3 = ListView1.Items.Count - 1;
            for (int k = 0; k <= num3; k++)
            {
                ListView1.Items[k].Checked = true;
            }
            hitungsub();
        }

        /// <summary>
        /// Ticks every row from the list's context menu. Each change raises ItemChecked and
        /// hitungsub.
        /// </summary>
        private void CENTANGSEMUAToolStripMenuItem_Click(object sender, EventArgs e)
        {
            int num = ListView1.Items.Count - 1;
            for (int i = 0; i <= num; i++)
            {
                ListView1.Items[i].Checked = true;
            }
        }

        /// <summary>
        /// Unticks every row. Unticked rows are left out when Button1_Click saves, and their stored
        /// detail is deleted.
        /// </summary>
        private void HAPUSCENTANGToolStripMenuItem_Click(object sender, EventArgs e)
        {
            int num = ListView1.Items.Count - 1;
            for (int i = 0; i <= num; i++)
            {
                ListView1.Items[i].Checked = false;
            }
        }

        /// <summary>
        /// Runs when the form is first shown. It attaches the tick menu to the list, loads the RTP
        /// lookup, builds the list columns and loads the paying accounts.
        /// </summary>
        private void FEDITPELUNASANPIUTANG_Load(object sender, EventArgs e)
        {
            ListView1.ContextMenuStrip = ContextMenuStrip1;
            isipelanggan();
            list_view();
            isikodeakun();
        }

        /// <summary>
        /// Wired to CHCREATEBG, not to CheckBox1. It enables the four BG inputs only while a BG is
        /// to be made.
        /// </summary>
        private void CheckBox1_CheckedChanged(object sender, EventArgs e)
        {
            bool cekcbg = CHCREATEBG.Checked;
            if (cekcbg)
            {
                txtnobg.Enabled = true;
                dtjatuhtempobg.Enabled = true;
                txttujuanbg.Enabled = true;
                txtnominalbg.Enabled = true;
            }
            else
            {
                txtnobg.Enabled = false;
                dtjatuhtempobg.Enabled = false;
                txttujuanbg.Enabled = false;
                txtnominalbg.Enabled = false;
            }
        }

        /// <summary>
        /// Every tick change calls hitungsub, so the totals are recalculated whenever the ticked
        /// set changes.
        /// </summary>
        private void ListView1_ItemChecked(object sender, ItemCheckedEventArgs e)
        {
            hitungsub();
        }

        /// <summary>
        /// Sets the payment fields that Button1_Click saves. In both cases the paying account comes
        /// from lookupakun1. With a BG, the BG amount goes to nominal and denganbg is 1. Without
        /// one, nominal is 0, kodeakunbayarselisih is emptied, the BG amount box goes to selisih
        /// and denganbg is 0.
        /// </summary>
        public void pilihkodeakun()
        {
            if (CHCREATEBG.Checked)
            {
                kodeakunbayar = lookupakun1.GetColumnValue("kodeakun").ToString();
                nominal = Conversions.ToDecimal(txtnominalbg.Text);
                denganbg = 1;
            }
            else
            {
                kodeakunbayar = lookupakun1.GetColumnValue("kodeakun").ToString();
                kodeakunbayarselisih = "";
                nominal = 0;
                selisih = Conversions.ToDecimal(txtnominalbg.Text);
                denganbg = 0;
            }
        }

        private void LookUpEdit1_EditValueChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Wired to CheckBox1. The RTP lookup and the FILTER button are usable only while it is
        /// ticked, and updatertp marks an RTP only in that state.
        /// </summary>
        private void CheckBox1_CheckedChanged_1(object sender, EventArgs e)
        {
            if (CheckBox1.Checked)
            {
                LookUpEdit1.Enabled = true;
                Button3.Enabled = true;
            }
            else
            {
                LookUpEdit1.Enabled = false;
                Button3.Enabled = false;
            }
        }

        /// <summary>
        /// Marks the RTP selected in LookUpEdit1 with status 1. isipelanggan lists only status 0,
        /// so it no longer offers this RTP the next time it loads.
        /// </summary>
        public void updatertp()
        {
            if (CheckBox1.Checked)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("update trrtpheader set status = '1' where kodertp = @kodertp", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodertp", LookUpEdit1.GetColumnValue("kodertp").ToString());
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception1)
                {
                    Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
                }
                Koneksi.sqlReader.Close();
            }
        }

        /// <summary>
        /// Logs the creation of the payment to the history table with edit count 0. The row holds
        /// the user code and name from the main form and a status text ending with the account name
        /// shown in lookupakun1.
        /// </summary>
        public void tambahtrhistori()
        {
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodeph.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "TAMBAH PEMBAYARAN PIUTANG-" + lookupakun1.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception exception1)
            {
                Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Logs an edit. ambiledit reads the last edit count stored for this payment, the count is
        /// raised by one, and the new row stores it. Example: a last logged count of 2 is written
        /// as 3; with no history yet, the first edit is logged as 1.
        /// </summary>
        public void edittrhistori()
        {
            ambiledit();
            Koneksi.editan += 1;
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodeph.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT PEMBAYARAN PIUTANG-" + lookupakun1.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Koneksi.editan);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception exception1)
            {
                Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Puts the jumlahedit of the newest history row for txtkodeph into the shared
        /// Koneksi.editan, or 0 when none exists. It is reset to 0 before the query, so a value
        /// left from another payment cannot carry over.
        /// </summary>
        public void ambiledit()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.editan = 0;
            Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodeph.Text);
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
        /// Saves the payment. It reads the discount account and payment fields, then looks up the
        /// header by txtkodeph. A missing header is inserted and logged as new; an existing one is
        /// updated and logged as an edit. In both branches the stored detail is deleted and rebuilt
        /// from the ticked rows, each ticked invoice's status is copied to trsiheader, the RTP is
        /// marked and the BG written. Then the print form opens, the payment list reloads and this
        /// form closes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            KODEPOTONGAN();
            pilihkodeakun();
            Koneksi.sqlReader.Close();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trshheader where kodesh= @kodesh", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // The branch depends only on whether a header with this code already exists.
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("insert into trshheader( kodesh, tanggal, tanggalcreated, tanggaledit, subtotal, potongan, bayar, kodeakun, denganbg, kodeakunpotongan) values(@kodesh, @tanggal, @tanggalcreated, @tanggaledit, @subtotal, @potongan, @bayar, @kodeakun, @denganbg, @kodeakunpotongan)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(txtpotongan.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToDecimal(txttotalhutang.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", kodeakunbayar);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@denganbg", Conversions.ToString(denganbg));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpotongan", KODEAKUNPOTONGAN);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception1)
                {
                    Interaction.MsgBox(exception1.ToString(), MsgBoxStyle.OkOnly, null);
                    // A failed header insert shows the message and stops the save before any
                    // detail is touched.
                    return;
                }
                Koneksi.sqlReader.Close();
                try
                {
                    // All stored detail rows for this payment are removed first, so the rows
                    // written below are exactly the ticked rows.
                    Koneksi.sqlCommand = new MySqlCommand("delete from trshdetail where kodesh = @kodesh", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception3)
                {
                    Interaction.MsgBox(exception3.ToString(), MsgBoxStyle.OkOnly, null);
                }
                Koneksi.sqlReader.Close();
                // CheckedItems holds only the ticked rows, and the index runs over that
                // collection, not over every row in the list.
                int num = ListView1.CheckedItems.Count - 1;
                for (int i = 0; i <= num; i++)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        // Each row is inserted by its own statement. A failure shows the message,
                        // and the loop goes on with the next row.
                        Koneksi.sqlCommand = new MySqlCommand("insert into trshdetail(kodesh, kodesi, tanggal, namapelanggan, totalfaktur, returan, totalbayar, bayar, kodeakun, status) values(@kodesh, @kodesi, @tanggal, @namapelanggan, @totalfaktur, @returan, @totalbayar, @bayar, @kodeakun, @status)", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.CheckedItems[i].SubItems[0].Text);
                        // The date is passed as the list's text, unparsed, while the amounts are
                        // converted with ToDecimal.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", ListView1.CheckedItems[i].SubItems[1].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@namapelanggan", ListView1.CheckedItems[i].SubItems[2].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalfaktur", Conversions.ToDecimal(ListView1.CheckedItems[i].SubItems[3].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@returan", Conversions.ToDecimal(ListView1.CheckedItems[i].SubItems[4].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalbayar", Conversions.ToDecimal(ListView1.CheckedItems[i].SubItems[5].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToDecimal(ListView1.CheckedItems[i].SubItems[6].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", ListView1.CheckedItems[i].SubItems[7].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@status", ListView1.CheckedItems[i].SubItems[8].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception5)
                    {
                        Interaction.MsgBox(exception5.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                int num2 = ListView1.CheckedItems.Count - 1;
                for (int j = 0; j <= num2; j++)
                {
                    try
                    {
                        Koneksi.sqlReader.Close();
                        // The invoice's status in trsiheader is set to the row's status column,
                        // TUNAI or KREDIT, and its edit time is stamped.
                        Koneksi.sqlCommand = new MySqlCommand("update trsiheader set status = @status, tanggaledit = @tanggaledit where kodesi = @kodesi", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@status", ListView1.CheckedItems[j].SubItems[8].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.CheckedItems[j].SubItems[0].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception7)
                    {
                        Interaction.MsgBox(exception7.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                // Logging, RTP marking and BG writing run after all detail statements, including
                // when some of those statements failed.
                tambahtrhistori();
                updatertp();
                createbg();
            }
            else
            {
                ambiledit();
                Koneksi.sqlReader.Close();
                try
                {
                    // Unlike the insert, the update also writes kodedivisi from the main form's
                    // division caption, and it keeps tanggalcreated.
                    Koneksi.sqlCommand = new MySqlCommand("update trshheader set tanggal = @tanggal, tanggaledit=@tanggaledit, subtotal=@subtotal, potongan=@potongan, bayar =@bayar, kodeakun =@kodeakun, denganbg = @denganbg, kodeakunpotongan = @kodeakunpotongan, kodedivisi = @kodedivisi where kodesh = @kodesh", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@subtotal", Conversions.ToDecimal(lblsubtotal.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@potongan", Conversions.ToDecimal(txtpotongan.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToDecimal(txttotalhutang.Text));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", kodeakunbayar);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@denganbg", Conversions.ToString(denganbg));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpotongan", KODEAKUNPOTONGAN);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedivisi", My.MyProject.Forms.Form1.divisi.Caption);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception9)
                {
                    Interaction.MsgBox(exception9.ToString(), MsgBoxStyle.OkOnly, null);
                    // A failed header update also stops the save before the detail is deleted.
                    return;
                }
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("delete from trshdetail where kodesh = @kodesh", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception11)
                {
                    Interaction.MsgBox(exception11.ToString(), MsgBoxStyle.OkOnly, null);
                }
                Koneksi.sqlReader.Close();
                int num3 = ListView1.CheckedItems.Count - 1;
                for (int k = 0; k <= num3; k++)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trshdetail(kodesh, kodesi, tanggal, namapelanggan, totalfaktur, returan, totalbayar, bayar, kodeakun, status) values(@kodesh, @kodesi, @tanggal, @namapelanggan, @totalfaktur, @returan, @totalbayar, @bayar, @kodeakun, @status)", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesh", txtkodeph.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.CheckedItems[k].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", ListView1.CheckedItems[k].SubItems[1].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@namapelanggan", ListView1.CheckedItems[k].SubItems[2].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalfaktur", Conversions.ToDecimal(ListView1.CheckedItems[k].SubItems[3].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@returan", Conversions.ToDecimal(ListView1.CheckedItems[k].SubItems[4].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalbayar", Conversions.ToDecimal(ListView1.CheckedItems[k].SubItems[5].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToDecimal(ListView1.CheckedItems[k].SubItems[6].Text));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", ListView1.CheckedItems[k].SubItems[7].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@status", ListView1.CheckedItems[k].SubItems[8].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception13)
                    {
                        Interaction.MsgBox(exception13.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                int num4 = ListView1.CheckedItems.Count - 1;
                for (int j = 0; j <= num4; j++)
                {
                    try
                    {
                        Koneksi.sqlReader.Close();
                        Koneksi.sqlCommand = new MySqlCommand("update trsiheader set status = @status, tanggaledit = @tanggaledit where kodesi = @kodesi", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@status", ListView1.CheckedItems[j].SubItems[8].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.CheckedItems[j].SubItems[0].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception exception15)
                    {
                        Interaction.MsgBox(exception15.ToString(), MsgBoxStyle.OkOnly, null);
                    }
                    Koneksi.sqlReader.Close();
                }
                Koneksi.sqlReader.Close();
                edittrhistori();
                updatertp();
                createbg();
            }
            Koneksi.sqlReader.Close();
            // The payment code is shared through Koneksi.kodeprint, which is set before the print
            // form opens.
            Koneksi.kodeprint = txtkodeph.Text;
            My.MyProject.Forms.FCETAKPEMBAYARAN.Show();
            // Reloads the payment list form so it reflects this save before this form closes.
            My.MyProject.Forms.FLISTPEMBAYARANPIUTANG.data_record2();
            Close();
        }

        /// <summary>
        /// On leaving the BG number box, shows a warning in lblstatus when any BG with that number
        /// exists, deleted ones included, and clears it otherwise. The BG already linked to this
        /// payment matches as well. The warning does not stop a save: createbg updates an existing
        /// non-deleted BG with that number.
        /// </summary>
        private void txtnobg_Leave(object sender, EventArgs e)
        {
            Koneksi.sqlReader.Close();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "Select * from trbgmasuk where kodebg = @kodebg";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodebg", txtnobg.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                lblstatus.Text = "SUDAH TERDAPAT NOMOR BG SAMA";
            }
            else
            {
                lblstatus.Text = "";
            }
            Koneksi.sqlReader.Close();
        }
        #endregion
    }
}
