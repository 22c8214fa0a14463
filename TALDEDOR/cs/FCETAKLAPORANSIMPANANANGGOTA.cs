/*
 * Lists savings deposits, withdrawals and member details from vwmutasisimpanan over the filter
 * period. It defines no report class, so FCETAKGRID shows the grid preview and prints its plain
 * report.
 */
using System.Data;

namespace TALDEDOR
{
    /// <summary>Report LAPORAN SIMPANAN ANGGOTA of FFILTERLAPORANSIMPANPINJAM: deposits, withdrawals and interest of the period.</summary>
    public class FCETAKLAPORANSIMPANANANGGOTA : FCETAKGRID
    {
        public FCETAKLAPORANSIMPANANANGGOTA()
        {
            Name = "FCETAKLAPORANSIMPANANANGGOTA";
            Text = "LAPORAN SIMPANAN ANGGOTA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select tanggal, kodetransaksi, transaksi, kodeanggota, namaanggota, unitkerja, jenissimpanan, masuk, keluar from vwmutasisimpanan " +
                "where date(tanggal) between @dari and @sampai and (@anggota = '' or kodeanggota = @anggota) and (@unitkerja = '' or unitkerja = @unitkerja) " +
                "order by namaanggota, tanggal", KoperasiHelper.Filter());
    }
}
