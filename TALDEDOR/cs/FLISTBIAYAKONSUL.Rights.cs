namespace TALDEDOR
{
    public partial class FLISTBIAYAKONSUL
    {
        /// <summary>Reads the user's rights on this list (TransaksiHelper.Hak), then applies them with the month's state.</summary>
        public void button()
        {
            HAKTAMBAH = HAKEDIT = HAKHAPUS = (TransaksiHelper.Hak(Text) ? 1 : 0);
            CEKTUTUPBUKU();
        }

        /// <summary>A closed month (mstutupbuku) disables TAMBAH/EDIT/HAPUS; an open one enables them as the rights allow.</summary>
        public void CEKTUTUPBUKU()
        {
            bulan();
            bool buka = !TransaksiHelper.Tertutup(int_bulan, Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(TXTTAHUN.EditValue));
            BTNTAMBAH.Enabled = buka && HAKTAMBAH == 1;
            BTNEDIT.Enabled = buka && HAKEDIT == 1;
            BTNHAPUS.Enabled = buka && HAKHAPUS == 1;
        }
    }
}
