namespace TALDEDOR
{
    public partial class FLISTPEMBAYARANANGSURAN
    {
        /// <summary>A closed month (mstutupbuku) disables TAMBAH/HAPUS; an open one enables them as the user's rights on "PEMBAYARAN ANGSURAN" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            bulan();
            KoperasiHelper.Tombol("PEMBAYARAN ANGSURAN", int_bulan, TXTTAHUN.EditValue, brtambah, brhapus);
        }
    }
}
