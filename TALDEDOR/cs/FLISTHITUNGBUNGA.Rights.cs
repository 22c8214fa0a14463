using Microsoft.VisualBasic;

namespace TALDEDOR
{
    public partial class FLISTHITUNGBUNGA
    {
        /// <summary>The list is by year: this month of that year closed (mstutupbuku) disables TAMBAH/HAPUS; open, the user's rights on "HITUNG BUNGA" decide.</summary>
        public void CEKTUTUPBUKU()
        {
            KoperasiHelper.Tombol("HITUNG BUNGA", DateAndTime.Now.Month, TXTTAHUN.EditValue, brtambah, brhapus);
        }
    }
}
