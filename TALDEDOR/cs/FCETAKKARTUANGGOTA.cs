/*
 * Prints a member card. Data reads the msanggota row focused on FLISTANGGOTA's grid. Laporan
 * copies its four fields into CETAKKARTUANGGOTA's parameters and hides every parameter before the
 * base previews and prints the card.
 */
using System.Data;
using DevExpress.XtraReports.UI;

namespace TALDEDOR
{
    /// <summary>The member card (CETAKKARTUANGGOTA) of the member focused on FLISTANGGOTA.</summary>
    public class FCETAKKARTUANGGOTA : FCETAKGRID
    {
        public FCETAKKARTUANGGOTA()
        {
            Name = "FCETAKKARTUANGGOTA";
            Text = "CETAK KARTU ANGGOTA";
        }

        protected override DataTable Data() =>
            KoperasiHelper.Data("select KodeAnggota, NamaAnggota, UnitKerja, tma from msanggota where KodeAnggota = @kode",
                "@kode", KoperasiHelper.Fokus(My.MyProject.Forms.FLISTANGGOTA.GridView1, "KodeAnggota"));

        protected override XtraReport Laporan(DataTable dt)
        {
            var lap = new CETAKKARTUANGGOTA();
            // With no matching member, the parameters keep their defaults and the card still
            // prints.
            if (dt.Rows.Count > 0)
            {
                lap.kodeanggota.Value = dt.Rows[0]["KodeAnggota"];
                lap.namaanggota.Value = dt.Rows[0]["NamaAnggota"];
                lap.unitkerja.Value = dt.Rows[0]["UnitKerja"];
                lap.tma.Value = dt.Rows[0]["tma"];
            }
            // Every parameter is hidden, not only the four set here, so the preview asks for none.
            foreach (var p in lap.Parameters) p.Visible = false;
            return lap;
        }
    }
}
