/*
 * Prints the withdrawal slip. Data reads vwbuktitarikan for the code focused on FLISTTARIKKAN's
 * grid. Laporan binds those rows to CETAKBUKTITARIKKAN and fills the company name and the first
 * row's amount in words.
 */
using System.Data;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>The withdrawal slip (CETAKBUKTITARIKKAN) of the withdrawal focused on FLISTTARIKKAN.</summary>
    public class FCETAKBUKTITARIKKAN : FCETAKGRID
    {
        public FCETAKBUKTITARIKKAN()
        {
            Name = "FCETAKBUKTITARIKKAN";
            Text = "CETAK BUKTI TARIKKAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select * from vwbuktitarikan where kodetarikkan = @kode",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTTARIKKAN.GridView1, "kodetarikkan"));

        protected override XtraReport Laporan(DataTable dt)
        {
            var lap = new CETAKBUKTITARIKKAN();
            lap.DataSource = dt;
            lap.DataMember = lap.DataMember;
            lap.namaperusahaan.Value = KoperasiHelper.NamaPerusahaan();
            // The amount in words is empty when no row matched the focused code.
            lap.terbilang.Value = dt.Rows.Count > 0 ? KoperasiHelper.Terbilang(Conversions.ToDecimal(dt.Rows[0]["jumlah"])) : "";
            // Hidden parameters keep the preview from asking the user for them.
            lap.namaperusahaan.Visible = false;
            lap.terbilang.Visible = false;
            return lap;
        }
    }
}
