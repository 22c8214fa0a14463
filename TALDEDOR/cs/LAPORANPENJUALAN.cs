using System;
using System.Data;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.UI;

namespace TALDEDOR
{
    /// <summary>
    /// The layout the sales documents share (invoice, delivery note, return, payment receipt, RTP): a heading of
    /// caption/value lines, a column heading, one line a row of the data, and a foot with the sums.
    /// </summary>
    public class LAPORANPENJUALAN : XtraReport
    {
        protected readonly ReportHeaderBand Kepala = new ReportHeaderBand { Name = "Kepala" };
        protected readonly PageHeaderBand JudulKolom = new PageHeaderBand { Name = "JudulKolom" };
        protected readonly DetailBand Baris = new DetailBand { Name = "Baris" };
        protected readonly ReportFooterBand Kaki = new ReportFooterBand { Name = "Kaki" };
        private float kiri, barisKepala, barisKaki;

        public LAPORANPENJUALAN()
        {
            Bands.AddRange(new Band[] { Kepala, JudulKolom, Baris, Kaki });
        }

        /// <summary>A document of the rows of dt under a title and the company name (first line of Perusahaan.ini).</summary>
        protected LAPORANPENJUALAN(string judul, DataTable dt) : this()
        {
            DataSource = dt;
            DisplayName = judul;
            Teks(Kepala, 0f, 0f, 400f, NamaPerusahaan());
            Teks(Kepala, 0f, 20f, 400f, judul);
            barisKepala = 50f;
        }

        private static string NamaPerusahaan()
        {
            string ini = Koneksi.myPath + "Perusahaan.ini";
            if (System.IO.File.Exists(ini))
                foreach (string baris in System.IO.File.ReadLines(ini)) return baris.Trim();
            return "";
        }

        /// <summary>A label of a band: fixed text, or the value of "[field]", "[Parameters].[name]" or "sumSum([field])".</summary>
        protected void Teks(Band band, float x, float y, float lebar, string teks, string ekspresi = null, string format = "")
        {
            var label = new XRLabel { Text = teks, LocationFloat = new PointFloat(x, y), SizeF = new SizeF(lebar, 20f), TextFormatString = format };
            if (format.Contains("{0:n")) label.TextAlignment = TextAlignment.TopRight;
            if (ekspresi != null) label.ExpressionBindings.Add(new ExpressionBinding("BeforePrint", "Text", ekspresi));
            band.Controls.Add(label);
            band.HeightF = Math.Max(band.HeightF, y + 20f);
        }

        /// <summary>A heading line: its caption and the field's value in the first row.</summary>
        protected void Judul(string judul, string field, string format = "")
        {
            Teks(Kepala, 0f, barisKepala, 120f, judul);
            Teks(Kepala, 120f, barisKepala, 300f, "", "[" + field + "]", format);
            barisKepala += 20f;
        }

        /// <summary>A column of the lines: its caption in the column heading, the field in each line, its sum at the foot when asked.</summary>
        protected void Kolom(string judul, string field, float lebar, string format = "", bool jumlah = false)
        {
            Teks(JudulKolom, kiri, 0f, lebar, judul);
            Teks(Baris, kiri, 0f, lebar, "", "[" + field + "]", format);
            if (jumlah) Teks(Kaki, kiri, 0f, lebar, "", "sumSum([" + field + "])", format);
            kiri += lebar;
        }

        /// <summary>A line of the foot under the sums: its caption and the field's value (in the last row).</summary>
        protected void Bawah(string judul, string field, string format = "")
        {
            barisKaki += 20f;
            Teks(Kaki, 0f, barisKaki, 200f, judul);
            Teks(Kaki, 200f, barisKaki, 200f, "", "[" + field + "]", format);
        }
    }
}
