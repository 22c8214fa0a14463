/*
 * Builds a new collection plan from the open credit invoices. On load the form fills a checkbox
 * list from PenjualanHelper.Piutang, and each tick or untick recomputes the amount left to
 * collect. SIMPAN writes one trrtpheader row and then one trrtpdetail row for each ticked invoice
 * over Koneksi.sqlConnection. The plan number comes from the public kodeotomatis, which nothing in
 * this form calls, so whoever opens the form must call it to fill txtkodertp. After a successful
 * save the LISTRTP list is refreshed and the form closes.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// A new collection plan (RTP, LISTRTP's TAMBAH): the open credit invoices to collect are ticked; SIMPAN writes
    /// trrtpheader (status 0 = open, until a customer payment uses it) and one trrtpdetail a ticked invoice, where
    /// bayar holds the invoice total so that bayar - returan - totalbayar is what is left to collect.
    /// </summary>
    public partial class RTP : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Sum of the Sisa column over the ticked rows; it is kept by ListView1_ItemChecked and
        /// saved as the header total.
        /// </summary>
        private decimal total;

        public RTP()
        {
            // Load is hooked before InitializeComponent; the designer only places ListView1, and
            // RTP_Load gives it its view, checkboxes and columns.
            Load += RTP_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Prefix is "RT", the current yy and MM, then the last two characters of the division
        /// caption (8 characters, matching left(kodertp, 8), when the caption has at least two). A
        /// highest suffix of "000041" gives Val 41 + 1 = "000042"; with no rows the scalar is
        /// DBNull, which turns to "" and then Val 0, so numbering starts at 000001.
        /// </summary>
        public void kodeotomatis()
        {
            string awalan = "RT" + Strings.Format(DateAndTime.Now, "yy") + Strings.Format(DateAndTime.Now, "MM") + Strings.Right(Convert.ToString(My.MyProject.Forms.Form1.divisi.Caption), 2);
            Koneksi.bukaDB();
            // max over the text suffix still finds the highest number because every suffix is
            // zero-padded to six digits.
            using (var cmd = new MySqlCommand("select max(right(kodertp, 6)) from trrtpheader where left(kodertp, 8) = @awalan", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@awalan", awalan);
                txtkodertp.Text = awalan + (Conversion.Val(Convert.ToString(cmd.ExecuteScalar())) + 1).ToString("000000");
            }
        }

        private void RTP_Load(object sender, EventArgs e)
        {
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.CheckBoxes = true;
            ListView1.Columns.Add("Kode SI", 120, HorizontalAlignment.Left);
            ListView1.Columns.Add("Tanggal", 90, HorizontalAlignment.Left);
            ListView1.Columns.Add("Nama Pelanggan", 200, HorizontalAlignment.Left);
            ListView1.Columns.Add("Total Faktur", 100, HorizontalAlignment.Right);
            ListView1.Columns.Add("Returan", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Total Bayar", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Sisa", 100, HorizontalAlignment.Right);
            // A zero width hides the receivable account, but it stays in SubItems[7] so that the
            // save can read it.
            ListView1.Columns.Add("Kode Akun", 0, HorizontalAlignment.Left);
            // The order of the subitems fixes the indices the handlers use: 0 code, 2 customer, 3
            // invoice total, 4 returns, 5 paid, 6 left, 7 account.
            foreach (DataRow row in PenjualanHelper.Piutang().Rows)
            {
                var item = new ListViewItem(Conversions.ToString(row["kodesi"]));
                item.SubItems.Add(Strings.Format(row["tanggalfaktur"], "dd-MM-yyyy"));
                item.SubItems.Add(Conversions.ToString(row["namapelanggan"]));
                // The amounts are stored only as formatted text, so the save reads them back
                // through PenjualanHelper.Angka.
                foreach (string kolom in new[] { "total", "returan", "bayar", "sisa" })
                    item.SubItems.Add(Strings.Format(row[kolom], "#,##0.##"));
                item.SubItems.Add(Conversions.ToString(row["kodeakuntotal"]));
                // Tag keeps the raw invoice date, so the detail insert gets the date value itself
                // and not the dd-MM-yyyy text.
                item.Tag = row["tanggalfaktur"];
                ListView1.Items.Add(item);
            }
        }

        // Total = what is left of the ticked invoices.
        private void ListView1_ItemChecked(object sender, ItemCheckedEventArgs e)
        {
            // The total is rebuilt from every checked row on each event, so it cannot drift;
            // ticking rows with Sisa 1,500 and 250.5 gives 1,750.5.
            total = 0m;
            foreach (ListViewItem item in ListView1.CheckedItems)
                total += PenjualanHelper.Angka(item.SubItems[6].Text);
            lbltotal.Text = Strings.Format(total, "#,##0.##");
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            if (ListView1.CheckedItems.Count == 0)
            {
                Interaction.MsgBox("Belum ada nota yang dipilih!", MsgBoxStyle.Information);
                return;
            }
            try
            {
                Koneksi.bukaDB();
                // Status '0' saves the plan as open; creation and edit stamps come from the
                // server's now().
                using (var cmd = new MySqlCommand("insert into trrtpheader(kodertp, tanggal, tanggalcreated, tanggaledit, total, status) values(@kodertp, @tanggal, now(), now(), @total, '0')", Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@kodertp", txtkodertp.Text);
                    cmd.Parameters.AddWithValue("@tanggal", dttanggal.Value);
                    cmd.Parameters.AddWithValue("@total", total);
                    cmd.ExecuteNonQuery();
                    // The same command is reused for the details, and its parameters are cleared
                    // for each row so that names are not added twice. The bayar column gets
                    // @totalfaktur, the invoice total, while totalbayar gets what had already been
                    // paid.
                    cmd.CommandText = "insert into trrtpdetail(kodertp, kodesi, tanggal, namapelanggan, totalfaktur, returan, totalbayar, bayar, kodeakun) " +
                        "values(@kodertp, @kodesi, @tanggalfaktur, @namapelanggan, @totalfaktur, @returan, @totalbayar, @totalfaktur, @kodeakun)";
                    foreach (ListViewItem item in ListView1.CheckedItems)
                    {
                        cmd.Parameters.Clear();
                        cmd.Parameters.AddWithValue("@kodertp", txtkodertp.Text);
                        cmd.Parameters.AddWithValue("@kodesi", item.SubItems[0].Text);
                        cmd.Parameters.AddWithValue("@tanggalfaktur", item.Tag);
                        cmd.Parameters.AddWithValue("@namapelanggan", item.SubItems[2].Text);
                        cmd.Parameters.AddWithValue("@totalfaktur", PenjualanHelper.Angka(item.SubItems[3].Text));
                        cmd.Parameters.AddWithValue("@returan", PenjualanHelper.Angka(item.SubItems[4].Text));
                        cmd.Parameters.AddWithValue("@totalbayar", PenjualanHelper.Angka(item.SubItems[5].Text));
                        cmd.Parameters.AddWithValue("@kodeakun", item.SubItems[7].Text);
                        cmd.ExecuteNonQuery();
                    }
                }
            }
            catch (Exception ex)
            {
                // The return skips the list refresh and the close, so the form stays open; this
                // code does not remove rows that were already inserted.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                return;
            }
            // The list is refreshed before Close so that it shows the new plan.
            My.MyProject.Forms.LISTRTP.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // Only a Yes answer closes the form; any other answer leaves the plan open for
            // editing.
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari RTP?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
                Close();
        }
    }
}
