using System.Data;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic;

namespace TALDEDOR
{
    /// <summary>Report TUNGGAKKAN PINJAMAN of FFILTERLAPORANSIMPANPINJAM (LAPORANTUNGGAKANANGSURAN): instalments due by the report date and unpaid.</summary>
    public class FCETAKTUNGGAKAN : FCETAKGRID
    {
        public FCETAKTUNGGAKAN()
        {
            Name = "FCETAKTUNGGAKAN";
            Text = "LAPORAN TUNGGAKAN ANGSURAN";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select * from vwlisthutangangsuran where tanggal <= @sampai and (@peminjam = '' or kodepeminjam = @peminjam) " +
                "order by tanggal, kodepinjaman, angsuranke", KoperasiHelper.Filter());

        protected override XtraReport Laporan(DataTable dt)
        {
            var lap = new LAPORANTUNGGAKANANGSURAN();
            lap.DataSource = dt;
            lap.DataMember = lap.DataMember;
            lap.namaperusahaan.Value = KoperasiHelper.NamaPerusahaan();
            lap.sampaitanggal.Value = Strings.Format(My.MyProject.Forms.FFILTERLAPORANSIMPANPINJAM.SAMPAITANGGAL.Value, "dd-MMM-yyyy");
            lap.namaperusahaan.Visible = false;
            lap.sampaitanggal.Visible = false;
            return lap;
        }
    }
}
