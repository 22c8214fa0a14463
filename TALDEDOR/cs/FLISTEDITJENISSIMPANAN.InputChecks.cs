/*
 * Puts "0" back whenever TextBox1 is cleared, so it never stays empty.
 */
using System;

namespace TALDEDOR
{
    public partial class FLISTEDITJENISSIMPANAN
    {
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            if (TextBox1.Text == "") TextBox1.Text = "0";
        }
    }
}
