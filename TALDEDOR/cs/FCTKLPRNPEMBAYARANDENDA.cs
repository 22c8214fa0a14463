using System.Data;

namespace TALDEDOR
{
    /// <summary>Report LAPORAN PEMBAYARAN DENDA of FFILTERLAPORANSIMPANPINJAM: the penalties paid in the period.</summary>
    public class FCTKLPRNPEMBAYARANDENDA : FCETAKGRID
    {
        public FCTKLPRNPEMBAYARANDENDA()
        {
            Name = "FCTKLPRNPEMBAYARANDENDA";
            Text = "LAPORAN PEMBAYARAN DENDA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select h.kodepembayarandenda, h.tanggal, h.kodepeminjam, m.namapeminjam, d.kodedenda, d.angsuranke, d.denda " +
                "from trpembayarandendadetail d join trpembayarandenda h on h.kodepembayarandenda = d.kodepembayarandenda " +
                "left join mspeminjam m on m.kodepeminjam = h.kodepeminjam " +
                "where date(h.tanggal) between @dari and @sampai and (@peminjam = '' or h.kodepeminjam = @peminjam) " +
                "order by h.tanggal, h.kodepembayarandenda", KoperasiHelper.Filter());
    }
}
