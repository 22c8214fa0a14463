/*
 * Lists the loans dated within the filter period, optionally for one borrower, with what is still
 * owed on each. FCETAKGRID shows them in the grid preview and prints its plain report.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>Report PINJAMAN of FFILTERLAPORANSIMPANPINJAM: the loans granted in the period with what is still owed.</summary>
    public class FCETAKPINJAMANKREDIT : FCETAKGRID
    {
        public FCETAKPINJAMANKREDIT()
        {
            Name = "FCETAKPINJAMANKREDIT";
            Text = "LAPORAN PINJAMAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select p.kodepinjaman, p.tanggal, p.kodepeminjam, p.namapeminjam, p.jumlah, p.lamabulan, p.bunga, p.totalangsuran, " +
                "coalesce((select sum(g.totalangsuran) from trangsuran g where g.kodepinjaman = p.kodepinjaman and g.status = 'KREDIT'), 0) as sisapinjaman " +
                "from vwpinjaman p where date(p.tanggal) between @dari and @sampai and (@peminjam = '' or p.kodepeminjam = @peminjam) " +
                "order by p.tanggal", KoperasiHelper.Filter());
    }
}
