namespace TALDEDOR
{
    public partial class FLISTTINDAKKAN
    {
        /// <summary>TAMBAH/EDIT/HAPUS as the user's rights on this list allow (KlinikHelper.Hak).</summary>
        public void button()
        {
            HAKTAMBAH = HAKEDIT = HAKHAPUS = KlinikHelper.Hak(Text);
            brtambah.Enabled = HAKTAMBAH == 1;
            bredit.Enabled = HAKEDIT == 1;
            brhapus.Enabled = HAKHAPUS == 1;
        }
    }
}
