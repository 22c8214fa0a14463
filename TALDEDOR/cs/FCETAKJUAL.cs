using System;

namespace TALDEDOR
{
    /// <summary>
    /// The sales print forms (return, payment receipt, RTP): Load builds the document of Koneksi.kodeprint, shows its
    /// preview, prints it to the print folder and closes the form.
    /// </summary>
    public partial class FCETAKJUAL : DevExpress.XtraEditors.XtraForm
    {
        public FCETAKJUAL()
        {
            Load += FCETAKJUAL_Load;
            InitializeComponent();
        }

        /// <summary>The document to print.</summary>
        protected virtual LAPORANPENJUALAN Laporan()
        {
            return null;
        }

        private void FCETAKJUAL_Load(object sender, EventArgs e)
        {
            LAPORANPENJUALAN lap = Laporan();
            if (lap != null)
            {
                lap.CreateDocument(true);
                lap.ShowPreview();
                lap.Print("");
            }
            BeginInvoke(new Action(Close));
        }
    }
}
