/*
 * Prints a deposit slip by reusing the withdrawal slip report. Data reads the vwsimpananheader row
 * whose kodesimpanan is focused on FLISTSIMPANAN's grid. Laporan works on a copy of that table and
 * renames its key column so CETAKBUKTITARIKKAN's bindings find it. It then changes two captions
 * and fills the company name and the amount in words.
 */
using System.Data;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>The deposit slip of the deposit focused on FLISTSIMPANAN, on the slip layout of CETAKBUKTITARIKKAN.</summary>
    public class CTKBUKTISETORAN : FCETAKGRID
    {
        public CTKBUKTISETORAN()
        {
            Name = "CTKBUKTISETORAN";
            Text = "CETAK BUKTI SETORAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select * from vwsimpananheader where kodesimpanan = @kode",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTSIMPANAN.GridView1, "kodesimpanan"));

        protected override XtraReport Laporan(DataTable dt)
        {
            // FCETAKGRID has already bound dt to its grid. Renaming the column on a copy leaves
            // the grid's column name unchanged.
            DataTable slip = dt.Copy();
            slip.Columns["kodesimpanan"].ColumnName = "kodetarikkan";
            var lap = new CETAKBUKTITARIKKAN();
            lap.DataSource = slip;
            lap.DataMember = lap.DataMember;
            lap.XrLabel2.Text = "BUKTI SETORAN";
            lap.XrLabel3.Text = "Kode Setoran";
            lap.namaperusahaan.Value = KoperasiHelper.NamaPerusahaan();
            // The amount in words comes from the first row's jumlah. It is empty when the code
            // matched no row.
            lap.terbilang.Value = dt.Rows.Count > 0 ? KoperasiHelper.Terbilang(Conversions.ToDecimal(dt.Rows[0]["jumlah"])) : "";
            // Hidden parameters keep the preview from asking the user for them.
            lap.namaperusahaan.Visible = false;
            lap.terbilang.Visible = false;
            return lap;
        }
    }
}
