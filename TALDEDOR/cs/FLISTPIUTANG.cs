/*
 * Shows open credit invoices in a read-only grid and hands the picked one to the payment form.
 * Load binds the grid to PenjualanHelper.Piutang. A double-click or Enter calls pilihan, which
 * fills the default FEDITPEMBAYARANPIUTANG from the focused row, focuses its amount box and closes
 * this list.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>
    /// The open credit invoices a customer payment picks from. A pick puts the invoice into FEDITPEMBAYARANPIUTANG:
    /// its total, what returns took off, what earlier payments paid, and the rest as the amount paid now.
    /// </summary>
    public partial class FLISTPIUTANG : DevExpress.XtraEditors.XtraForm
    {
        public FLISTPIUTANG()
        {
            InitializeComponent();
        }

        public void data_record()
        {
            GridControl1.DataSource = PenjualanHelper.Piutang();
            // The columns come from the data source, so the lock runs after binding and makes
            // every cell read-only.
            for (int i = 0; i < GridView1.Columns.Count; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        private void FLISTPIUTANG_Load(object sender, EventArgs e)
        {
            data_record();
        }

        public void pilihan()
        {
            DataRow row = GridView1.GetFocusedDataRow();
            // With no focused row, for instance in an empty grid, nothing is copied and the list
            // stays open.
            if (row == null) return;
            var bayar = My.MyProject.Forms.FEDITPEMBAYARANPIUTANG;
            bayar.tanggal = Conversions.ToDate(row["tanggalfaktur"]);
            bayar.supplier = Conversions.ToString(row["namapelanggan"]);
            bayar.txtkodepi.Text = Conversions.ToString(row["kodesi"]);
            // "0.##" gives at most two decimals and none for whole amounts, e.g. 1500.50 shows as
            // 1500.5 and 1500 as 1500.
            bayar.txttotalfaktur.Text = Strings.Format(row["total"], "0.##");
            bayar.txtreturan.Text = Strings.Format(row["returan"], "0.##");
            bayar.txtbayar.Text = Strings.Format(row["bayar"], "0.##");
            // The remaining balance becomes the proposed payment, which the user can change in the
            // focused box.
            bayar.txtnominalbayar.Text = Strings.Format(row["sisa"], "0.##");
            bayar.Activate();
            bayar.txtnominalbayar.Focus();
            Close();
        }

        private void GridView1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        private void GridView1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // '\r' is the Enter key.
            if (e.KeyChar == '\r') pilihan();
        }
    }
}
