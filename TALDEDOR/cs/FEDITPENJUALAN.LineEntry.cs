using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITPENJUALAN calls but does not hold.
    public partial class FEDITPENJUALAN
    {
        // The order this invoice is made from (set by the order list with data_record_SO); saving closes it.
        internal string kodeso = "";

        private bool cekbatch;

        public void hitungsub()
        {
            totalbayar = PenjualanHelper.HitungSub(kodepelanggan, txtbiaya, lblsubtotal, lblpajak, lbltotal);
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
            PenjualanHelper.IsiAkun(ref kodeakunpenjualan, ref kodeakunhpp, ref kodeakunpersediaan);
        }

        // The discounts the customer had on the item last time (the newest row carihistoriharga found).
        public void isidiskon()
        {
            if (!(GridControl2.DataSource is DataTable dt) || dt.Rows.Count == 0) return;
            txtdiskon1.Text = Conversions.ToString(dt.Rows[0]["disc1"]);
            txtdiskon2.Text = Conversions.ToString(dt.Rows[0]["disc2"]);
            txtdiskon3.Text = Conversions.ToString(dt.Rows[0]["disc3"]);
        }

        // An item kept by batch (msbarang.batchnumber = 'Y') takes its batches in FEDITBATCHNUMBERJUAL, which stores them
        // under this invoice and writes the quantity back here.
        public void cekbatchnumber()
        {
            if (cekbatch || Koneksi.kodebarang == "" || txtnmbarang.Text == "") return;
            Koneksi.bukaDB();
            using (var cmd = new MySqlCommand("select batchnumber from msbarang where kodebarang = @kodebarang", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                if (Convert.ToString(cmd.ExecuteScalar()) != "Y") return;
            }
            cekbatch = true;
            try
            {
                var batch = My.MyProject.Forms.FEDITBATCHNUMBERJUAL;
                batch.pemanggil = this;
                batch.ShowDialog(this);
                batch.Dispose();
            }
            finally
            {
                cekbatch = false;
            }
        }

        // The order the invoice came from is finished and linked to it, as the cashier closes a parked order;
        // the order list shows it so.
        private void tutupSO()
        {
            if (kodeso == "") return;
            Koneksi.bukaDB();
            using (var cmd = new MySqlCommand("update trsoheader set status = 'FINISH', kodesi = @kodesi where kodeso = @kodeso", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@kodesi", txtkodepo.Text);
                cmd.Parameters.AddWithValue("@kodeso", kodeso);
                cmd.ExecuteNonQuery();
            }
            kodeso = "";
            My.MyProject.Forms.FLISTORDERPENJUALAN.data_record();
        }

        // A unit chosen: its price at the customer's tier, its conversion and buying price.
        private void cbosatuan_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            DataRow k = PenjualanHelper.Konversi(cbosatuan.Text, lookupsupplier.GetColumnValue("kodepelanggan"));
            if (k == null) return;
            konversi = Conversions.ToDecimal(k["konversi"]);
            hbkonversi = Conversions.ToDecimal(k["hbkonversi"]);
            hjkonversi = Conversions.ToDecimal(k["hjkonversi"]);
            txtharga.Text = Strings.Format(hjkonversi, "0.##");
        }

        private void txtqty_Leave(object sender, EventArgs e)
        {
            cekbatchnumber();
        }

        private void dttanggal_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(dttanggal);
        }

        private void txtqty_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtharga_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        // The price is taken as typed; the line total follows txtharga_TextChanged.
        private void txtharga_Leave(object sender, EventArgs e)
        {
        }

        private void txtpotongan_TextChanged(object sender, EventArgs e)
        {
            hitungtotal();
        }

        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
            hitungsub();
        }

        // txttotal is computed (hitungtotal); nothing follows from its change.
        private void txttotal_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
