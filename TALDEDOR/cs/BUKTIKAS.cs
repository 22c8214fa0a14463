/*
 * Builds the cash voucher report in code, with no designer file. Seven hidden parameters carry the
 * journal header. The report header prints them at fixed offsets, and the page header prints the
 * column titles. The detail band prints one line per DataSource row, bound to kodeakun, namaakun,
 * D and K. The footer prints the jumlah parameter and three signature captions. Callers set
 * DataSource and every parameter before CreateDocument, because each label reads its parameter by
 * name.
 */
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.Parameters;
using DevExpress.XtraReports.UI;

namespace TALDEDOR
{
    /// <summary>The cash voucher FCETAKBUKTIKAS prints: the journal's header (parameters) and its lines (DataSource: kodeakun, namaakun, D, K).</summary>
    public class BUKTIKAS : XtraReport
    {
        public BUKTIKAS()
        {
            // These names must match the "[Parameters].[...]" expressions below and the keys
            // FCETAKBUKTIKAS.cetak assigns. Visible false stops the preview from asking the user
            // for them.
            foreach (string nama in new[] { "namaperusahaan", "judul", "kodejurnal", "tanggal", "subjek", "keterangan", "jumlah" })
            {
                this.Parameters.Add(new Parameter { Name = nama, Visible = false });
            }
            // The band is 150 high because the lowest label starts at y 115 and is 20 high, so it
            // ends at 135.
            ReportHeaderBand kepala = new ReportHeaderBand { HeightF = 150f };
            kepala.Controls.AddRange(new XRControl[]
            {
                Label(0f, 0f, 650f, null, "[Parameters].[namaperusahaan]"),
                Label(0f, 25f, 650f, null, "[Parameters].[judul]"),
                Label(0f, 55f, 90f, "KODE", null), Label(100f, 55f, 300f, null, "[Parameters].[kodejurnal]"),
                Label(0f, 75f, 90f, "TANGGAL", null), Label(100f, 75f, 300f, null, "[Parameters].[tanggal]"),
                Label(0f, 95f, 90f, "SUBJEK", null), Label(100f, 95f, 550f, null, "[Parameters].[subjek]"),
                Label(0f, 115f, 90f, "KETERANGAN", null), Label(100f, 115f, 550f, null, "[Parameters].[keterangan]")
            });
            // The titles use the same x and widths as the detail labels so each heading sits over
            // its column: code at 0, name at 100, debit at 410 and credit at 530.
            PageHeaderBand judul = new PageHeaderBand { HeightF = 25f };
            judul.Controls.AddRange(new XRControl[]
            {
                Label(0f, 0f, 90f, "KODE AKUN", null), Label(100f, 0f, 300f, "NAMA AKUN", null),
                Label(410f, 0f, 110f, "DEBET", null, TextAlignment.TopRight), Label(530f, 0f, 120f, "KREDIT", null, TextAlignment.TopRight)
            });
            DetailBand baris = new DetailBand { HeightF = 20f };
            baris.Controls.AddRange(new XRControl[]
            {
                Label(0f, 0f, 90f, null, "[kodeakun]"), Label(100f, 0f, 300f, null, "[namaakun]"),
                Label(410f, 0f, 110f, null, "[D]", TextAlignment.TopRight), Label(530f, 0f, 120f, null, "[K]", TextAlignment.TopRight)
            });
            // The JUMLAH value starts at 410 with width 240, so it ends at 650, the right edge of
            // the credit column (530 + 120).
            ReportFooterBand kaki = new ReportFooterBand { HeightF = 110f };
            kaki.Controls.AddRange(new XRControl[]
            {
                Label(100f, 5f, 300f, "JUMLAH", null), Label(410f, 5f, 240f, null, "[Parameters].[jumlah]", TextAlignment.TopRight),
                Label(0f, 45f, 200f, "DIBUAT OLEH", null), Label(225f, 45f, 200f, "DISETUJUI OLEH", null), Label(450f, 45f, 200f, "DITERIMA OLEH", null)
            });
            this.Bands.AddRange(new Band[] { kepala, judul, baris, kaki });
        }

        /// <summary>
        /// A null text becomes an empty string. When an expression is given, it is bound to Text at
        /// BeforePrint. Only bound, right-aligned labels get "{0:N0}", so a D of 1500000 prints
        /// grouped with no decimals, for example 1,500,000, with the separator depending on the
        /// culture. Fixed captions such as DEBET and left-aligned bound values such as tanggal are
        /// printed as they are.
        /// </summary>
        private static XRLabel Label(float x, float y, float width, string text, string expression, TextAlignment alignment = TextAlignment.TopLeft)
        {
            XRLabel label = new XRLabel { LocationFloat = new PointFloat(x, y), SizeF = new SizeF(width, 20f), Text = text ?? "", TextAlignment = alignment };
            if (expression != null)
            {
                label.ExpressionBindings.Add(new ExpressionBinding("BeforePrint", "Text", expression));
                if (alignment == TextAlignment.TopRight)
                {
                    label.TextFormatString = "{0:N0}";
                }
            }
            return label;
        }
    }
}
