/*
 * Receipt for one instalment payment: the detail lines of the payment whose code is in the row
 * focused on FLISTPEMBAYARANANGSURAN. With no report class given, FCETAKGRID shows the grid
 * preview and prints a plain report of these lines.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>The receipt of the instalment payment focused on FLISTPEMBAYARANANGSURAN.</summary>
    public class FCETAKPEMBAYARANANGSURAN : FCETAKGRID
    {
        public FCETAKPEMBAYARANANGSURAN()
        {
            Name = "FCETAKPEMBAYARANANGSURAN";
            Text = "BUKTI PEMBAYARAN ANGSURAN";
        }

        /// <summary>
        /// The left join keeps lines whose borrower code has no mspeminjam row, leaving the name
        /// null. Lines sort by loan code, then instalment number.
        /// </summary>
        protected override DataTable Data() =>
            KoperasiHelper.Data("select h.kodepembayaran, h.tanggal, m.namapeminjam, d.kodepinjaman, d.angsuranke, d.angsuranpokok, d.angsuranbunga, d.totalangsuran " +
                "from trpembayaranangsurandetail d join trpembayaranangsuran h on h.kodepembayaran = d.kodepembayaran " +
                "left join mspeminjam m on m.kodepeminjam = h.kodepeminjam where d.kodepembayaran = @kode order by d.kodepinjaman, d.angsuranke",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTPEMBAYARANANGSURAN.GridView1, "kodepembayaran"));
    }
}
