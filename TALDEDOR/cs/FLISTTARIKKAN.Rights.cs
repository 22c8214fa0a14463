namespace TALDEDOR
{
    public partial class FLISTTARIKKAN
    {
        /// <summary>A closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the user's rights on "LIST TARIKAN" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            bulan();
            KoperasiHelper.Tombol("LIST TARIKAN", int_bulan, TXTTAHUN.EditValue, brtambah, bredit, brhapus);
        }
    }
}
