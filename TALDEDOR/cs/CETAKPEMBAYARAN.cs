/*
 * Defines the customer payment receipt on LAPORANPENJUALAN. The base receives the title and the
 * table PenjualanHelper.Cetak returns for the query filtered on @kode. The constructor calls then
 * name columns of that table with captions, widths and formats.
 */
namespace TALDEDOR
{
    /// <summary>The receipt of the customer payment Koneksi.kodeprint: the invoices paid, what each got, the cut and the total.</summary>
    public class CETAKPEMBAYARAN : LAPORANPENJUALAN
    {
        /// <summary>
        /// Each detail row repeats the header fields (date, account, potongan, total), because the
        /// header is joined to every detail row. Only detail rows with dlt '0' are included. The
        /// left join keeps the payment when its account has no msakun row, leaving namaakun null.
        /// Lines come out in detail id order.
        /// </summary>
        public CETAKPEMBAYARAN() : base("BUKTI PEMBAYARAN PIUTANG", PenjualanHelper.Cetak(
            "select h.kodesh, h.tanggal as tanggalbayar, a.namaakun, h.subtotal, h.potongan, h.bayar as totalbayarnota, d.kodesi, d.tanggal, d.namapelanggan, " +
            "d.totalfaktur, d.returan, d.totalbayar, d.bayar, d.status from trshheader h join trshdetail d on d.kodesh = h.kodesh and d.dlt = '0' " +
            "left join msakun a on a.kodeakun = h.kodeakun where h.kodesh = @kode order by d.id"))
        {
            Judul("No. Bayar", "kodesh");
            Judul("Tanggal", "tanggalbayar", "{0:dd-MM-yyyy}");
            Judul("Diterima Ke", "namaakun");
            Kolom("No. Faktur", "kodesi", 120f);
            Kolom("Pelanggan", "namapelanggan", 180f);
            Kolom("Total Faktur", "totalfaktur", 90f, "{0:n0}");
            Kolom("Returan", "returan", 80f, "{0:n0}");
            Kolom("Dibayar", "totalbayar", 80f, "{0:n0}");
            Kolom("Bayar", "bayar", 90f, "{0:n0}", true);
            Kolom("Status", "status", 60f);
            // Potongan and totalbayarnota are header values carried on every row of the table.
            Bawah("Potongan", "potongan", "{0:n0}");
            Bawah("Total Bayar", "totalbayarnota", "{0:n0}");
        }
    }
}
