/*
 * Lists fine-payment header rows from the MySQL view vwpembayarandendaheader for one month and
 * year, shown read-only in a grid with a summed total column. On load the form puts the current
 * month and year into the CBOBULAN and TXTTAHUN bar editors and calls data_record. data_record
 * calls bulan to turn the month text into int_bulan, runs the parameterised query, binds the
 * result to GridControl1 and then locks every column with Read_only. The bar buttons and the
 * context menu open other forms, show a print preview of the grid or close this form.
 */
using MySql.Data.MySqlClient;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraReports.UI;
using System;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.Export;
using DevExpress.XtraPrinting;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FLISTPEMBAYARANDENDA
    {
        private int int_bulan;

        public void bulan()
        {
            try
            {
                object editValue = CBOBULAN.EditValue;
                // The comparison is binary (the false argument), so it is case-sensitive: "MAR"
                // gives 3, but "mar" or a null value sets nothing.
                if (Operators.ConditionalCompareObjectEqual(editValue, "JAN", false))
                {
                    int_bulan = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "FEB", false))
                {
                    int_bulan = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "MAR", false))
                {
                    int_bulan = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "APR", false))
                {
                    int_bulan = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "MAY", false))
                {
                    int_bulan = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "JUN", false))
                {
                    int_bulan = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "JUL", false))
                {
                    int_bulan = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "AUG", false))
                {
                    int_bulan = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "SEP", false))
                {
                    int_bulan = 9;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "OCT", false))
                {
                    int_bulan = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "NOV", false))
                {
                    int_bulan = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(editValue, "DEC", false))
                {
                    int_bulan = 12;
                }
            }
            catch (Exception)
            {
                // Any exception here only shows a message, and int_bulan keeps its previous value.
                MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        public void Read_only()
        {
            // Runs after the grid is bound, so it also covers the columns that binding created.
            for (int i = 0; i <= GridView1.Columns.Count - 1; i++)
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        public void data_record()
        {
            bulan();
            try
            {
                Koneksi.bukaDB();
                // Filters on the month and year of tanggal, newest first. If int_bulan is still 0,
                // no row can match, because MONTH returns 1 to 12.
                MySqlDataAdapter da = new MySqlDataAdapter("select * from vwpembayarandendaheader WHERE MONTH(tanggal) = @bulan AND YEAR(tanggal) = @tahun order by tanggal desc", Koneksi.konek);
                da.SelectCommand.Parameters.AddWithValue("@bulan", int_bulan);
                // Empty or non-numeric year text throws here. The catch below then shows the
                // message and leaves the previous DataSource in place.
                da.SelectCommand.Parameters.AddWithValue("@tahun", Conversions.ToInteger(TXTTAHUN.EditValue));
                DataTable dt = new DataTable();
                da.Fill(dt);
                GridControl1.DataSource = dt;
                // N2 shows two decimals with group separators, so 1500 appears as 1,500.00 in an
                // English culture.
                GridView1.Columns["total"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["total"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message);
            }
            // Runs even when the query failed, so it then locks the columns of the data already
            // shown.
            Read_only();
        }

        private void FLISTPEMBAYARANDENDA_Load(object sender, EventArgs e)
        {
            // With the invariant culture, "MMM" gives "Mar"; uppercasing it gives "MAR", which
            // matches the combo items and the comparisons in bulan. Setting this value also fires
            // CBOBULAN's EditValueChanged handler before the year is filled in.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            data_record();
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
            GridView gv = GridView1;
            gv.OptionsView.ShowFooter = true;
            // The footer sum and the group sum are added only when the bound data has a total
            // column.
            if (gv.Columns["total"] != null)
            {
                gv.Columns["total"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}");
                gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "total", gv.Columns["total"], "{0:n2}");
            }
        }

        private void BarButtonItem12_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Shows the form without blocking and brings it to the front.
            My.MyProject.Forms.FEDITPEMBAYARANDENDA.Show();
            My.MyProject.Forms.FEDITPEMBAYARANDENDA.Focus();
        }

        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Asks for confirmation, then closes only this form.
            if (Interaction.MsgBox("Apakah Anda Yakin Ingi Keluar dari Aplikasi?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                this.Close();
            }
        }

        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Opens a ribbon print preview of the grid as it is currently shown.
            GridControl1.ShowRibbonPrintPreview();
        }

        private void BarButtonItem14_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DataRow row = GridView1.GetFocusedDataRow();
            // There is no focused data row, for example when the grid is empty.
            if (row == null)
            {
                return;
            }
            if (Interaction.MsgBox("Apakah Denda " + Conversions.ToString(row["kodepembayarandenda"]) + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // This only opens the confirmation dialog modally; no delete happens in this
                // method.
                My.MyProject.Forms.FKONFIRMASIPEMBAYARANDENDA.ShowDialog();
            }
        }

        private void CETAKPEMBAYARANDENDAToolStripMenuItem_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.FCETAKPEMBAYARANDENDA.ShowDialog();
        }

        private void CBOBULAN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            // Runs on every month change, including the one made in the Load handler.
            CEKTUTUPBUKU();
        }
    }
}
