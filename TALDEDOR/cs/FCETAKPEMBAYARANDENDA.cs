/*
 * Receipt for one penalty payment: the detail lines of the payment whose code is in the row
 * focused on FLISTPEMBAYARANDENDA. FCETAKGRID shows them in the grid preview and prints its plain
 * report.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>The receipt of the penalty payment focused on FLISTPEMBAYARANDENDA.</summary>
    public class FCETAKPEMBAYARANDENDA : FCETAKGRID
    {
        public FCETAKPEMBAYARANDENDA()
        {
            Name = "FCETAKPEMBAYARANDENDA";
            Text = "BUKTI PEMBAYARAN DENDA";
        }

        /// <summary>
        /// The left join keeps lines without a matching borrower, leaving the name null. Lines sort
        /// by penalty code, then instalment number.
        /// </summary>
        protected override DataTable Data() =>
            KoperasiHelper.Data("select h.kodepembayarandenda, h.tanggal, m.namapeminjam, d.kodedenda, d.angsuranke, d.denda " +
                "from trpembayarandendadetail d join trpembayarandenda h on h.kodepembayarandenda = d.kodepembayarandenda " +
                "left join mspeminjam m on m.kodepeminjam = h.kodepeminjam where d.kodepembayarandenda = @kode order by d.kodedenda, d.angsuranke",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTPEMBAYARANDENDA.GridView1, "kodepembayarandenda"));
    }
}
