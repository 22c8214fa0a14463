using System.Data;

namespace TALDEDOR
{
    /// <summary>Report SIMPANAN ANGGOTA of FFILTERLAPORANSIMPANPINJAM: each member's savings balance by kind.</summary>
    public class FCETAKSALDOSIMPANANANGGOTA : FCETAKGRID
    {
        public FCETAKSALDOSIMPANANANGGOTA()
        {
            Name = "FCETAKSALDOSIMPANANANGGOTA";
            Text = "SALDO SIMPANAN ANGGOTA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select kodeanggota, namaanggota, unitkerja, sum(simpananpokok) as simpananpokok, sum(simpananwajib) as simpananwajib, " +
                "sum(simpanansukarela) as simpanansukarela, sum(lainlain) as lainlain, sum(total) as totalsimpanan from vwdatasimpanananggota " +
                "where (@anggota = '' or kodeanggota = @anggota) and (@unitkerja = '' or unitkerja = @unitkerja) " +
                "group by kodeanggota, namaanggota, unitkerja order by kodeanggota", KoperasiHelper.Filter());
    }
}
