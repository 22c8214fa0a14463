/*
 * Lets the user pick one of eight savings, loan or fine reports from the side navigation bar,
 * narrow it by member, borrower or work unit and a date range, and then open the matching print
 * form. On load the three lookups are filled from MySQL through the shared Koneksi connection
 * state, and the date pickers are preset to the current month. Each navigation link stores a key
 * string in laporan and enables only the filter checkboxes that fit that report. The preview
 * button compares laporan with fixed strings and shows the matching print form modally, calling
 * ShowDialog with no arguments.
 */
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using System;
using System.Data;
using System.Windows.Forms;

namespace TALDEDOR
{
    public partial class FFILTERLAPORANSIMPANPINJAM
    {
        public FFILTERLAPORANSIMPANPINJAM()
        {
            // The Load handler is attached before InitializeComponent, so it is in place before
            // the form can be shown; the control event hookups are made by the designer property
            // setters during InitializeComponent.
            Load += FFILTERLAPORANSIMPANPINJAM_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Report key written only by the NavBarItem handlers and read by Button1_Click. It stays
        /// null until a link is clicked, and in that case the preview button opens nothing.
        /// </summary>
        public string laporan;
        public string kodeanggota;
        public string kodepeminjam;
        public string unitkerja;
        /// <summary>
        /// Each branch needs an exact match with a string set by a NavBarItem handler, so changing
        /// a key on one side only makes that report unreachable. NavBarItem3's key "SIMPANAN
        /// ANGGOTA" opens the balance form, while NavBarItem1's "LAPORAN SIMPANAN ANGGOTA" opens
        /// the savings report form.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            if (laporan == "SIMPANAN ANGGOTA")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKSALDOSIMPANANANGGOTA.ShowDialog();
            }
            else if (laporan == "LAPORAN SIMPANAN ANGGOTA")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKLAPORANSIMPANANANGGOTA.ShowDialog();
            }
            else if (laporan == "LAPORAN TUNGGAKAN ANGGOTA")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKTUNGGAKANSIMPANAN.ShowDialog();
            }
            else if (laporan == "PINJAMAN")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKPINJAMANKREDIT.ShowDialog();
            }
            else if (laporan == "TUNGGAKKAN PINJAMAN")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKTUNGGAKAN.ShowDialog();
            }
            else if (laporan == "LAPORAN PEMBAYARAN ANGSURAN")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKLAPORANPEMBAYARANANGSURAN.ShowDialog();
            }
            else if (laporan == "LAPORAN DENDA")
            {
                TALDEDOR.My.MyProject.Forms.FCETAKLAPORANDENDA.ShowDialog();
            }
            else if (laporan == "LAPORAN PEMBAYARAN DENDA")
            {
                TALDEDOR.My.MyProject.Forms.FCTKLPRNPEMBAYARANDENDA.ShowDialog();
            }
        }

        private void NavBarItem1_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "LAPORAN SIMPANAN ANGGOTA";
            CHANGGOTA.Enabled = true;
            chpeminjam.Enabled = false;
            CHUNITKERJA.Enabled = true;
            DRTANGGAL.Enabled = true;
        }

        private void NavBarItem2_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            // The arrears reports disable only the start-date picker; SAMPAITANGGAL stays enabled
            // for every report.
            laporan = "LAPORAN TUNGGAKAN ANGGOTA";
            CHANGGOTA.Enabled = true;
            chpeminjam.Enabled = false;
            CHUNITKERJA.Enabled = true;
            DRTANGGAL.Enabled = false;
        }

        /// <summary>
        /// Loads members into LOOKUPANGGOTA. Column 0 (kodeanggota) is the stored value and column
        /// 1 (namaanggota) is shown and used for typed search; the rows come back ordered by name.
        /// </summary>
        public void isianggota()
        {
            var tabel_anggota = new DataTable();

            try
            {
                // The adapter is built on the shared Koneksi.sqlConnection, so bukaDB runs first
                // to open it.
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeanggota, namaanggota, unitkerja from msanggota order by namaanggota";
                using (var da = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(tabel_anggota);
            }
            catch (Exception ex)
            {
                // On a query failure the whole exception text is shown and the method returns,
                // leaving the lookup's previous data source untouched.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                return;
            }

            // Setting DataSource to null first makes the editor drop the old binding before the
            // new table is attached.
            LOOKUPANGGOTA.Properties.DataSource = null;
            LOOKUPANGGOTA.Properties.DataSource = tabel_anggota;
            LOOKUPANGGOTA.Properties.ValueMember = tabel_anggota.Columns[0].ColumnName;
            LOOKUPANGGOTA.Properties.DisplayMember = tabel_anggota.Columns[1].ColumnName;
            LOOKUPANGGOTA.Properties.AutoSearchColumnIndex = 1;
            LOOKUPANGGOTA.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit;
            LOOKUPANGGOTA.Properties.BestFit();
            Koneksi.sqlReader.Close();
            // Preselects the first row, so the lookup already holds a value once its checkbox is
            // ticked.
            LOOKUPANGGOTA.ItemIndex = 0;
        }

        /// <summary>
        /// Same steps as isianggota, but for LOOKUPPEMINJAM: kodepeminjam is the value and
        /// namapeminjam is shown and searched.
        /// </summary>
        public void isipeminjam()
        {
            var tabel_pinjaman = new DataTable();

            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodepeminjam, namapeminjam from mspeminjam order by namapeminjam";
                using (var da = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(tabel_pinjaman);
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                return;
            }

            LOOKUPPEMINJAM.Properties.DataSource = null;
            LOOKUPPEMINJAM.Properties.DataSource = tabel_pinjaman;
            LOOKUPPEMINJAM.Properties.ValueMember = tabel_pinjaman.Columns[0].ColumnName;
            LOOKUPPEMINJAM.Properties.DisplayMember = tabel_pinjaman.Columns[1].ColumnName;
            LOOKUPPEMINJAM.Properties.AutoSearchColumnIndex = 1;
            LOOKUPPEMINJAM.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit;
            LOOKUPPEMINJAM.Properties.BestFit();
            Koneksi.sqlReader.Close();
            LOOKUPPEMINJAM.ItemIndex = 0;
        }

        /// <summary>
        /// Fills LOOKUPUNITKERJA with each distinct unitkerja found in msanggota. The single column
        /// serves as value, display and search column, so index 0 is used everywhere.
        /// </summary>
        public void isiunitkerja()
        {
            var tabel_unit = new DataTable();

            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select distinct(unitkerja) as unitkerja from msanggota";
                using (var da = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(tabel_unit);
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                return;
            }

            LOOKUPUNITKERJA.Properties.DataSource = null;
            LOOKUPUNITKERJA.Properties.DataSource = tabel_unit;
            LOOKUPUNITKERJA.Properties.ValueMember = tabel_unit.Columns[0].ColumnName;
            LOOKUPUNITKERJA.Properties.DisplayMember = tabel_unit.Columns[0].ColumnName;
            LOOKUPUNITKERJA.Properties.AutoSearchColumnIndex = 0;
            LOOKUPUNITKERJA.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit;
            LOOKUPUNITKERJA.Properties.BestFit();
            Koneksi.sqlReader.Close();
            LOOKUPUNITKERJA.ItemIndex = 0;
        }

        private void FFILTERLAPORANSIMPANPINJAM_Load(object sender, EventArgs e)
        {
            // Each fill method catches its own query error, so a failure in one lookup still lets
            // the others load and the dates get set.
            isianggota();
            isiunitkerja();
            isipeminjam();
            var hingga = DateTime.Now;
            // The range runs from day 1 of the current month to its last day: one month after the
            // first is the first of the next month, and stepping back one day gives, for example,
            // day 30 in a 30-day month. Both values carry a midnight time.
            var dari = new DateTime(hingga.Year, hingga.Month, 1);
            var sampai = dari.AddMonths(1).AddDays(-1.0);

            DRTANGGAL.Value = dari;
            SAMPAITANGGAL.Value = sampai;
        }

        /// <summary>
        /// The checkbox starts disabled in the designer, so this lookup only becomes usable after a
        /// savings link enables CHANGGOTA and the box is ticked.
        /// </summary>
        private void CHANGGOTA_CheckedChanged(object sender, EventArgs e)
        {
            if (CHANGGOTA.Checked)
            {
                LOOKUPANGGOTA.Enabled = true;
            }
            else
            {
                LOOKUPANGGOTA.Enabled = false;
            }
        }

        private void CHUNITKERJA_CheckedChanged(object sender, EventArgs e)
        {
            if (CHUNITKERJA.Checked)
            {
                LOOKUPUNITKERJA.Enabled = true;
            }
            else
            {
                LOOKUPUNITKERJA.Enabled = false;
            }
        }

        private void NavBarItem4_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "PINJAMAN";
            // Disabling the other checkboxes here does not clear their Checked state or disable
            // their lookups.
            CHANGGOTA.Enabled = false;
            chpeminjam.Enabled = true;
            CHUNITKERJA.Enabled = false;
            DRTANGGAL.Enabled = true;
        }

        private void NavBarItem5_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "TUNGGAKKAN PINJAMAN";
            CHANGGOTA.Enabled = false;
            chpeminjam.Enabled = true;
            CHUNITKERJA.Enabled = false;
            DRTANGGAL.Enabled = false;
        }

        private void NavBarItem6_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "LAPORAN PEMBAYARAN ANGSURAN";
            CHANGGOTA.Enabled = false;
            chpeminjam.Enabled = true;
            CHUNITKERJA.Enabled = false;
            DRTANGGAL.Enabled = true;
        }

        private void NavBarItem7_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "LAPORAN DENDA";
            CHANGGOTA.Enabled = false;
            chpeminjam.Enabled = true;
            CHUNITKERJA.Enabled = false;
            DRTANGGAL.Enabled = true;
        }

        private void NavBarItem8_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "LAPORAN PEMBAYARAN DENDA";
            CHANGGOTA.Enabled = false;
            chpeminjam.Enabled = true;
            CHUNITKERJA.Enabled = false;
            DRTANGGAL.Enabled = true;
        }

        /// <summary>
        /// Toggles LOOKUPPEMINJAM with its checkbox, which only the loan and fine links enable.
        /// </summary>
        private void chpeminjam_CheckedChanged(object sender, EventArgs e)
        {
            if (chpeminjam.Checked)
            {
                LOOKUPPEMINJAM.Enabled = true;
            }
            else
            {
                LOOKUPPEMINJAM.Enabled = false;
            }
        }

        /// <summary>
        /// Saldo report: member and work-unit filters are allowed, and only the end date stays
        /// editable.
        /// </summary>
        private void NavBarItem3_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            laporan = "SIMPANAN ANGGOTA";
            CHANGGOTA.Enabled = true;
            chpeminjam.Enabled = false;
            CHUNITKERJA.Enabled = true;
            DRTANGGAL.Enabled = false;
        }
    }
}
