namespace TALDEDOR
{
    /// <summary>The sales return Koneksi.kodeprint (FEDITRETURPENJUALAN prints it on saving).</summary>
    public class FCETAKRETURPENJUALAN : FCETAKJUAL
    {
        public FCETAKRETURPENJUALAN()
        {
            Name = "FCETAKRETURPENJUALAN";
            Text = "CETAK RETUR PENJUALAN";
        }

        protected override LAPORANPENJUALAN Laporan()
        {
            return new CETAKRETURPENJUALAN();
        }
    }
}
