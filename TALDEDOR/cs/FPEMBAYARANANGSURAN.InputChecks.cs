/*
 * Keeps the total box from going empty and checks the transaction date when the date picker loses
 * focus.
 */
using System;

namespace TALDEDOR
{
    public partial class FPEMBAYARANANGSURAN
    {
        private void txttotal_TextChanged(object sender, EventArgs e)
        {
            if (txttotal.Text == "") txttotal.Text = "0";
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
