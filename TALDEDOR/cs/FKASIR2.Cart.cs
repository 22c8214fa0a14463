using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Globalization;
using System.Windows.Forms;

namespace TALDEDOR
{
    // The members FKASIR2.cs wires or calls but does not hold.
    public partial class FKASIR2
    {
        /// <summary>The item's sales, cost and stock accounts (msbarang) for the line being entered.</summary>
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

                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>Line total: qty x harga less the three cascading discounts (%) less potongan, as isitabel computes it.</summary>
        public void hitungtotal()
        {
            decimal d = angka(txtqty.Text) * angka(txtharga.Text);
            decimal d2 = d * angka(txtdiskon1.Text) / 100m;
            decimal d3 = (d - d2) * angka(txtdiskon2.Text) / 100m;
            decimal d4 = (d - d2 - d3) * angka(txtdiskon3.Text) / 100m;
            txttotal.Text = Conversions.ToString(d - d2 - d3 - d4 - angka(txtpotongan.Text));
        }

        /// <summary>Empties the cart for the next sale (after a payment or a park).</summary>
        public void transaksibaru()
        {
            dt.Rows.Clear();
            GridView1.RefreshData();
            TXTNILAITOTAL.Text = Conversions.ToString(0);
            kodeso = "";
            bersihdetail();
            isikonsultasi();
            kodetransaksi();
            txtkodebarang.Focus();
        }

        private static decimal angka(string text)
        {
            decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal value);
            return value;
        }

        /// <summary>Enter in the barcode box: the item with that barcode goes into the cart; an unknown code opens the picker.</summary>
        private void txtnmbarang_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar != '\r' || Operators.CompareString(txtkodebarang.Text, "", false) == 0)
            {
                return;
            }

            // A scan starts a new line: the item left in the entry boxes (a line taken out of the cart, a pick) goes.
            Koneksi.kodebarang = "";
            lblnamabarang.Text = "";
            ISIDATA();
            if (Operators.CompareString(lblnamabarang.Text, "", false) != 0)
            {
                isitabel();
            }
            else
            {
                SimpleButton2_Click(sender, e);
            }
        }

        /// <summary>RETURAN [F3]: the quantity being entered changes sign (a return line), as F3 in the qty box does.</summary>
        private void SimpleButton3_Click(object sender, EventArgs e)
        {
            txtqty.Text = Conversions.ToString(decimal.Negate(angka(txtqty.Text)));
            txtqty.Focus();
        }

        private void TXTNILAITOTAL_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(TXTNILAITOTAL.Text, "", false) == 0)
            {
                TXTNILAITOTAL.Text = Conversions.ToString(0);
            }
        }

        private void TextEdit6_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtharga.Text, "", false) == 0)
            {
                txtharga.Text = Conversions.ToString(0);
            }

            hitungtotal();
        }

        private void txttotal_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txttotal.Text, "", false) == 0)
            {
                txttotal.Text = Conversions.ToString(0);
            }
        }

        private void txtpotongan_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtpotongan.Text, "", false) == 0)
            {
                txtpotongan.Text = Conversions.ToString(0);
            }

            hitungtotal();
        }
    }
}
