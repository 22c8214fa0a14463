/*
 * Shows the purchase invoice lines that FEDITRETURPEMBELIAN can return, and copies a chosen line
 * into that editor. data_record reads the supplier, and the invoice when its box is ticked,
 * straight from the open editor, so both must be set before this form loads. A double-click or
 * Enter on a row calls pilihan.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    // The item picker of the purchase return editor: the lines bought from the editor's supplier (from
    // the chosen invoice when the invoice box is ticked). A pick fills the editor's line and closes.
    public partial class FLISTBARANGRETURBELI
    {
        public FLISTBARANGRETURBELI()
        {
            InitializeComponent();
        }

        public void data_record()
        {
            var retur = My.MyProject.Forms.FEDITRETURPEMBELIAN;
            var table = new DataTable();
            try
            {
                Koneksi.bukaDB();
                // An empty @kodepi turns off the invoice condition, so every non-deleted line of
                // the supplier is listed. Newest invoice dates come first, then item names.
                using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter("select d.kodepi as KodePI, h.tanggalfaktur as Tanggal, d.kodebarang as KodeBarang, b.barcode as Barcode, b.namabarang as NamaBarang, d.qty as Qty, d.satuan as Satuan, d.hargasatuan as HargaSatuan, d.PPN, d.kodelokasi as KodeLokasi from trpidetail d join trpiheader h on h.kodepi = d.kodepi join msbarang b on b.kodebarang = d.kodebarang where h.DLT = '0' and d.DLT = '0' and h.kodesupplier = @kodesupplier and (@kodepi = '' or d.kodepi = @kodepi) order by h.tanggalfaktur desc, b.namabarang", Koneksi.konek))
                {
                    adapter.SelectCommand.Parameters.AddWithValue("@kodesupplier", Convert.ToString(retur.lookupsupplier.GetColumnValue("kodesupplier")));
                    // An unticked invoice box sends an empty code, which lists all of the
                    // supplier's invoices.
                    adapter.SelectCommand.Parameters.AddWithValue("@kodepi", retur.CheckBox1.Checked ? Convert.ToString(retur.LookUpEdit1.GetColumnValue("kodepi")) : "");
                    adapter.Fill(table);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            // If the query fails, the table stays empty and the grid shows no rows.
            GridControl1.DataSource = table;
            // Every column is made read-only, so the grid is used only for picking.
            for (int i = 0; i <= GridView1.Columns.Count - 1; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        private void FLISTBARANGRETURBELI_Load(object sender, EventArgs e)
        {
            data_record();
        }

        public void pilihan()
        {
            var row = GridView1.GetFocusedDataRow();
            // With no focused row, for example an empty list, nothing is copied and the picker
            // stays open.
            if (row == null)
                return;
            // The shared code and PPN are set before the name box changes, so the editor's
            // reactions to the new name can read them.
            Koneksi.kodebarang = row["KodeBarang"].ToString();
            Koneksi.PPN = row["PPN"].ToString();
            // The name loads units and accounts, the unit its conversion; price and location are the purchase's.
            var retur = My.MyProject.Forms.FEDITRETURPEMBELIAN;
            retur.txtnmbarang.Text = row["NamaBarang"].ToString();
            retur.cbosatuan.Text = row["Satuan"].ToString();
            // "0.##" keeps at most two decimals and drops trailing zeros: 12500.50 shows as
            // 12500.5, and 12500 as 12500.
            retur.txtharga.Text = Strings.Format(row["HargaSatuan"], "0.##");
            retur.LookUpEdit3.EditValue = row["KodeLokasi"].ToString();
            retur.Focus();
            // The editor is brought forward first, then the quantity box takes focus, since the
            // quantity is what is left to enter.
            retur.txtqty.Focus();
            Close();
        }

        private void GridView1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        private void GridView1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                pilihan();
        }
    }
}
