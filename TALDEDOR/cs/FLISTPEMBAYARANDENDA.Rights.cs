namespace TALDEDOR
{
    public partial class FLISTPEMBAYARANDENDA
    {
        /// <summary>Reloads the month (its period boxes only call this); a closed month (mstutupbuku) disables TAMBAH/HAPUS; an open one enables them as the user's rights on "PEMBAYARAN DENDA" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            data_record();
            KoperasiHelper.Tombol("PEMBAYARAN DENDA", int_bulan, TXTTAHUN.EditValue, brtambah, brhapus);
        }
    }
}
