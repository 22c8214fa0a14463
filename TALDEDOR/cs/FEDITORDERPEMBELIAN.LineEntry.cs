/*
 * Keeps the purchase-order line and totals in step with the entry boxes. Editing qty, price or cut
 * reruns hitungtotal. Its result in txttotal triggers the per-line tax calculation. hitungsub
 * turns the listed lines into the form's totalbayar, which the charge box reuses without summing
 * again. isisatuan, isiakun and the unit handler all run on the shared Koneksi command and reader,
 * keyed by Koneksi.kodebarang, so it must be set first.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITORDERPEMBELIAN calls but does not hold.
    public partial class FEDITORDERPEMBELIAN
    {
        // Sub total = the lines, PPN = their tax; the tax adds to the total only when prices exclude it.
        public void hitungsub()
        {
            decimal jumlah = 0m, pajak = 0m;
            foreach (ListViewItem item in ListView1.Items)
            {
                // Column 9 is summed as the line amount and column 11 as its tax. For example,
                // lines of 100,000 and 50,000 with taxes 11,000 and 5,500 give a subtotal of
                // 150,000 and PPN of 16,500.
                jumlah += PenjualanHelper.Angka(item.SubItems[9].Text);
                pajak += PenjualanHelper.Angka(item.SubItems[11].Text);
            }
            // UCase plus a binary compare makes the check case-blind. With metodeppn "inclusive"
            // the example gives 150,000, otherwise 166,500. totalbayar leaves out txtbiaya so the
            // charge handler can add it later.
            totalbayar = jumlah + (Operators.CompareString(Strings.UCase(Koneksi.metodeppn), "INCLUSIVE", false) == 0 ? 0m : pajak);
            lblsubtotal.Text = Strings.Format(jumlah, "#,##0.##");
            lblpajak.Text = Strings.Format(pajak, "#,##0.##");
            // The charge is added only for display, so totalbayar stays the goods-plus-tax figure.
            lbltotal.Text = Strings.Format(totalbayar + PenjualanHelper.Angka(txtbiaya.Text), "#,##0.##");
        }

        // Line total: qty x price less the three discounts in turn, less the cut.
        public void hitungtotal()
        {
            // Writing txttotal fires txttotal_TextChanged, which recomputes the line's tax.
            txttotal.Text = PenjualanHelper.TotalBaris(txtqty, txtharga, txtdiskon1, txtdiskon2, txtdiskon3, txtpotongan);
        }

        /// <summary>
        /// Loads the item's units that have dlt = '0' into the unit box. The list is cleared first,
        /// so units from a previously chosen item do not remain.
        /// </summary>
        public void isisatuan()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select satuan from msbarangkonversi where kodebarang = @kodebarang and dlt = '0'";
                // The command object is shared across queries, so parameters from the last query
                // must be cleared.
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                cbosatuan.Properties.Items.Clear();
                while (Koneksi.sqlReader.Read())
                    cbosatuan.Properties.Items.Add(Koneksi.sqlReader["satuan"]);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Copies the item's three account codes into the form's fields. If several rows match, the
        /// last one wins. If none match, the fields keep their earlier values.
        /// </summary>
        public void isiakun()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from msbarang where kodebarang = @kodebarang and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                while (Koneksi.sqlReader.Read())
                {
                    kodeakunpenjualan = Conversions.ToString(Koneksi.sqlReader["kodeakunpenjualan"]);
                    kodeakunhpp = Conversions.ToString(Koneksi.sqlReader["kodeakunhpp"]);
                    kodeakunpersediaan = Conversions.ToString(Koneksi.sqlReader["kodeakunpersediaan"]);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
        }

        // The chosen unit brings its conversion and its last buying price.
        private void cbosatuan_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // If no row matches the chosen unit, txtharga, hbkonversi and konversi keep their
                // earlier values.
                Koneksi.sqlCommand.CommandText = "select konversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                while (Koneksi.sqlReader.Read())
                {
                    // Setting txtharga fires txtharga_TextChanged, so the line total follows the
                    // unit's buying price.
                    txtharga.Text = Conversions.ToString(Koneksi.sqlReader["hbkonversi"]);
                    hbkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                    konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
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

        private void txttotal_TextChanged(object sender, EventArgs e)
        {
            // A blank or part-typed total is not passed on to the tax step.
            if (Information.IsNumeric(txttotal.Text))
                hitungpajakdetail();
        }

        private void txtbiaya_TextChanged(object sender, EventArgs e)
        {
            // Rebuilds the total from the stored totalbayar, so hitungsub must already have run
            // for the current lines.
            lbltotal.Text = Strings.Format(totalbayar + PenjualanHelper.Angka(txtbiaya.Text), "#,##0.##");
        }
    }
}
