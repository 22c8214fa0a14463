using System;
using System.Data;
using System.IO;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// What the savings and loan screens share: the add/edit/delete buttons of their lists, and the data and
    /// headings of their print forms.
    /// </summary>
    internal static class KoperasiHelper
    {
        /// <summary>A list's CEKTUTUPBUKU: its add/edit/delete items work while the month is open and the user may use the form.</summary>
        public static void Tombol(string namaForm, int bulan, object tahun, params BarItem[] tombol)
        {
            bool boleh = !TransaksiHelper.Tertutup(bulan, Conversions.ToInteger(tahun)) && TransaksiHelper.Hak(namaForm);
            foreach (var item in tombol) item.Enabled = boleh;
        }

        /// <summary>The rows of a query; values are given as name/value pairs.</summary>
        public static DataTable Data(string sql, params object[] nilai)
        {
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                using (var da = new MySqlDataAdapter(sql, Koneksi.konek))
                {
                    for (int i = 0; i + 1 < nilai.Length; i += 2)
                        da.SelectCommand.Parameters.AddWithValue(Convert.ToString(nilai[i]), nilai[i + 1]);
                    da.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }
            return dt;
        }

        /// <summary>The choices on FFILTERLAPORANSIMPANPINJAM as query values @dari, @sampai, @anggota, @unitkerja, @peminjam ("" = all).</summary>
        public static object[] Filter()
        {
            var f = My.MyProject.Forms.FFILTERLAPORANSIMPANPINJAM;
            return new object[]
            {
                "@dari", f.DRTANGGAL.Value.Date, "@sampai", f.SAMPAITANGGAL.Value.Date,
                "@anggota", f.CHANGGOTA.Checked ? Convert.ToString(f.LOOKUPANGGOTA.EditValue) : "",
                "@unitkerja", f.CHUNITKERJA.Checked ? Convert.ToString(f.LOOKUPUNITKERJA.EditValue) : "",
                "@peminjam", f.chpeminjam.Checked ? Convert.ToString(f.LOOKUPPEMINJAM.EditValue) : ""
            };
        }

        /// <summary>A column of the row focused on a list ("" when none is focused).</summary>
        public static object Fokus(DevExpress.XtraGrid.Views.Grid.GridView view, string kolom)
        {
            DataRow row = view.GetFocusedDataRow();
            return row == null ? "" : row[kolom];
        }

        /// <summary>The company name for a heading: the first line of Perusahaan.ini.</summary>
        public static string NamaPerusahaan()
        {
            string ini = Koneksi.myPath + "Perusahaan.ini";
            if (File.Exists(ini))
                foreach (string baris in File.ReadLines(ini)) return baris.Trim();
            return "";
        }

        private static readonly string[] Satuan = { "", "Satu", "Dua", "Tiga", "Empat", "Lima", "Enam", "Tujuh", "Delapan", "Sembilan", "Sepuluh", "Sebelas" };

        /// <summary>An amount in Indonesian words (whole rupiah).</summary>
        public static string Terbilang(decimal angka)
        {
            long n = (long)Math.Floor(Math.Abs(angka));
            if (n < 12) return Satuan[n];
            if (n < 20) return Terbilang(n - 10) + " Belas";
            if (n < 100) return (Terbilang(n / 10) + " Puluh " + Terbilang(n % 10)).Trim();
            if (n < 200) return ("Seratus " + Terbilang(n - 100)).Trim();
            if (n < 1000) return (Terbilang(n / 100) + " Ratus " + Terbilang(n % 100)).Trim();
            if (n < 2000) return ("Seribu " + Terbilang(n - 1000)).Trim();
            if (n < 1000000) return (Terbilang(n / 1000) + " Ribu " + Terbilang(n % 1000)).Trim();
            if (n < 1000000000) return (Terbilang(n / 1000000) + " Juta " + Terbilang(n % 1000000)).Trim();
            if (n < 1000000000000) return (Terbilang(n / 1000000000) + " Milyar " + Terbilang(n % 1000000000)).Trim();
            return (Terbilang(n / 1000000000000) + " Triliun " + Terbilang(n % 1000000000000)).Trim();
        }

        /// <summary>A plain report of a table (heading, column captions, one line a row), for the print forms no report class fits.</summary>
        public static XtraReport LaporanGrid(string judul, DataTable dt)
        {
            const float lebar = 110f;
            var lap = new XtraReport { DataSource = dt, DisplayName = judul, Landscape = dt.Columns.Count > 6 };
            var kepala = new ReportHeaderBand { HeightF = 50f };
            kepala.Controls.Add(new XRLabel { Text = NamaPerusahaan(), SizeF = new System.Drawing.SizeF(600f, 20f) });
            kepala.Controls.Add(new XRLabel { Text = judul, LocationFloat = new DevExpress.Utils.PointFloat(0f, 22f), SizeF = new System.Drawing.SizeF(600f, 20f) });
            var judulKolom = new PageHeaderBand { HeightF = 20f };
            var detail = new DetailBand { HeightF = 20f };
            float x = 0f;
            foreach (DataColumn kolom in dt.Columns)
            {
                judulKolom.Controls.Add(new XRLabel { Text = kolom.ColumnName, LocationFloat = new DevExpress.Utils.PointFloat(x, 0f), SizeF = new System.Drawing.SizeF(lebar, 20f) });
                var isi = new XRLabel { LocationFloat = new DevExpress.Utils.PointFloat(x, 0f), SizeF = new System.Drawing.SizeF(lebar, 20f) };
                bool angka = kolom.DataType == typeof(decimal) || kolom.DataType == typeof(double);
                isi.DataBindings.Add(new XRBinding("Text", null, kolom.ColumnName, angka ? "{0:n2}" : kolom.DataType == typeof(DateTime) ? "{0:dd-MM-yyyy}" : ""));
                detail.Controls.Add(isi);
                x += lebar;
            }
            lap.Bands.AddRange(new Band[] { kepala, judulKolom, detail });
            return lap;
        }
    }
}
