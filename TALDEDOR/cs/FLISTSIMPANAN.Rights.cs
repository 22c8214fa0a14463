namespace TALDEDOR
{
    public partial class FLISTSIMPANAN
    {
        /// <summary>A closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the user's rights on "LIST SIMPANAN" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            bulan();
            KoperasiHelper.Tombol("LIST SIMPANAN", int_bulan, TXTTAHUN.EditValue, brtambah, bredit, brhapus);
        }
    }
}
