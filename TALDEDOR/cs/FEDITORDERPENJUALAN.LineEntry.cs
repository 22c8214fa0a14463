/*
 * Does the same line entry for the sales order, but hands queries and sums to PenjualanHelper. A
 * unit choice also prices the line at the customer's tier. The charge box reruns the whole
 * subtotal, where the purchase form only re-adds the charge.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITORDERPENJUALAN calls but does not hold.
    public partial class FEDITORDERPENJUALAN
    {
        public void hitungsub()
        {
            // The helper fills the three labels and returns the total, which is kept for saving.
            totalbayar = PenjualanHelper.HitungSub(ListView1, txtbiaya, lblsubtotal, lblpajak, lbltotal);
        }

        public void hitungtotal()
        {
            txttotal.Text = PenjualanHelper.TotalBaris(txtqty, txtharga, txtdiskon1, txtdiskon2, txtdiskon3, txtpotongan);
        }

        public void isisatuan()
        {
            PenjualanHelper.IsiSatuan(cbosatuan);
        }

        public void isiakun()
        {
            // ref lets the helper write the three account fields directly.
            PenjualanHelper.IsiAkun(ref kodeakunpenjualan, ref kodeakunhpp, ref kodeakunpersediaan);
        }

        // A unit chosen: its price at the customer's tier, its conversion and buying price.
        private void cbosatuan_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The customer code comes from lookupsupplier's kodepelanggan column. A null row
            // leaves the price and conversion untouched.
            DataRow k = PenjualanHelper.Konversi(cbosatuan.Text, lookupsupplier.GetColumnValue("kodepelanggan"));
            if (k == null) return;
            konversi = Conversions.ToDecimal(k["konversi"]);
            hbkonversi = Conversions.ToDecimal(k["hbkonversi"]);
            // "0.##" drops trailing zeros: 12500 shows as "12500" and 12500.5 as "12500.5". The
            // change then fires hitungtotal.
            txtharga.Text = Strings.Format(k["hjkonversi"], "0.##");
        }

        private void cbosatuan_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtqty_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtharga_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtpotongan_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
            // The subtotal is summed again, so the grand total picks up the new charge.
            hitungsub();
        }

        // txttotal is computed (hitungtotal); nothing follows from its change.
        private void txttotal_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
