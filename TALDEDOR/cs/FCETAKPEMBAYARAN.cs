namespace TALDEDOR
{
    /// <summary>The receipt of the customer payment Koneksi.kodeprint (FEDITPEMBAYARANPIUTANG prints it on saving).</summary>
    public class FCETAKPEMBAYARAN : FCETAKJUAL
    {
        public FCETAKPEMBAYARAN()
        {
            Name = "FCETAKPEMBAYARAN";
            Text = "CETAK PEMBAYARAN PIUTANG";
        }

        protected override LAPORANPENJUALAN Laporan()
        {
            return new CETAKPEMBAYARAN();
        }
    }
}
