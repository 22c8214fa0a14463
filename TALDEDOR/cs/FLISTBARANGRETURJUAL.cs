/*
 * Lists the sold lines that can go into a sales return and copies one into FEDITRETURPENJUALAN.
 * data_record reads the customer, and the invoice when the return's box is ticked, from that open
 * editor, so they must be chosen before this form loads. A double-click or Enter calls pilihan,
 * which sets Koneksi.kodebarang and Koneksi.PPN, fills the editor and closes.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// The item picker of the sales return (transaksi "SR"): the lines sold to the return's customer (of the chosen
    /// invoice when the return is linked to one). A pick puts the item, its unit and sold price into FEDITRETURPENJUALAN.
    /// </summary>
    public partial class FLISTBARANGRETURJUAL : DevExpress.XtraEditors.XtraForm
    {
        public FLISTBARANGRETURJUAL()
        {
            InitializeComponent();
        }

        public void data_record()
        {
            var retur = My.MyProject.Forms.FEDITRETURPENJUALAN;
            // Without the tick the code is empty, and the query then lists all of the customer's
            // invoices.
            string kodesi = retur.CheckBox1.Checked ? Convert.ToString(retur.LookUpEdit1.GetColumnValue("kodesi")) : "";
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                // date() drops the time of the invoice date. Only rows where neither the header
                // nor the line is deleted are listed, newest invoice first.
                using (var da = new MySqlDataAdapter("select d.kodebarang as KodeBarang, b.barcode as Barcode, b.namabarang as NamaBarang, d.kodesi as KodeSI, " +
                    "date(h.tanggalfaktur) as Tanggal, d.qty as Qty, d.satuan as Satuan, d.hargasatuan as HargaSatuan, d.PPN " +
                    "from trsidetail d join trsiheader h on h.kodesi = d.kodesi join msbarang b on b.kodebarang = d.kodebarang " +
                    "where h.kodepelanggan = @kodepelanggan and (@kodesi = '' or h.kodesi = @kodesi) and h.DLT = '0' and d.DLT = '0' " +
                    "order by h.tanggalfaktur desc, b.namabarang", Koneksi.konek))
                {
                    // The customer code is read from the column kodepelanggan of the editor's
                    // lookupsupplier box.
                    da.SelectCommand.Parameters.AddWithValue("@kodepelanggan", Convert.ToString(retur.lookupsupplier.GetColumnValue("kodepelanggan")));
                    da.SelectCommand.Parameters.AddWithValue("@kodesi", kodesi);
                    da.Fill(dt);
                }
            }
            catch (Exception ex)
            {
                // Only a message is shown here; the grid then gets the empty table below.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }
            GridControl1.DataSource = dt;
            // Every column is made read-only, so the grid serves only for picking.
            for (int i = 0; i < GridView1.Columns.Count; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        private void FLISTBARANGRETURJUAL_Load(object sender, EventArgs e)
        {
            data_record();
        }

        public void pilihan()
        {
            DataRow row = GridView1.GetFocusedDataRow();
            // An empty list or no focused row leaves the picker open and changes nothing.
            if (row == null) return;
            var retur = My.MyProject.Forms.FEDITRETURPENJUALAN;
            // These shared values are set before the name, so the editor's handling of the name
            // change can use them.
            Koneksi.kodebarang = Conversions.ToString(row["KodeBarang"]);
            Koneksi.PPN = Conversions.ToString(row["PPN"]);
            // Clearing the box first means that picking the item already named there still changes
            // the text.
            retur.txtnmbarang.Text = "";
            retur.txtnmbarang.Text = Conversions.ToString(row["NamaBarang"]);
            retur.cbosatuan.Text = Conversions.ToString(row["Satuan"]);
            // The sold unit price is shown with up to two decimals and no trailing zeros; for
            // example, 9000.00 becomes 9000.
            retur.txtharga.Text = Strings.Format(row["HargaSatuan"], "0.##");
            // The editor is activated before the quantity box is focused and this picker closes.
            retur.Activate();
            retur.txtqty.Focus();
            Close();
        }

        private void GridView1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        private void GridView1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r') pilihan();
        }
    }
}
