/*
 * Overrides only Data, so FCETAKGRID previews and prints the rows through its grid and
 * KoperasiHelper.LaporanGrid. The rows are every instalment of the loan focused on
 * FLISTIPUTPINJAMAN, in instalment order.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>The instalment schedule of the loan focused on FLISTIPUTPINJAMAN.</summary>
    public class FCETAKJADWALANGSURAN : FCETAKGRID
    {
        public FCETAKJADWALANGSURAN()
        {
            Name = "FCETAKJADWALANGSURAN";
            Text = "JADWAL ANGSURAN";
        }

        /// <summary>
        /// The left join keeps instalments whose borrower has no mspeminjam row, with a null name.
        /// </summary>
        protected override DataTable Data() =>
            KoperasiHelper.Data("select g.kodepinjaman, m.namapeminjam, g.angsuranke, g.tanggalangsuran, g.angsuranpokok, g.angsuranbunga, g.totalangsuran, g.status " +
                "from trangsuran g left join mspeminjam m on m.kodepeminjam = g.kodepeminjam where g.kodepinjaman = @kode order by g.angsuranke",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTIPUTPINJAMAN.GridView1, "kodepinjaman"));
    }
}
