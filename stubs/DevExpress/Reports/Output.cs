// Stand-in for DevExpress written for this project: where a rendered report goes. Print writes a text
// file into the print folder (appSettings "PrintFolder" of the program's config, default "print"
// beside the program) named <report class>_<yyyyMMdd-HHmmss>_<n>.txt; ExportToPdf writes the text
// lines as a plain PDF; the previews show the text in a read-only window.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows.Forms;

namespace DevExpress.XtraReports.UI
{
    /// <summary>
    /// Before any output, the report is rendered once if its Pages are still null. Text files
    /// separate pages with a form feed, and previews use a row of 40 equals signs. PrintToFile
    /// numbers its files with a shared counter that is incremented atomically, and it picks a new
    /// number while the name already exists. ExportToPdf sets Courier between 4 and 9 points so the
    /// widest line fits, splits a page that overflows onto more sheets, and writes characters above
    /// 255 as '?'.
    /// </summary>
    internal static class ReportOutput
    {
        private static int printCount;

        internal static string PrintFolder
        {
            get
            {
                string setting = ConfigurationManager.AppSettings["PrintFolder"];
                string folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, string.IsNullOrWhiteSpace(setting) ? "print" : setting.Trim());
                Directory.CreateDirectory(folder);
                return folder;
            }
        }

        private static List<List<string>> Pages(XtraReport report)
        {
            if (report.Pages == null) report.CreateDocument();
            return report.Pages;
        }

        private static string Text(XtraReport report, string pageBreak) =>
            string.Join(pageBreak, Pages(report).Select(p => string.Join(Environment.NewLine, p) + Environment.NewLine));

        internal static void PrintToFile(XtraReport report)
        {
            string path;
            do
            {
                int n = Interlocked.Increment(ref printCount);
                path = Path.Combine(PrintFolder, string.Format(CultureInfo.InvariantCulture, "{0}_{1:yyyyMMdd-HHmmss}_{2}.txt", report.GetType().Name, DateTime.Now, n));
            } while (File.Exists(path));
            ExportToText(report, path);
        }

        /// <summary>
        /// Path.Combine keeps an absolute path as it is, so only a relative export path ends up in
        /// the print folder.
        /// </summary>
        private static string Target(string path) => Path.Combine(PrintFolder, path);

        internal static void ExportToText(XtraReport report, string path) =>
            File.WriteAllText(Target(path), Text(report, "\f"), new UTF8Encoding(false));

        internal static void ShowPreview(XtraReport report, bool modal)
        {
            var form = new Form
            {
                Text = string.IsNullOrEmpty(report.DisplayName) ? report.GetType().Name : report.DisplayName,
                Size = new Size(900, 700),
                StartPosition = FormStartPosition.CenterScreen
            };
            form.Controls.Add(new TextBox
            {
                Multiline = true, ReadOnly = true, WordWrap = false, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill,
                Font = new Font(FontFamily.GenericMonospace, 9f),
                Text = Text(report, Environment.NewLine + new string('=', 40) + Environment.NewLine)
            });
            if (!modal) { form.Show(); return; }
            using (form) form.ShowDialog();
        }

        /// <summary>A minimal PDF: each report page's lines in Courier, on pages of the report's size.</summary>
        internal static void ExportToPdf(XtraReport report, string path)
        {
            var pages = Pages(report);
            float width = report.PageWidth * 0.72f, height = Math.Min(report.PageHeight * 0.72f, 14400f);
            int columns = Math.Max(1, pages.SelectMany(p => p).Select(l => l.Length).DefaultIfEmpty(1).Max());
            float size = Math.Max(4f, Math.Min(9f, (width - 36f) / (columns * 0.6f))), leading = size * 1.2f;
            int perPage = Math.Max(1, (int)((height - 36f) / leading));
            var sheets = pages.SelectMany(p => Enumerable.Range(0, Math.Max(1, (p.Count + perPage - 1) / perPage))
                .Select(k => p.Skip(k * perPage).Take(perPage).ToList())).ToList();

            var objects = new List<string>
            {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [" + string.Join(" ", sheets.Select((s, i) => (4 + 2 * i) + " 0 R")) + "] /Count " + sheets.Count + " >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"
            };
            string F(float v) => v.ToString("0.##", CultureInfo.InvariantCulture);
            for (int i = 0; i < sheets.Count; i++)
            {
                var content = new StringBuilder("BT /F1 " + F(size) + " Tf " + F(leading) + " TL 18 " + F(height - 18 - size) + " Td\n");
                foreach (var line in sheets[i])
                    content.Append('(').Append(line.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)")).Append(") Tj T*\n");
                content.Append("ET");
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " + F(width) + " " + F(height) + "] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (5 + 2 * i) + " 0 R >>");
                objects.Add("<< /Length " + content.Length + " >>\nstream\n" + content + "\nendstream");
            }

            var pdf = new StringBuilder("%PDF-1.4\n");
            var offsets = new List<int>();
            for (int i = 0; i < objects.Count; i++)
            {
                offsets.Add(pdf.Length); // one byte a character (Latin-1)
                pdf.Append(i + 1).Append(" 0 obj\n").Append(objects[i]).Append("\nendobj\n");
            }
            int xref = pdf.Length;
            pdf.Append("xref\n0 ").Append(objects.Count + 1).Append("\n0000000000 65535 f \n");
            foreach (int offset in offsets) pdf.Append(offset.ToString("D10", CultureInfo.InvariantCulture)).Append(" 00000 n \n");
            pdf.Append("trailer\n<< /Size ").Append(objects.Count + 1).Append(" /Root 1 0 R >>\nstartxref\n").Append(xref).Append("\n%%EOF\n");
            File.WriteAllBytes(Target(path), Latin1(pdf.ToString()));
        }

        private static byte[] Latin1(string s) => s.Select(c => c < 256 ? (byte)c : (byte)'?').ToArray();
    }
}
