/*
 * Shows and prints a journal voucher. On each showing, isidata loads the lines from vwdetailjurnal
 * and the header row from trjurnalheader for Koneksi.kodejurnal. It binds the lines to the grid
 * and writes a summary into Label1. Then cetak fills a BUKTIKAS report from the same fields and
 * prints it. The detail and header fields carry data from isidata to cetak, so isidata must run
 * first. CETAK reruns only cetak, printing what was last loaded. The amount is Koneksi.angka2, not
 * a sum of the lines.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// The cash voucher FEDITJURNAL opens after a save: the journal Koneksi.kodejurnal for the amount
    /// Koneksi.angka2, printed to the print folder (BUKTIKAS) and shown here; CETAK prints it again.
    /// </summary>
    public partial class FCETAKBUKTIKAS
    {
        /// <summary>
        /// The same table is bound to both the grid and the report.
        /// </summary>
        private DataTable detail = new DataTable();
        /// <summary>
        /// Null when no header row was found; Kolom then returns an empty string.
        /// </summary>
        private DataRow header;

        public FCETAKBUKTIKAS()
        {
            this.InitializeComponent();
        }

        // FEDITJURNAL shows the same default instance after every save, so the work runs on each showing.
        private void FCETAKBUKTIKAS_VisibleChanged(object sender, EventArgs e)
        {
            // VisibleChanged also fires when the form hides. Returning early keeps closing the
            // form from reloading and printing again.
            if (!this.Visible)
            {
                return;
            }
            this.isidata();
            this.cetak();
        }

        public void isidata()
        {
            // A fresh table each time stops Fill from adding the new journal's rows to the
            // previous journal's rows.
            this.detail = new DataTable();
            DataTable dataTable = new DataTable();
            try
            {
                Koneksi.bukaDB();
                // Rows are sorted by K first, so a line with K 0 comes before one with K 500, and
                // rows with equal K follow ID order.
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select kodeakun, namaakun, D, K from vwdetailjurnal where kodejurnal = @kodejurnal order by K, ID", Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodejurnal", Koneksi.kodejurnal);
                    mySqlDataAdapter.Fill(this.detail);
                }
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select tanggal, jurnal, subjek, keterangan from trjurnalheader where kodejurnal = @kodejurnal", Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodejurnal", Koneksi.kodejurnal);
                    mySqlDataAdapter.Fill(dataTable);
                }
            }
            catch (Exception ex)
            {
                // After an error the method carries on with whatever was filled, so the grid and
                // label may show partial or empty data.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            }
            // Only the first header row is used.
            this.header = dataTable.Rows.Count > 0 ? dataTable.Rows[0] : null;
            this.GridControl1.DataSource = this.detail;
            // FormatNumber with 0 digits prints the amount grouped and without decimals.
            this.Label1.Text = this.Judul() + Environment.NewLine + "KODE: " + Koneksi.kodejurnal + "   TANGGAL: " + this.Kolom("tanggal") +
                Environment.NewLine + "SUBJEK: " + this.Kolom("subjek") + "   KETERANGAN: " + this.Kolom("keterangan") +
                Environment.NewLine + "JUMLAH: " + Strings.FormatNumber(Koneksi.angka2, 0);
        }

        private string Judul()
        {
            // Without a jurnal value the title is "BUKTI JURNAL"; a jurnal of "KAS MASUK" gives
            // "BUKTI KAS MASUK".
            return "BUKTI " + (this.Kolom("jurnal") == "" ? "JURNAL" : this.Kolom("jurnal"));
        }

        private string Kolom(string nama)
        {
            // Returns an empty string when there is no header or the value is DBNull. A DateTime
            // prints as dd-MM-yyyy; any other value goes through Conversions.ToString.
            if (this.header == null || this.header[nama] == DBNull.Value)
            {
                return "";
            }
            return this.header[nama] is DateTime tanggal ? Strings.Format(tanggal, "dd-MM-yyyy") : Conversions.ToString(this.header[nama]);
        }

        public void cetak()
        {
            // The company name is the trimmed first line of Perusahaan.ini. It stays empty when
            // the file is missing or has no lines.
            string namaperusahaan = "";
            if (File.Exists(Koneksi.myPath + "Perusahaan.ini"))
            {
                namaperusahaan = (File.ReadAllLines(Koneksi.myPath + "Perusahaan.ini").FirstOrDefault() ?? "").Trim();
            }
            BUKTIKAS lap = new BUKTIKAS();
            lap.DataSource = this.detail;
            lap.Parameters["namaperusahaan"].Value = namaperusahaan;
            lap.Parameters["judul"].Value = this.Judul();
            lap.Parameters["kodejurnal"].Value = Koneksi.kodejurnal;
            lap.Parameters["tanggal"].Value = this.Kolom("tanggal");
            lap.Parameters["subjek"].Value = this.Kolom("subjek");
            lap.Parameters["keterangan"].Value = this.Kolom("keterangan");
            // The raw number is passed; the report's footer label formats it with N0.
            lap.Parameters["jumlah"].Value = Koneksi.angka2;
            try
            {
                // The document is built and then printed with no print dialog. A failure is shown
                // as a message and not rethrown.
                lap.CreateDocument(true);
                lap.Print("");
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            this.cetak();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
