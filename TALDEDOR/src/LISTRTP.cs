/*
 * Lists the RTP header records of one month and year and lets the user add, delete, print and
 * reprint them. On load the month and year editors are set to today, then data_record turns the
 * month name into a number through bulan, fills the grid from trrtpheader and makes every column
 * read-only. Deleting removes the focused record's header and detail rows through the shared
 * Koneksi command and reader, logs the deletion, then reloads the grid. Each database step closes
 * Koneksi.sqlReader before running a new command on the same connection.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class LISTRTP
    {
        private System.Data.DataTable dttable;
        /// <summary>
        /// Month number 1 to 12 set by bulan and used in the query; it starts at 0 and keeps its
        /// last value when the editor holds no known name, so a first unmatched name queries
        /// MONTH(tanggal) = '0'.
        /// </summary>
        private int int_bulan;

        public LISTRTP()
        {
            // Attached before InitializeComponent; LISTRTP_Load runs later, once the controls
            // exist.
            Load += LISTRTP_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Shows the RTP entry form as a child of Form1, then calls kodeotomatis on it once it is
        /// visible.
        /// </summary>
        private void BRTAMBAH_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            My.MyProject.Forms.RTP.MdiParent = My.MyProject.Forms.Form1;
            My.MyProject.Forms.RTP.Show();
            My.MyProject.Forms.RTP.Focus();
            My.MyProject.Forms.RTP.kodeotomatis();
        }

        public void Read_only()
        {
            // The column count minus one, computed through VB object arithmetic; with no columns
            // it is -1 and the loop does not run.
            int loopTo = Conversions.ToInteger(Operators.SubtractObject(GridView1.Columns.Count, 1));
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void bulan()
        {
            try
            {
                var t = CBOBULAN.EditValue;
                // The comparison is binary and case-sensitive, so only the exact uppercase names
                // match, such as "MAR" but not "Mar".
                if (Operators.ConditionalCompareObjectEqual(t, "JAN", false))
                {
                    int_bulan = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "FEB", false))
                {
                    int_bulan = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "MAR", false))
                {
                    int_bulan = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "APR", false))
                {
                    int_bulan = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "MAY", false))
                {
                    int_bulan = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "JUN", false))
                {
                    int_bulan = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "JUL", false))
                {
                    int_bulan = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "AUG", false))
                {
                    int_bulan = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "SEP", false))
                {
                    int_bulan = 9;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "OCT", false))
                {
                    int_bulan = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "NOV", false))
                {
                    int_bulan = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(t, "DEC", false))
                {
                    int_bulan = 12;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Error);
                ProjectData.ClearProjectError();
            }
        }

        public void data_record()
        {
            bulan();
            try
            {
                Koneksi.bukaDB();
                // Only rows with dlt = '0' are read, newest first. The year text goes through an
                // integer, so "2024" stays "2024", but non-numeric text throws here and the grid
                // keeps its old data.
                var da = new MySqlDataAdapter("select kodertp, tanggal, tanggalcreated, tanggaledit, total FROM trrtpheader where MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' and dlt = '0' order by tanggal desc", Koneksi.konek);
                var tb = new System.Data.DataTable();
                da.Fill(tb);
                GridControl1.DataSource = tb;
                // The "total" column exists only after the table is bound; N2 shows 1234.5 as
                // 1,234.50 under a culture that groups digits with commas.
                GridView1.Columns["total"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["total"].DisplayFormat.FormatString = "N2";
                GridView1.BestFitColumns();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                Interaction.MsgBox(ex1.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            // This runs even when the query fails, on whatever columns the grid still has.
            Read_only();
        }

        private void LISTRTP_Load(object sender, EventArgs e)
        {
            // With the invariant culture, March gives "Mar", and UCase makes it "MAR", which
            // matches the combo items and bulan.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            TXTTAHUN.EditValue = Strings.Format(Conversions.ToDate(DateAndTime.Now), "yyyy");
            data_record();

            // The footer total and the group totals are added only when the first load produced a
            // "total" column. If the query failed, there is no such column and nothing is added.
            DevExpress.XtraGrid.Views.Grid.GridView gv = GridView1; gv.OptionsView.ShowFooter = true; if (gv.Columns["total"] != null) { gv.Columns["total"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}"); gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "total", gv.Columns["total"], "{0:n2}"); }
            // Right-clicking the grid shows the CETAK RTP item.
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
        }

        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List RTP?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Opens a print preview of the grid as it is currently shown, filters included.
            GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// Writes a history row for the focused record. Column 0 (kodertp) is the transaction code,
        /// and the status is "HAPUS RTP-" followed by column 1 (tanggal). The user code and name
        /// come from Form1's captions.
        /// </summary>
        public void hapustrhistori()
        {
            // The reader from the previous command must be closed before this connection can run
            // another command.
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0,'" + Strings.Format(Conversions.ToDate(DateAndTime.Now), "yyyy-MM-dd HH:mm:ss") + "')", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS RTP-" + GridView1.GetFocusedDataRow()[1].ToString());
                // The insert runs through ExecuteReader, and the reader is closed after the try
                // block.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                Interaction.MsgBox(ex1.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Deletes the header first. If that fails, the method returns before touching the details,
        /// the history or the grid. If the detail delete fails, the history entry and the reload
        /// still run.
        /// </summary>
        private void brhapus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("delete from trrtpheader where kodertp = @kodertp", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodertp", GridView1.GetFocusedDataRow()["kodertp"]);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                Interaction.MsgBox(ex1.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
                Koneksi.sqlReader.Close();
                return;
            }

            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("delete from trrtpdetail where kodertp = @kodertp", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodertp", GridView1.GetFocusedDataRow()["kodertp"]);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                Interaction.MsgBox(ex1.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            Koneksi.sqlReader.Close();
            // The history entry is written before data_record rebinds the grid, because
            // hapustrhistori reads the focused row, which still holds the deleted record until the
            // reload.
            hapustrhistori();
            data_record();
        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            // A click on the menu is a click on its CETAK RTP item, which prints the focused RTP; showing the
            // print form here as well made the item's ShowDialog fail on the already visible form.
        }

        /// <summary>
        /// Does nothing when no row is focused. Otherwise it passes the code through the shared
        /// Koneksi.kodeprint for FCETAKRTP to read, then shows that form modally.
        /// </summary>
        private void CETAKULANGSALESINVOICESToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var row = GridView1.GetFocusedDataRow();
            if (row == null)
                return;
            Koneksi.kodeprint = row["kodertp"].ToString();
            My.MyProject.Forms.FCETAKRTP.ShowDialog();
        }
    }
}
