namespace TALDEDOR
{
    /// <summary>The collection plan (RTP) Koneksi.kodeprint (LISTRTP's CETAK RTP): the invoices to collect and what is left of each.</summary>
    public class FCETAKRTP : FCETAKJUAL
    {
        public FCETAKRTP()
        {
            Name = "FCETAKRTP";
            Text = "CETAK RTP";
        }

        protected override LAPORANPENJUALAN Laporan()
        {
            return new CETAKRTP();
        }
    }
}
