using System.Data;

namespace TALDEDOR
{
    /// <summary>
    /// Report LAPORAN TUNGGAKAN ANGGOTA of FFILTERLAPORANSIMPANPINJAM: for each mandatory (WAJIB) savings kind, the months
    /// from joining up to the report date times the kind's minimum, less what the member has deposited; members in arrears only.
    /// </summary>
    public class FCETAKTUNGGAKANSIMPANAN : FCETAKGRID
    {
        public FCETAKTUNGGAKANSIMPANAN()
        {
            Name = "FCETAKTUNGGAKANSIMPANAN";
            Text = "LAPORAN TUNGGAKAN SIMPANAN ANGGOTA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select x.*, x.kewajiban - x.dibayar as tunggakan from (" +
                "select a.KodeAnggota as kodeanggota, a.NamaAnggota as namaanggota, a.UnitKerja as unitkerja, j.jenissimpanan, " +
                "period_diff(date_format(@sampai, '%Y%m'), date_format(a.tanggalmasuk, '%Y%m')) + 1 as jumlahbulan, " +
                "(period_diff(date_format(@sampai, '%Y%m'), date_format(a.tanggalmasuk, '%Y%m')) + 1) * j.minimal as kewajiban, " +
                "coalesce((select sum(s.jumlah) from trsimpanan s where s.kodeanggota = a.KodeAnggota and s.kodejenissimpanan = j.kodejenissimpanan " +
                "and date(s.tanggal) <= @sampai), 0) as dibayar " +
                "from msanggota a join msjenissimpanan j on j.jenissimpanan like '%WAJIB%' where a.tanggalmasuk <= @sampai " +
                "and (@anggota = '' or a.KodeAnggota = @anggota) and (@unitkerja = '' or a.UnitKerja = @unitkerja)) x " +
                "where x.kewajiban > x.dibayar order by x.namaanggota", KoperasiHelper.Filter());
    }
}
