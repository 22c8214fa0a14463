using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FPINJAMAN
    {
        /// <summary>True when every box holds a number (boxes are empty or half typed while the form builds or the user types).</summary>
        private static bool angka(params TextBox[] kotak) => kotak.All(k => decimal.TryParse(k.Text, out _));

        /// <summary>Amount: admin fee, principal and interest per instalment, and the net received.</summary>
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            if (angka(TextBox1, txtpersenbiaya)) hitungbiaya();
            TextBox2_TextChanged(sender, e);
            TextBox3_TextChanged(sender, e);
            txtbiaya_TextChanged(sender, e);
        }

        /// <summary>Term (months): principal per instalment.</summary>
        private void TextBox2_TextChanged(object sender, EventArgs e)
        {
            if (angka(TextBox1, TextBox2) && Conversions.ToDecimal(TextBox2.Text) != 0) hitungpokokangsuran();
        }

        /// <summary>Interest % a month: interest per instalment.</summary>
        private void TextBox3_TextChanged(object sender, EventArgs e)
        {
            if (angka(TextBox1, TextBox3)) hitungbunga();
        }

        private void txtangsuranpokok_TextChanged(object sender, EventArgs e)
        {
            if (angka(txtangsuranpokok, txtbunga)) hitungtotal();
        }

        private void txtbunga_TextChanged(object sender, EventArgs e)
        {
            if (angka(txtangsuranpokok, txtbunga)) hitungtotal();
        }

        private void txttotalangsuran_TextChanged(object sender, EventArgs e)
        {
        }

        /// <summary>Admin fee: the net received.</summary>
        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
            if (angka(TextBox1, txtbiaya, txtasuransi, txtbelanja)) hitungterima();
        }

        /// <summary>The net received box (txtterima), wired under its old name.</summary>
        private void TextBox6_TextChanged(object sender, EventArgs e)
        {
        }

        private void txtasuransi_TextChanged(object sender, EventArgs e)
        {
            txtbiaya_TextChanged(sender, e);
        }

        private void txtbelanja_TextChanged(object sender, EventArgs e)
        {
            txtbiaya_TextChanged(sender, e);
        }

        /// <summary>An edited loan's admin %, insurance, shopping and cash account, so that saving it keeps them.</summary>
        private void isibiaya()
        {
            DataTable dt = KoperasiHelper.Data("select persenadm, asuransi, belanja, kodeakunterima from trpinjaman where kodepinjaman = @kode", "@kode", TextEdit1.Text);
            if (dt.Rows.Count == 0) return;
            txtpersenbiaya.Text = Conversions.ToString(dt.Rows[0]["persenadm"]);
            txtasuransi.Text = Conversions.ToString(dt.Rows[0]["asuransi"]);
            txtbelanja.Text = Conversions.ToString(dt.Rows[0]["belanja"]);
            LookUpEdit1.EditValue = dt.Rows[0]["kodeakunterima"];
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
