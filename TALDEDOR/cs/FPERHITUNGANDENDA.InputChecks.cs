using System;

namespace TALDEDOR
{
    public partial class FPERHITUNGANDENDA
    {
        private void TextBox2_TextChanged(object sender, EventArgs e)
        {
            if (TextBox2.Text == "") TextBox2.Text = "0";
        }

        /// <summary>A date in a closed month is refused; the total of the arrears up to the date goes into Total Denda.</summary>
        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
            hitung();
        }
    }
}
