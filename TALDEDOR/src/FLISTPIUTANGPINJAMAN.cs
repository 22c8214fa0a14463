/*
 * Lists amounts from a MySQL view for one chosen month and year in a DevExpress grid. On Load, the
 * month combo gets the current month abbreviation and the year editor gets the current year, and
 * then data_record runs. data_record calls bulan to turn the combo text into int_bulan, fills a
 * new DataTable from a query filtered by that month and year, binds it to the grid, formats three
 * amount columns and makes every column read-only. Load then adds footer and group sums once.
 * Changing the month, or clicking the year item, runs data_record again.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FLISTPIUTANGPINJAMAN : DevExpress.XtraEditors.XtraForm
    {
        DataTable dttable;
        /// <summary>
        /// Month number from 1 to 12, written only by bulan and read by data_record's query. It
        /// starts at 0 and keeps its last value when the combo text matches no case, so an
        /// unmatched first value makes the filter compare MONTH(tanggal) with 0.
        /// </summary>
        int int_bulan;

        public FLISTPIUTANGPINJAMAN()
        {
            // The handler runs when the form is first shown, after InitializeComponent has created
            // CBOBULAN, TXTTAHUN and the grid it uses.
            Load += FLISTPIUTANGPINJAMAN_Load;
            InitializeComponent();
        }

        public void bulan()
        {
            try
            {
                // Matching is exact and case-sensitive against the twelve combo items, so "MAR"
                // gives 3, but "Mar" falls through and leaves int_bulan unchanged.
                switch (Conversions.ToString(CBOBULAN.EditValue))
                {
                    case "JAN":
                        {
                            int_bulan = 1;
                            break;
                        }

                    case "FEB":
                        {
                            int_bulan = 2;
                            break;
                        }

                    case "MAR":
                        {
                            int_bulan = 3;
                            break;
                        }

                    case "APR":
                        {
                            int_bulan = 4;
                            break;
                        }

                    case "MAY":
                        {
                            int_bulan = 5;
                            break;
                        }

                    case "JUN":
                        {
                            int_bulan = 6;
                            break;
                        }

                    case "JUL":
                        {
                            int_bulan = 7;
                            break;
                        }

                    case "AUG":
                        {
                            int_bulan = 8;
                            break;
                        }

                    case "SEP":
                        {
                            int_bulan = 9;
                            break;
                        }

                    case "OCT":
                        {
                            int_bulan = 10;
                            break;
                        }

                    case "NOV":
                        {
                            int_bulan = 11;
                            break;
                        }

                    case "DEC":
                        {
                            int_bulan = 12;
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                // On failure int_bulan is not reset, so the following query reuses the previous
                // month.
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
        }

        public void Read_only()
        {
            // Runs after every rebind, so whatever columns the grid holds at that point become
            // non-editable.
            for (int i = 0, loopTo = GridView1.Columns.Count - 1; i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void data_record()
        {
            bulan();
            try
            {
                Koneksi.bukaDB();
                // The query sums three amounts per group of loan code, borrower fields and
                // installment number. For example, MAR gives MONTH(tanggal) = '3'. The year goes
                // through ToInteger first, so non-numeric text throws into the catch below and the
                // grid keeps its old data source.
                var da = new MySqlDataAdapter("select kodepinjaman, angsuranke, tanggal, kodepeminjam, namapeminjam, alamat, sum(angsuranpokok) as angsuranpokok, sum(angsuranbunga) as angsuranbunga, sum(totalangsuran) as totalangsuran from vwlisthutangangsuran where MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' group by kodepinjaman, kodepeminjam, namapeminjam, alamat, angsuranke", Koneksi.konek);
                var ds = new DataTable();
                da.Fill(ds);
                // Each call binds a fresh DataTable, so no rows from the previous month or year
                // remain.
                GridControl1.DataSource = ds;
                GridView1.Columns["angsuranpokok"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["angsuranpokok"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["angsuranbunga"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["angsuranbunga"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["totalangsuran"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["totalangsuran"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
            }

            // This sits outside the try, so it still runs when the query fails.
            Read_only();
        }

        private void FLISTPIUTANGPINJAMAN_Load(object sender, EventArgs e)
        {
            // Invariant culture keeps the abbreviation in English, so "Mar" is upper-cased to
            // "MAR" to match the combo items. Setting EditValue raises CBOBULAN_EditValueChanged,
            // so data_record already runs here before the year is filled in. The explicit call
            // below then reloads the grid with both values.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            data_record();
            GridView1.OptionsView.ShowFooter = true;
            // If the query failed and no columns exist, the summaries are skipped. Only the first
            // column is checked, and the other two are assumed present with it.
            if (GridView1.Columns["angsuranpokok"] != null)
            {
                GridView1.Columns["angsuranpokok"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranpokok", "{0:n2}");
                GridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranpokok", GridView1.Columns["angsuranpokok"], "{0:n2}");
                GridView1.Columns["angsuranbunga"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranbunga", "{0:n2}");
                GridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranbunga", GridView1.Columns["angsuranbunga"], "{0:n2}");
                GridView1.Columns["totalangsuran"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "totalangsuran", "{0:n2}");
                GridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "totalangsuran", GridView1.Columns["totalangsuran"], "{0:n2}");
            }
        }

        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            data_record();
        }

        /// <summary>
        /// The year only reloads through the item's click. Typing a new year raises no handler
        /// here.
        /// </summary>
        private void TXTTAHUN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            data_record();
        }

        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Only a Yes answer closes the form. No leaves it open.
            if (Interaction.MsgBox("Apakah ANda Ingin Keluar Dari List Piutang?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
                Close();
        }

        private void CBOBULAN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }
    }
}
