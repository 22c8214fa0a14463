using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITPEMBELIAN calls but does not hold.
    public partial class FEDITPEMBELIAN
    {
        // The order this invoice is made from (set by the order list before data_record_po); SIMPAN links it.
        internal string kodepo = "";

        // Sub total = the lines, PPN = their tax (editable); see hitungbayar for the total.
        public void hitungsub()
        {
            decimal jumlah = 0m, pajak = 0m;
            foreach (ListViewItem item in ListView1.Items)
            {
                jumlah += PenjualanHelper.Angka(item.SubItems[9].Text);
                pajak += PenjualanHelper.Angka(item.SubItems[11].Text);
            }
            lblsubtotal.Text = Strings.Format(jumlah, "#,##0.##");
            lblpajak.Text = Strings.Format(pajak, "#,##0.##");
            hitungbayar();
        }

        // The tax adds to the total only when prices exclude it; the charge always does.
        private void hitungbayar()
        {
            totalbayar = PenjualanHelper.Angka(lblsubtotal.Text) + (Operators.CompareString(Strings.UCase(Koneksi.metodeppn), "INCLUSIVE", false) == 0 ? 0m : PenjualanHelper.Angka(lblpajak.Text));
            lbltotal.Text = Strings.Format(totalbayar + PenjualanHelper.Angka(txtbiaya.Text), "#,##0.##");
        }

        // Line total: qty x price less the three discounts in turn, less the cut.
        public void hitungtotal()
        {
            txttotal.Text = PenjualanHelper.TotalBaris(txtqty, txtharga, txtdiskon1, txtdiskon2, txtdiskon3, txtpotongan);
        }

        // Moving average cost of the line being entered (base units): sisastock = stock now, hbsebelum = the item's cost
        // now, both without this invoice's own saved lines (an edit), hppbaru = the cost after this purchase (written by updatehpp).
        public void hitung_hpp()
        {
            hitung_hpp(Koneksi.kodebarang, PenjualanHelper.Angka(txtqty.Text) * (konversi == 0m ? 1m : konversi), PenjualanHelper.Angka(txttotal.Text));
        }

        // The same for a line loaded from an order (columns as isitabel writes them).
        private void hitung_hpp(ListViewItem item)
        {
            decimal konv = PenjualanHelper.Angka(item.SubItems[15].Text);
            hitung_hpp(item.SubItems[0].Text, PenjualanHelper.Angka(item.SubItems[2].Text) * (konv == 0m ? 1m : konv), PenjualanHelper.Angka(item.SubItems[9].Text));
            item.SubItems[18].Text = Conversions.ToString(sisastock);
            item.SubItems[19].Text = Conversions.ToString(hbsebelum);
            item.SubItems[20].Text = Conversions.ToString(hppbaru);
        }

        private void hitung_hpp(string kode, decimal qty, decimal total)
        {
            sisastock = 0m;
            hbsebelum = 0m;
            try
            {
                Koneksi.bukaDB();
                using (var cmd = new MySqlCommand("select hpp, coalesce((select sum(Qtyk) from vwpersediaanbaranghargajual where kodebarang = @kodebarang), 0) as sisa, " +
                    "coalesce((select sum(qty * coalesce(nullif(konversi, 0), 1)) from trpidetail where kodepi = @kodepi and kodebarang = @kodebarang and dlt = '0'), 0) as qtylama, " +
                    "coalesce((select sum(hargatotal) from trpidetail where kodepi = @kodepi and kodebarang = @kodebarang and dlt = '0'), 0) as totallama from msbarang where kodebarang = @kodebarang", Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@kodebarang", kode);
                    cmd.Parameters.AddWithValue("@kodepi", txtkodepo.Text);
                    using (var rd = cmd.ExecuteReader())
                    {
                        if (rd.Read())
                        {
                            decimal sisa = Conversions.ToDecimal(rd["sisa"]);
                            sisastock = sisa - Conversions.ToDecimal(rd["qtylama"]);
                            hbsebelum = Conversions.ToDecimal(rd["hpp"]);
                            if (sisastock > 0m && sisastock != sisa) hbsebelum = (sisa * hbsebelum - Conversions.ToDecimal(rd["totallama"])) / sisastock;
                        }
                    }
                }
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            decimal stoklama = sisastock > 0m ? sisastock : 0m;
            hppbaru = stoklama + qty > 0m ? Math.Round((stoklama * hbsebelum + total) / (stoklama + qty), 2) : hbsebelum;
        }

        private void txtqty_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtharga_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtdiskon1_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtpotongan_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txttotal_TextChanged(object sender, EventArgs e)
        {
            if (Information.IsNumeric(txttotal.Text))
                hitungpajakdetail();
        }

        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
            hitungbayar();
        }

        private void lblpajak_TextChanged(object sender, EventArgs e)
        {
            hitungbayar();
        }

        private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
        {
            lblitem.Text = Conversions.ToString(ListView1.Items.Count);
        }
    }
}
