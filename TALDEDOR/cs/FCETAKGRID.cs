using System;
using System.Data;
using DevExpress.XtraReports.UI;

namespace TALDEDOR
{
    /// <summary>
    /// The savings and loan print forms: Load takes the rows to print (Data) into the grid, previews the report
    /// (Laporan, an existing report class; else the grid's print preview and a plain report of the rows) and
    /// prints it to the print folder.
    /// </summary>
    public partial class FCETAKGRID : DevExpress.XtraEditors.XtraForm
    {
        public FCETAKGRID()
        {
            Load += FCETAKGRID_Load;
            InitializeComponent();
        }

        /// <summary>The rows to print.</summary>
        protected virtual DataTable Data() => new DataTable();

        /// <summary>The report of the rows; null when no report class fits.</summary>
        protected virtual XtraReport Laporan(DataTable dt) => null;

        private void FCETAKGRID_Load(object sender, EventArgs e)
        {
            DataTable dt = Data();
            GridControl1.DataSource = dt;
            for (int i = 0; i < GridView1.Columns.Count; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            XtraReport lap = Laporan(dt);
            if (lap == null)
            {
                GridControl1.ShowRibbonPrintPreview();
                lap = KoperasiHelper.LaporanGrid(Text, dt);
            }
            else
            {
                lap.CreateDocument(true);
                lap.ShowPreview();
            }
            lap.Print("");
        }
    }
}
