using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FEDITBIAYAKONSULTASIDOKTER
    {
        /// <summary>The footer: Sub Total = sum of qty x biaya, PPN = sum of qty x ppn, Total = both, as the save
        /// stores the lines (no fee of the footer's Biaya box is saved, so it adds nothing).</summary>
        public void hitungsub()
        {
            decimal subtotal = 0, pajak = 0;
            foreach (ListViewItem item in ListView1.Items)
            {
                decimal qty = angka(item.SubItems[2].Text);
                subtotal += qty * angka(item.SubItems[3].Text);
                pajak += qty * angka(item.SubItems[4].Text);
            }
            totalbayar = subtotal + pajak;
            lblsubtotal.Text = Strings.Format(subtotal, "#,##0.##");
            lblpajak.Text = Strings.Format(pajak, "#,##0.##");
            lbltotal.Text = Strings.Format(totalbayar, "#,##0.##");
        }

        /// <summary>The line being entered: Total = qty x (biaya + ppn).</summary>
        private void hitungtotal()
        {
            txttotal.Text = Strings.Format(angka(txtqty.Text) * (angka(txtharga.Text) + angka(txtppn.Text)), "0.##");
        }

        private static decimal angka(string teks) => Versioned.IsNumeric(teks) ? Conversions.ToDecimal(teks) : 0;

        private void txtqty_TextChanged(object sender, EventArgs e) => hitungtotal();

        private void txtharga_TextChanged(object sender, EventArgs e) => hitungtotal();

        private void txtppn_TextChanged(object sender, EventArgs e) => hitungtotal();

        // The save stores no fee of the Biaya box, so the footer's Total does not follow it.
        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
        }

        // txttotal is computed (hitungtotal); nothing follows from its change.
        private void txttotal_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
