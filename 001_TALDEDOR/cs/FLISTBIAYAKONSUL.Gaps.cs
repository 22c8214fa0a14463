namespace TALDEDOR
{
    public partial class FLISTBIAYAKONSUL
    {
        /// <summary>Reads the user's rights on this list (KlinikHelper.Hak), then applies them with the month's state.</summary>
        public void button()
        {
            HAKTAMBAH = HAKEDIT = HAKHAPUS = KlinikHelper.Hak(Text);
            CEKTUTUPBUKU();
        }

        /// <summary>A closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the rights allow.</summary>
        public void CEKTUTUPBUKU()
        {
            bulan();
            bool buka = !KlinikHelper.TutupBuku(int_bulan, TXTTAHUN.EditValue);
            BTNTAMBAH.Enabled = buka && HAKTAMBAH == 1;
            BTNEDIT.Enabled = buka && HAKEDIT == 1;
            BTNHAPUS.Enabled = buka && HAKHAPUS == 1;
        }
    }
}
