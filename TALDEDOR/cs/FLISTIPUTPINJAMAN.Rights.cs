namespace TALDEDOR
{
    public partial class FLISTIPUTPINJAMAN
    {
        /// <summary>Reloads the month (its period boxes only call this); a closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the user's rights on "LIST PINJAMAN" allow.</summary>
        public void CEKTUTUPBUKU()
        {
            data_record();
            KoperasiHelper.Tombol("LIST PINJAMAN", int_bulan, TXTTAHUN.EditValue, brtambah, bredit, brhapus);
        }
    }
}
