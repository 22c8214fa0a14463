using System;
using DevExpress.XtraEditors;

namespace TALDEDOR
{
    /// <summary>The medical history of the patient in LPPASIEN (vwriwayatrekammedis: the treatments of the consultations
    /// and the items sold on the patient's visits); CETAK prints it as the lists print (grid print preview).
    /// FLISTPASIEN opens it and sets LPPASIEN.EditValue to the focused patient.</summary>
    public partial class FRIWAYATREKAMMEDIS : XtraForm
    {
        public FRIWAYATREKAMMEDIS()
        {
            Load += FRIWAYATREKAMMEDIS_Load;
            InitializeComponent();
        }

        public void data_record()
        {
            GridControl1.Text = "RIWAYAT REKAM MEDIS " + LPPASIEN.Text;
            GridControl1.DataSource = KlinikHelper.Tabel("select tanggal, kodetransaksi, namadokter, jenis, uraian, qty, keterangan from vwriwayatrekammedis where kodepasien = @kode order by tanggal, kodetransaksi",
                "@kode", Convert.ToString(LPPASIEN.EditValue));
            GridView1.BestFitColumns();
        }

        private void FRIWAYATREKAMMEDIS_Load(object sender, EventArgs e)
        {
            KlinikHelper.IsiLookUp(LPPASIEN, KlinikHelper.Tabel("select kodepasien, namapasien from mspasien order by namapasien"));
        }

        private void LPPASIEN_EditValueChanged(object sender, EventArgs e) => data_record();

        // CETAK
        private void Button1_Click(object sender, EventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
