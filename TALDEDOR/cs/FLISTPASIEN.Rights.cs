namespace TALDEDOR
{
    public partial class FLISTPASIEN
    {
        /// <summary>TAMBAH/EDIT/HAPUS as the user's rights on this list allow (TransaksiHelper.Hak).</summary>
        public void button()
        {
            HAKTAMBAH = HAKEDIT = HAKHAPUS = (TransaksiHelper.Hak(Text) ? 1 : 0);
            brtambah.Enabled = HAKTAMBAH == 1;
            bredit.Enabled = HAKEDIT == 1;
            brhapus.Enabled = HAKHAPUS == 1;
        }
    }
}
