using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    // The item picker of the purchase order and purchase invoice editors: the editor sets the filter and
    // shows it; a pick fills the editor Koneksi.transaksi names ("PO" or "PI") and closes.
    public partial class FLISTBARANGBELI
    {
        public FLISTBARANGBELI()
        {
            InitializeComponent();
        }

        public void data_record()
        {
            var table = new DataTable();
            try
            {
                Koneksi.bukaDB();
                using (var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter("select kodebarang as KodeBarang, barcode as Barcode, namabarang as NamaBarang, kategori as Kategori, merk as Merk, satuan as Satuan, ppn as PPN from msbarang where dlt = '0' order by namabarang", Koneksi.konek))
                    adapter.Fill(table);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            GridControl1.DataSource = table;
            for (int i = 0; i <= GridView1.Columns.Count - 1; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        private void FLISTBARANGBELI_Load(object sender, EventArgs e)
        {
            data_record();
        }

        public void pilihan()
        {
            var row = GridView1.GetFocusedDataRow();
            if (row == null)
                return;
            Koneksi.kodebarang = row["KodeBarang"].ToString();
            Koneksi.PPN = row["PPN"].ToString();
            if (Operators.CompareString(Koneksi.transaksi, "PO", false) == 0)
            {
                // The order editor loads units, price history and accounts when the name changes.
                var po = My.MyProject.Forms.FEDITORDERPEMBELIAN;
                po.txtnmbarang.Text = row["NamaBarang"].ToString();
                po.Focus();
                po.txtqty.Focus();
            }
            else if (Operators.CompareString(Koneksi.transaksi, "PI", false) == 0)
            {
                // The invoice editor loads them when the name box is left.
                var pi = My.MyProject.Forms.FEDITPEMBELIAN;
                pi.txtnmbarang.Text = row["NamaBarang"].ToString();
                pi.isisatuan();
                pi.carihistory();
                pi.isiakun();
                pi.Focus();
                pi.txtqty.Focus();
            }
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
