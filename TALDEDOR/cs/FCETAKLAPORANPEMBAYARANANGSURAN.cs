/*
 * Overrides only Data, so FCETAKGRID previews and prints the rows through its grid and
 * KoperasiHelper.LaporanGrid. Each row is one instalment paid in the period, and
 * KoperasiHelper.Filter() supplies the period and the optional borrower.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>Report LAPORAN PEMBAYARAN ANGSURAN of FFILTERLAPORANSIMPANPINJAM: the instalments paid in the period.</summary>
    public class FCETAKLAPORANPEMBAYARANANGSURAN : FCETAKGRID
    {
        public FCETAKLAPORANPEMBAYARANANGSURAN()
        {
            Name = "FCETAKLAPORANPEMBAYARANANGSURAN";
            Text = "LAPORAN PEMBAYARAN ANGSURAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select h.kodepembayaran, h.tanggal, h.kodepeminjam, m.namapeminjam, d.kodepinjaman, d.angsuranke, d.angsuranpokok, d.angsuranbunga, d.totalangsuran " +
                "from trpembayaranangsurandetail d join trpembayaranangsuran h on h.kodepembayaran = d.kodepembayaran " +
                "left join mspeminjam m on m.kodepeminjam = h.kodepeminjam " +
                "where h.tanggal between @dari and @sampai and (@peminjam = '' or h.kodepeminjam = @peminjam) " +
                "order by h.tanggal, h.kodepembayaran, d.angsuranke", KoperasiHelper.Filter());
    }
}
