/*
 * Shows a member's withdrawable balance for one savings kind and keeps the amount box and the date
 * valid.
 */
using System;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    public partial class FEDITTARIKKAN
    {
        /// <summary>The member's balance of the chosen savings kind (deposits and credited interest less the other withdrawals) into lblsaldo.</summary>
        public void isisaldo()
        {
            // Excluding kodetarikkan equal to TextEdit1 keeps the withdrawal being edited out of
            // its own balance. coalesce turns a kind with no rows into 0, so deposits of
            // 1,000,000, interest of 20,000 and other withdrawals of 300,000 give 720,000.
            DataTable dt = KoperasiHelper.Data(
                "select coalesce((select sum(jumlah) from trsimpanan where kodeanggota = @anggota and kodejenissimpanan = @jenis), 0) " +
                "+ coalesce((select sum(jumlah) from trbunga where kodeanggota = @anggota and kodejenissimpanan = @jenis), 0) " +
                "- coalesce((select sum(jumlah) from trtarikkan where kodeanggota = @anggota and kodejenissimpanan = @jenis and kodetarikkan <> @kode), 0)",
                "@anggota", Convert.ToString(lookupeditanggota.GetColumnValue("kodeanggota")),
                "@jenis", Convert.ToString(lookupeditjenis.GetColumnValue("kodejenissimpanan")), "@kode", TextEdit1.Text);
            lblsaldo.Text = dt.Rows.Count > 0 ? Conversions.ToString(Conversions.ToDecimal(dt.Rows[0][0])) : "0";
        }

        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            // An emptied box becomes 0; setting it fires this handler once more, which then stops.
            if (TextBox1.Text == "") TextBox1.Text = "0";
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
