/*
 * Lists the invoice headers from vwsiheader whose invoice date lies between the two picked dates,
 * in invoice-code order, and offers refresh, print preview and close. data_record builds the
 * query, narrows it to the current cashier when asked, fills a new table and binds it to the grid.
 * Load calls data_record before formatting the total column, because the grid creates its columns
 * from the bound table.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// The cashier's sales report (LAPORAN PENJUALAN of FKASIR2): the invoices of a date range with their totals.
    /// With PER KASIR ticked on FKASIR2 only this cashier's invoices show (their number carries the user code's last two characters).
    /// </summary>
    public partial class FCETAKLAPORANPENJUALAN : DevExpress.XtraEditors.XtraForm
    {
        public FCETAKLAPORANPENJUALAN()
        {
            Load += FCETAKLAPORANPENJUALAN_Load;
            InitializeComponent();
        }

        public void data_record()
        {
            string sql = "select kodesi, tanggalfaktur, namapelanggan, status, total from vwsiheader where tanggalfaktur between @dari and @sampai";
            // The cashier check box on FKASIR2 is read on every call. SQL substring counts from 1,
            // so characters 7 and 8 of kodesi are compared with the last two characters of Form1's
            // KODE caption. For example, a caption "KSR03" gives "03".
            if (Conversions.ToBoolean(My.MyProject.Forms.FKASIR2.CheckEdit1.EditValue))
            {
                sql += " and substring(kodesi, 7, 2) = @kasir";
            }

            var table = new DataTable();
            try
            {
                using (var adapter = new MySqlDataAdapter(sql + " order by kodesi", Koneksi.konek))
                {
                    // Only the date part of each picker is sent, so the time of day shown in the
                    // pickers has no effect.
                    adapter.SelectCommand.Parameters.AddWithValue("@dari", DateTimePicker1.Value.Date);
                    adapter.SelectCommand.Parameters.AddWithValue("@sampai", DateTimePicker2.Value.Date);
                    // @kasir is added on every run. When the check box is off, the query has no
                    // such placeholder and the value is not used.
                    adapter.SelectCommand.Parameters.AddWithValue("@kasir", Strings.Right(Conversions.ToString(My.MyProject.Forms.Form1.KODE.Caption), 2));
                    adapter.Fill(table);
                }
            }
            catch (Exception ex)
            {
                // After an error the new, empty table is still bound below, so the grid clears
                // instead of keeping the previous rows.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
            }

            GridControl1.DataSource = table;
        }

        private void FCETAKLAPORANPENJUALAN_Load(object sender, EventArgs e)
        {
            data_record();
            // The lookup returns null when the query failed and the table has no columns, which is
            // why it is checked.
            var total = GridView1.Columns["total"];
            if (total != null)
            {
                total.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                total.DisplayFormat.FormatString = "N2";
                // The designer turns on the grid footer, which shows this sum. Load runs once per
                // form, so the sum item is added only once.
                total.Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}");
            }
        }

        private void SimpleButton1_Click(object sender, EventArgs e)
        {
            data_record();
        }

        private void SimpleButton2_Click(object sender, EventArgs e)
        {
            // The preview prints the grid as it is shown, footer sum included.
            GridControl1.ShowRibbonPrintPreview();
        }

        private void SimpleButton3_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
