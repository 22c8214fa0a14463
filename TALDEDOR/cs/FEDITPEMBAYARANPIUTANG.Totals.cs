using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITPEMBAYARANPIUTANG calls but does not hold.
    public partial class FEDITPEMBAYARANPIUTANG
    {
        // Subtotal = what the ticked invoices pay now (Nominal Bayar); Total Bayar = subtotal less the cut.
        public void hitungsub()
        {
            decimal jumlah = 0m;
            foreach (ListViewItem item in ListView1.CheckedItems)
                jumlah += PenjualanHelper.Angka(item.SubItems[6].Text);
            totalbayar = jumlah - PenjualanHelper.Angka(txtpotongan.Text);
            lblsubtotal.Text = Strings.Format(jumlah, "#,##0.##");
            txttotalhutang.Text = Strings.Format(totalbayar, "#,##0.##");
        }

        // An emptied amount box reads 0, so the sums and the save can read it.
        private static void nol(TextBox angka)
        {
            if (angka.Text == "") angka.Text = "0";
        }

        private void txtpotongan_TextChanged(object sender, EventArgs e)
        {
            nol(txtpotongan);
            hitungsub();
        }

        private void txttotalfaktur_TextChanged(object sender, EventArgs e)
        {
            nol(txttotalfaktur);
        }

        private void txtreturan_TextChanged(object sender, EventArgs e)
        {
            nol(txtreturan);
        }

        private void txtbayar_TextChanged(object sender, EventArgs e)
        {
            nol(txtbayar);
        }

        private void txtnominalbayar_TextChanged(object sender, EventArgs e)
        {
            nol(txtnominalbayar);
        }

        private void txtnominalbg_TextChanged(object sender, EventArgs e)
        {
            nol(txtnominalbg);
        }

        // txttotalhutang is computed (hitungsub); nothing follows from its change.
        private void txttotalhutang_TextChanged(object sender, EventArgs e)
        {
        }

        private void dttanggal_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(dttanggal);
        }
    }
}
