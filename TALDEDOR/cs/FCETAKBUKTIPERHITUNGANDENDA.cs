/*
 * Overrides only Data, so FCETAKGRID's Laporan returns null. The base form then shows these rows
 * in its grid, opens the grid's print preview and prints KoperasiHelper.LaporanGrid's report of
 * them.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>The penalties of the penalty calculation focused on FLISTPERHITUNGANDENDA.</summary>
    public class FCETAKBUKTIPERHITUNGANDENDA : FCETAKGRID
    {
        public FCETAKBUKTIPERHITUNGANDENDA()
        {
            Name = "FCETAKBUKTIPERHITUNGANDENDA";
            Text = "BUKTI PERHITUNGAN DENDA";
        }

        /// <summary>
        /// Returns the detail rows of the calculation focused on FLISTPERHITUNGANDENDA, with the
        /// header date joined in. The left join keeps a row whose borrower has no mspeminjam entry,
        /// leaving the name null. Rows are sorted by name, then by instalment number.
        /// </summary>
        protected override DataTable Data() =>
            KoperasiHelper.Data("select d.kodedenda, h.tanggal, d.kodepeminjam, m.namapeminjam, d.angsuranke, d.tunggakanpokok, d.tunggakanbunga, d.totaltunggakan, d.denda, d.status " +
                "from trdendadetail d join trdendaheader h on h.kodedenda = d.kodedenda " +
                "left join mspeminjam m on m.kodepeminjam = d.kodepeminjam where d.kodedenda = @kode order by m.namapeminjam, d.angsuranke",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTPERHITUNGANDENDA.GridView1, "kodedenda"));
    }
}
