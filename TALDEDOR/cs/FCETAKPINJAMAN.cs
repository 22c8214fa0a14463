/*
 * Loan receipt: reads the vwterimapinjaman rows for the loan focused on FLISTIPUTPINJAMAN. It
 * supplies a CETAKBUKTITERIMAPINJAMAN report, so FCETAKGRID builds, previews and prints that
 * report instead of using the grid preview.
 */
using System.Data;
using DevExpress.XtraReports.UI;

namespace TALDEDOR
{
    /// <summary>The loan receipt (CETAKBUKTITERIMAPINJAMAN) of the loan focused on FLISTIPUTPINJAMAN.</summary>
    public class FCETAKPINJAMAN : FCETAKGRID
    {
        public FCETAKPINJAMAN()
        {
            Name = "FCETAKPINJAMAN";
            Text = "CETAK BUKTI TERIMA PINJAMAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select * from vwterimapinjaman where kodepinjaman = @kode",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTIPUTPINJAMAN.GridView1, "kodepinjaman"));

        protected override XtraReport Laporan(DataTable dt)
        {
            var lap = new CETAKBUKTITERIMAPINJAMAN();
            lap.DataSource = dt;
            lap.DataMember = lap.DataMember;
            // namaperusahaan is filled from KoperasiHelper.NamaPerusahaan(). namaperusahaan and
            // terbilang are both set invisible before FCETAKGRID creates the document.
            lap.namaperusahaan.Value = KoperasiHelper.NamaPerusahaan();
            lap.namaperusahaan.Visible = false;
            lap.terbilang.Visible = false;
            return lap;
        }
    }
}
