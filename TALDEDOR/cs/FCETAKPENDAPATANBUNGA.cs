/*
 * Lists, for the interest run focused on FLISTHITUNGBUNGA, each trbunga row with its member name
 * and savings type. FCETAKGRID previews and prints the list as a plain report.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>The interest credited to each member by the interest run focused on FLISTHITUNGBUNGA.</summary>
    public class FCETAKPENDAPATANBUNGA : FCETAKGRID
    {
        public FCETAKPENDAPATANBUNGA()
        {
            Name = "FCETAKPENDAPATANBUNGA";
            Text = "PENDAPATAN BUNGA SIMPANAN";
        }

        /// <summary>
        /// Both left joins keep trbunga rows that lack a member or savings-type row, leaving those
        /// names null. jumlah is renamed bunga for the printout.
        /// </summary>
        protected override DataTable Data() =>
            KoperasiHelper.Data("select b.kodebunga, b.kodeanggota, a.NamaAnggota as namaanggota, j.jenissimpanan, b.jumlah as bunga " +
                "from trbunga b left join msanggota a on a.KodeAnggota = b.kodeanggota " +
                "left join msjenissimpanan j on j.kodejenissimpanan = b.kodejenissimpanan where b.kodebunga = @kode order by a.NamaAnggota",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTHITUNGBUNGA.GridView1, "kodebunga"));
    }
}
