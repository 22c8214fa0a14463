namespace TALDEDOR
{
    public partial class FLISTANGSURAN
    {
        /// <summary>Reloads the month (its period boxes only call this); a closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the user's rights on "PEMBAYARAN ANGSURAN" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            data_record();
            KoperasiHelper.Tombol("PEMBAYARAN ANGSURAN", int_bulan, TXTTAHUN.EditValue, brtambah, bredit, brhapus);
        }
    }
}
