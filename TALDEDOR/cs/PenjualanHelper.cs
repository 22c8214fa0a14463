using System;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// What the sales editors (order, invoice, return) share: numbers typed in boxes, the line total, the footer sums,
    /// an item's units, price and posting accounts, the closed-month check, and the open invoices that payments and
    /// collection plans (RTP) take.
    /// </summary>
    internal static class PenjualanHelper
    {
        internal static decimal Angka(string teks)
        {
            return Information.IsNumeric(teks) ? Conversions.ToDecimal(teks) : 0m;
        }

        /// <summary>Line total: qty x price less the three discounts (%) in turn, less the cut.</summary>
        internal static string TotalBaris(TextBox qty, TextBox harga, TextBox diskon1, TextBox diskon2, TextBox diskon3, TextBox potongan)
        {
            decimal jumlah = Angka(qty.Text) * Angka(harga.Text);
            decimal d1 = jumlah * Angka(diskon1.Text) / 100m;
            decimal d2 = (jumlah - d1) * Angka(diskon2.Text) / 100m;
            decimal d3 = (jumlah - d1 - d2) * Angka(diskon3.Text) / 100m;
            return Strings.Format(Math.Round(jumlah - d1 - d2 - d3 - Angka(potongan.Text), 2), "#,##0.##");
        }

        /// <summary>
        /// The footer of a line list (total in column 9, tax in column 11): Sub Total, Pajak, and Total = lines + charge,
        /// plus the tax when prices exclude it (as vwsiheader counts it). Returns the total.
        /// </summary>
        internal static decimal HitungSub(ListView daftar, TextBox biaya, LabelControl subtotal, LabelControl pajak, LabelControl total)
        {
            decimal jumlah = 0m, ppn = 0m;
            foreach (ListViewItem item in daftar.Items)
            {
                jumlah += Angka(item.SubItems[9].Text);
                ppn += Angka(item.SubItems[11].Text);
            }
            bool inklusif = Operators.CompareString(Strings.UCase(Koneksi.metodeppn), "INCLUSIVE", false) == 0;
            decimal hasil = jumlah + Angka(biaya.Text) + (inklusif ? 0m : ppn);
            subtotal.Text = Strings.Format(jumlah, "#,##0.##");
            pajak.Text = Strings.Format(ppn, "#,##0.##");
            total.Text = Strings.Format(hasil, "#,##0.##");
            return hasil;
        }

        // The rows of a query (values as name/value pairs), read through konek: the invoice print swaps sqlConnection for one
        // that returns dates as MySqlDateTime.
        private static DataTable Baca(string sql, params object[] nilai)
        {
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                using (var da = new MySqlDataAdapter(sql, Koneksi.konek))
                {
                    for (int i = 0; i + 1 < nilai.Length; i += 2)
                        da.SelectCommand.Parameters.AddWithValue(Convert.ToString(nilai[i]), nilai[i + 1]);
                    da.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }
            return dt;
        }

        /// <summary>The units of Koneksi.kodebarang, smallest first; the first one is chosen (the box emptied first, so a
        /// unit named as the last item's still raises the change that looks its price up).</summary>
        internal static void IsiSatuan(ComboBoxEdit satuan)
        {
            DataTable dt = Baca("select satuan from msbarangkonversi where kodebarang = @kodebarang and dlt = '0' group by satuan order by min(konversi)",
                "@kodebarang", Koneksi.kodebarang);
            satuan.Properties.Items.Clear();
            satuan.Text = "";
            foreach (DataRow row in dt.Rows) satuan.Properties.Items.Add(row["satuan"]);
            if (dt.Rows.Count > 0) satuan.Text = Conversions.ToString(dt.Rows[0]["satuan"]);
        }

        /// <summary>Price (hjkonversi), konversi and hbkonversi of a unit of Koneksi.kodebarang at the customer's price tier (else any tier); null when unknown.</summary>
        internal static DataRow Konversi(string satuan, object kodepelanggan)
        {
            DataTable dt = Baca("select hjkonversi, konversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and dlt = '0' " +
                "order by kodetingkat = (select kodetingkat from mspelanggan where kodepelanggan = @kodepelanggan) desc limit 1",
                "@kodebarang", Koneksi.kodebarang, "@satuan", satuan, "@kodepelanggan", Convert.ToString(kodepelanggan));
            return dt.Rows.Count > 0 ? dt.Rows[0] : null;
        }

        /// <summary>The posting accounts of Koneksi.kodebarang (sales, cost of sales, stock).</summary>
        internal static void IsiAkun(ref string penjualan, ref string hpp, ref string persediaan)
        {
            DataTable dt = Baca("select kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan from msbarang where kodebarang = @kodebarang and dlt = '0'",
                "@kodebarang", Koneksi.kodebarang);
            if (dt.Rows.Count == 0) return;
            penjualan = Conversions.ToString(dt.Rows[0]["kodeakunpenjualan"]);
            hpp = Conversions.ToString(dt.Rows[0]["kodeakunhpp"]);
            persediaan = Conversions.ToString(dt.Rows[0]["kodeakunpersediaan"]);
        }

        /// <summary>
        /// The credit invoices still open: total, what returns took off (returan), what payments paid (bayar), the rest
        /// (sisa) and the receivable account.
        /// </summary>
        internal static DataTable Piutang()
        {
            return Baca("select x.*, x.total - x.returan - x.bayar as sisa from (select v.kodesi, v.tanggalfaktur, v.kodepelanggan, v.namapelanggan, v.total, " +
                "coalesce((select sum(r.total) from trsrheader r where r.kodesi = v.kodesi and r.dlt = '0'), 0) as returan, " +
                "coalesce((select sum(d.bayar) from trshdetail d where d.kodesi = v.kodesi and d.dlt = '0'), 0) as bayar, v.kodeakuntotal " +
                "from vwsiheader v where v.status = 'KREDIT') x order by x.tanggalfaktur, x.kodesi");
        }

        /// <summary>The rows of the document Koneksi.kodeprint for a print form.</summary>
        internal static DataTable Cetak(string sql)
        {
            return Baca(sql, "@kode", Koneksi.kodeprint);
        }
    }
}
