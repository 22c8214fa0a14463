/*
 * Sums the listed penalties into Total Denda, keeps the amount boxes from going blank, and checks
 * the date when its picker is left.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FEDITPEMBAYARANDENDA
    {
        /// <summary>The penalties listed (column Denda) into Total Denda.</summary>
        public void hitungsub()
        {
            decimal total = 0;
            for (int i = 0; i < ListView1.Items.Count; i++)
                total += Conversions.ToDecimal(ListView1.Items[i].SubItems[5].Text);
            txttotaldenda.Text = Conversions.ToString(total);
        }

        private void txttotaldenda_TextChanged(object sender, EventArgs e)
        {
            // Writing "0" fires the handler once more, which then sees text and stops.
            if (txttotaldenda.Text == "") txttotaldenda.Text = "0";
        }

        private void txtdenda_TextChanged(object sender, EventArgs e)
        {
            if (txtdenda.Text == "") txtdenda.Text = "0";
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
