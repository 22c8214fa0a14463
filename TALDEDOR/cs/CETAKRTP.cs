/*
 * Defines the printed collection plan (RTP) on LAPORANPENJUALAN. One row is produced per planned
 * invoice, with the plan's code and date repeated on each row. The remaining amount is computed in
 * the query.
 */
namespace TALDEDOR
{
    /// <summary>The printed collection plan (RTP) Koneksi.kodeprint: the invoices to collect and what is left of each.</summary>
    public class CETAKRTP : LAPORANPENJUALAN
    {
        /// <summary>
        /// Sisa is computed as bayar − returan − totalbayar. For example, bayar 1,000,000, returan
        /// 100,000 and totalbayar 300,000 give 600,000. Rows are sorted by invoice date, then by
        /// invoice code.
        /// </summary>
        public CETAKRTP() : base("RENCANA TAGIHAN PIUTANG (RTP)", PenjualanHelper.Cetak(
            "select h.kodertp, h.tanggal as tanggalrtp, h.total, d.kodesi, d.tanggal, d.namapelanggan, d.totalfaktur, d.returan, d.totalbayar, " +
            "d.bayar - d.returan - d.totalbayar as sisa from trrtpheader h join trrtpdetail d on d.kodertp = h.kodertp where h.kodertp = @kode order by d.tanggal, d.kodesi"))
        {
            Judul("No. RTP", "kodertp");
            Judul("Tanggal", "tanggalrtp", "{0:dd-MM-yyyy}");
            Kolom("No. Faktur", "kodesi", 120f);
            Kolom("Tanggal", "tanggal", 80f, "{0:dd-MM-yyyy}");
            Kolom("Pelanggan", "namapelanggan", 180f);
            Kolom("Total Faktur", "totalfaktur", 90f, "{0:n0}");
            Kolom("Returan", "returan", 80f, "{0:n0}");
            Kolom("Dibayar", "totalbayar", 80f, "{0:n0}");
            Kolom("Sisa", "sisa", 90f, "{0:n0}", true);
        }
    }
}
