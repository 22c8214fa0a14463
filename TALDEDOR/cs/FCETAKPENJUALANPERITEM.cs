/*
 * Totals quantity and sale value per item and unit from the vwinvoices lines dated between the two
 * picked dates, sorted by item name, with refresh, print preview and close. data_record builds the
 * grouped query, optionally narrowed to the current cashier, and binds a new table. Load calls it
 * first, so the qty and total columns exist before they are formatted and given footer sums.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// The cashier's per-item sales report (LAPORAN PENJUALAN PER ITEM of FKASIR2): quantity and value sold per item and
    /// unit in a date range; PER KASIR on FKASIR2 limits it to this cashier's invoices, as FCETAKLAPORANPENJUALAN does.
    /// </summary>
    public partial class FCETAKPENJUALANPERITEM : DevExpress.XtraEditors.XtraForm
    {
        public FCETAKPENJUALANPERITEM()
        {
            Load += FCETAKPENJUALANPERITEM_Load;
            InitializeComponent();
        }

        public void data_record()
        {
            // date() drops any time of day from tanggalfaktur, so both end days count in full. For
            // example, a sale at 15:30 on the end date is still included.
            string sql = "select kodebarang, namabarang, satuan, sum(qty) as qty, sum(hargatotal) as total from vwinvoices where date(tanggalfaktur) between @dari and @sampai";
            // The cashier check box on FKASIR2 is read on every call. Characters 7 and 8 of kodesi
            // are compared with the last two characters of Form1's KODE caption.
            if (Conversions.ToBoolean(My.MyProject.Forms.FKASIR2.CheckEdit1.EditValue))
            {
                sql += " and substring(kodesi, 7, 2) = @kasir";
            }

            var table = new DataTable();
            try
            {
                // Grouping by code, name and unit gives one row per item and unit, so an item sold
                // in two units appears twice.
                using (var adapter = new MySqlDataAdapter(sql + " group by kodebarang, namabarang, satuan order by namabarang", Koneksi.konek))
                {
                    adapter.SelectCommand.Parameters.AddWithValue("@dari", DateTimePicker1.Value.Date);
                    adapter.SelectCommand.Parameters.AddWithValue("@sampai", DateTimePicker2.Value.Date);
                    // @kasir is added even when the cashier filter is off; the query then has no
                    // placeholder for it.
                    adapter.SelectCommand.Parameters.AddWithValue("@kasir", Strings.Right(Conversions.ToString(My.MyProject.Forms.Form1.KODE.Caption), 2));
                    adapter.Fill(table);
                }
            }
            catch (Exception ex)
            {
                // After an error the empty table is still bound below, which clears the grid.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
            }

            GridControl1.DataSource = table;
        }

        private void FCETAKPENJUALANPERITEM_Load(object sender, EventArgs e)
        {
            data_record();
            // Any column the table lacks is skipped. qty and total each get two-decimal display
            // and a sum in the footer that the designer enables.
            foreach (string kolom in new[] { "qty", "total" })
            {
                var column = GridView1.Columns[kolom];
                if (column == null) continue;
                column.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                column.DisplayFormat.FormatString = "N2";
                column.Summary.Add(DevExpress.Data.SummaryItemType.Sum, kolom, "{0:n2}");
            }
        }

        private void SimpleButton1_Click(object sender, EventArgs e)
        {
            data_record();
        }

        private void SimpleButton2_Click(object sender, EventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void SimpleButton3_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
