/*
 * Overrides only Data, so FCETAKGRID shows, previews and prints the rows through its grid and
 * KoperasiHelper.LaporanGrid. The query uses @dari, @sampai and @peminjam, taken from
 * KoperasiHelper.Filter().
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>Report LAPORAN DENDA of FFILTERLAPORANSIMPANPINJAM: the penalties calculated in the period.</summary>
    public class FCETAKLAPORANDENDA : FCETAKGRID
    {
        public FCETAKLAPORANDENDA()
        {
            Name = "FCETAKLAPORANDENDA";
            Text = "LAPORAN DENDA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select h.kodedenda, h.tanggal, d.kodepeminjam, m.namapeminjam, d.angsuranke, d.tunggakanpokok, d.tunggakanbunga, d.totaltunggakan, d.denda, d.status " +
                "from trdendadetail d join trdendaheader h on h.kodedenda = d.kodedenda left join mspeminjam m on m.kodepeminjam = d.kodepeminjam " +
                "where date(h.tanggal) between @dari and @sampai and (@peminjam = '' or d.kodepeminjam = @peminjam) " +
                "order by h.tanggal, m.namapeminjam, d.angsuranke", KoperasiHelper.Filter());
    }
}
