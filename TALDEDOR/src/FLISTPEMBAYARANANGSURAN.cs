/*
 * Shows installment payments for one month and year in a read-only grid. On load the month combo
 * and year box are preset from the current date and data_record runs: bulan turns the month
 * caption into int_bulan, the view vwpembayaranangsuran is queried over Koneksi.konek, and the
 * result is bound, formatted and locked by Read_only. Picking a month or clicking the year item
 * repeats data_record and then calls CEKTUTUPBUKU. The add, delete and print actions open other
 * forms through My.MyProject.Forms, and the grid's context menu opens the receipt-print form.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FLISTPEMBAYARANANGSURAN
    {
        public FLISTPEMBAYARANANGSURAN()
        {
            // Load is subscribed here rather than in InitializeComponent; the handler runs after
            // construction, once all designer controls exist.
            base.Load += FLISTPEMBAYARANANGSURAN_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Holds the latest query result bound to the grid; each reload replaces it with a new
        /// table.
        /// </summary>
        DataTable dttable;
        /// <summary>
        /// Month number 1–12 written by bulan and read by data_record; it starts at 0 and keeps its
        /// previous value when the combo text matches no caption.
        /// </summary>
        Int32 int_bulan;
        #region Bulan
        public void bulan()
        {
            try
            {
                // The comparison is binary, so case matters: "MAR" sets 3, but "Mar" matches
                // nothing and int_bulan stays unchanged.
                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "JAN", false)))
                    int_bulan = 1;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "FEB", false)))
                    int_bulan = 2;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "MAR", false)))
                    int_bulan = 3;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "APR", false)))
                    int_bulan = 4;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "MAY", false)))
                    int_bulan = 5;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "JUN", false)))
                    int_bulan = 6;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "JUL", false)))
                    int_bulan = 7;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "AUG", false)))
                    int_bulan = 8;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "SEP", false)))
                    int_bulan = 9;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "OCT", false)))
                    int_bulan = 10;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "NOV", false)))
                    int_bulan = 11;
                else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(CBOBULAN.EditValue, "DEC", false)))
                    int_bulan = 12;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception ex2 = ex;
                // Only a fixed message is shown; the exception text is discarded.
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
        }
        #endregion

        #region Read_Only
        public void Read_only()
        {
            // With zero columns num is -1 and the loop body never runs.
            int num = checked(GridView1.Columns.Count - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }
        #endregion

        #region data_record
        public void data_record()
        {
            // bulan must run first so the query uses the month now in the combo, not the one from
            // the last load.
            bulan();
            MySqlDataAdapter mySqlDataAdapter;
            try
            {
                Koneksi.bukaDB();
                // For month "MAR" the filter becomes MONTH(tanggal) = '3'. The year text goes
                // through ToInteger, so non-numeric input throws and is reported by the catch
                // below instead of being queried.
                mySqlDataAdapter = new MySqlDataAdapter("select * from vwpembayaranangsuran WHERE MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' order by tanggal desc", Koneksi.konek);
                dttable = new DataTable();
                mySqlDataAdapter.Fill(dttable);

                GridControl1.DataSource = dttable;

                // Grid columns are created from the bound table; if any of total, bayar or
                // kembalian is absent, the indexer gives null and the exception lands in the
                // catch.
                GridView1.Columns["total"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["total"].DisplayFormat.FormatString = "N2";

                GridView1.Columns["bayar"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["bayar"].DisplayFormat.FormatString = "N2";

                GridView1.Columns["kembalian"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["kembalian"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception ex2 = ex;
                Interaction.MsgBox(ex2.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            // Placed outside the try so editing is locked even after a failed query; the grid then
            // still shows the previous binding.
            Read_only();
        }
        #endregion

        #region BarButtonItem13
        private void BarButtonItem13_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }
        #endregion

        #region brtambah
        private void BarButtonItem12_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            My.MyProject.Forms.FPEMBAYARANANGSURAN.Show();
            My.MyProject.Forms.FPEMBAYARANANGSURAN.Focus();
            // kodeotomatis is called after Show, on the shared form instance.
            My.MyProject.Forms.FPEMBAYARANANGSURAN.kodeotomatis();
        }
        #endregion

        #region FLISTPEMBAYARANANGSURAN_Load
        private void FLISTPEMBAYARANANGSURAN_Load(object sender, EventArgs e)
        {
            // Invariant culture with ToUpper yields captions such as "JAN", matching the combo
            // items and the binary comparison in bulan.
            CBOBULAN.EditValue = DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture).ToUpper();
            TXTTAHUN.EditValue = DateAndTime.Now.ToString("yyyy");
            data_record();

            // Right-clicking the grid offers the receipt-print entry.
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
            DevExpress.XtraGrid.Views.Grid.GridView view = GridView1;
            view.OptionsView.ShowFooter = true;

            // kolom total
            if (view.Columns["total"] != null)
            {
                // Footer totals use two decimals; rows of 1500 and 250.5 show 1,750.50 under the
                // current culture's separators. The group summaries show the same sums per group
                // when rows are grouped.
                view.Columns["total"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}");
                view.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "total", view.Columns["total"], "{0:n2}");

                // kolom bayar
                view.Columns["bayar"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "bayar", "{0:n2}");
                view.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "bayar", view.Columns["bayar"], "{0:n2}");

                // kolom kembalian
                view.Columns["kembalian"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "kembalian", "{0:n2}");
                view.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "kembalian", view.Columns["kembalian"], "{0:n2}");
            }
        }
        #endregion

        #region brexport
        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Opens a print preview of the grid, so it reflects the view's current filter and
            // sort.
            GridControl1.ShowRibbonPrintPreview();
        }
        #endregion

        #region BrKeluar
        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Closes only after the user answers Yes.
            if (Interaction.MsgBox("Apakah ANda Ingin Keluar Dari List Angsuran?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
        #endregion

        #region CBOBULAN_ItemClick
        private void CBOBULAN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }
        #endregion

        #region CBOBULAN
        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            // Reload first, then CEKTUTUPBUKU, for the newly chosen month.
            data_record();
            CEKTUTUPBUKU();
        }
        #endregion

        #region TXTTAHUN
        private void TXTTAHUN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Reloads on clicking the year item, not on edits to its value.
            data_record();
            CEKTUTUPBUKU();
        }
        #endregion

        #region HAPUS
        private void BarButtonItem14_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // An empty grid or no focused row leaves nothing to delete.
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            // The prompt names the focused row's kodepembayaran; only on Yes is the confirmation
            // form opened modally.
            if (Interaction.MsgBox(Operators.ConcatenateObject(Operators.ConcatenateObject("Apakah Pembayaran Angsuran ", GridView1.GetFocusedDataRow()["kodepembayaran"]), " Akan dihapus?"), MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
            {
                My.MyProject.Forms.FKONFIRMASIPENGHAPUSANPEMBAYARAN.ShowDialog();
            }
        }
        #endregion

        private void CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Opens the print form modally; this handler passes it nothing from the grid.
            My.MyProject.Forms.FCETAKPEMBAYARANANGSURAN.ShowDialog();

        }
    }
}
