/*
 * Shows one month of angsuran payment rows. On Load, the form sets the month combo and year box to
 * the current month and year and calls data_record. data_record runs bulan() to turn the month
 * text into int_bulan, then queries vwpembayaranangsuran through Koneksi for that month and year,
 * newest first. It binds the result to GridControl1, formats three money columns and then locks
 * every column. Month changes and clicks on the year box both call CEKTUTUPBUKU.
 */
using Microsoft.VisualBasic;
using System;
using MySql.Data.MySqlClient;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FLISTANGSURAN : DevExpress.XtraEditors.XtraForm
    {
        public FLISTANGSURAN()
        {
            // FLISTANGSURAN_Load runs when the form is shown, after InitializeComponent has
            // created the controls it uses.
            Load += FLISTANGSURAN_Load;
            InitializeComponent();
        }

        private DataTable dttable;
     
        /// <summary>
        /// Month number from 1 to 12, set by bulan(). It starts at 0 and keeps its previous value
        /// when the combo text matches no month.
        /// </summary>
        private int int_bulan;
        public void bulan()
        {
            try
            {
                var monthValue = CBOBULAN.EditValue;
                // The comparison is binary, because the false argument turns off text comparison,
                // and so it is case-sensitive. OCT gives 10, but oct, an empty value or null leave
                // int_bulan unchanged.
                if (Operators.ConditionalCompareObjectEqual(monthValue, "JAN", false))
                {
                    int_bulan = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "FEB", false))
                {
                    int_bulan = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "MAR", false))
                {
                    int_bulan = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "APR", false))
                {
                    int_bulan = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "MAY", false))
                {
                    int_bulan = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "JUN", false))
                {
                    int_bulan = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "JUL", false))
                {
                    int_bulan = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "AUG", false))
                {
                    int_bulan = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "SEP", false))
                {
                    int_bulan = 9;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "OCT", false))
                {
                    int_bulan = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "NOV", false))
                {
                    int_bulan = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(monthValue, "DEC", false))
                {
                    int_bulan = 12;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                // Any exception in the comparisons is reported with a fixed message, and int_bulan
                // keeps its earlier value.
                System.Windows.Forms.MessageBox.Show("BULAN ERROR", "PERHATIAN", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand);
                ProjectData.ClearProjectError();
            }
        }

        public void Read_only()
        {
            // The upper bound is Count - 1, so the loop visits every column. With no columns, num
            // is -1 and the loop body never runs.
            int num = GridView1.Columns.Count - 1;
            for (int i = 0; i <= num; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void data_record()
        {
            // bulan() runs before the query so that int_bulan reflects the current combo text.
            bulan();
            try
            {
                Koneksi.bukaDB();
                // For example, OCT with a four-digit year in the box gives MONTH(tanggal) = '10'
                // AND YEAR(tanggal) = that year. ToInteger throws on non-numeric year text, which
                // lands in the catch below.
                var adapter = new MySqlDataAdapter("select * from vwpembayaranangsuran WHERE MONTH(tanggal) = '" + Conversions.ToString(int_bulan) + "' AND YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(TXTTAHUN.EditValue)) + "' order by tanggal desc", Koneksi.konek);
                var tablelist = new DataTable();
                adapter.Fill(tablelist);
                GridControl1.DataSource = tablelist;
                // N2 shows these values with group separators and two decimal places.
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
                var ex2 = ex;
                Interaction.MsgBox(ex2.Message);
                ProjectData.ClearProjectError();
            }

            // This call is outside the try, so the columns are locked even when the query failed
            // and the grid still holds its previous data.
            Read_only();
        }

        private void FLISTANGSURAN_Load(object sender, EventArgs e)
        {
            // Invariant MMM gives a short name such as Oct, which is upper-cased to OCT to match
            // the combo items. This assignment can raise CBOBULAN's EditValueChanged, and so call
            // CEKTUTUPBUKU, before data_record loads any rows.
            CBOBULAN.EditValue = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
            TXTTAHUN.EditValue = Strings.Format(DateAndTime.Now, "yyyy");
            data_record();
        }

        private void BarButtonItem13_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

        private void BarButtonItem1_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void BarButtonItem15_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The form closes only on Yes; any other answer keeps it open.
            if (Interaction.MsgBox("Apakah ANda Ingin Keluar Dari List Angsuran?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        private void CBOBULAN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

        private void CBOBULAN_EditValueChanged(object sender, EventArgs e)
        {
            CEKTUTUPBUKU();
        }

        private void TXTTAHUN_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CEKTUTUPBUKU();
        }
    }
}
