using System;
using System.Data;
using System.Globalization;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    // The helpers and designer-wired handlers FEDITJURNAL.cs calls but does not define.
    public partial class FEDITJURNAL
    {
        /// <summary>Total of the debit lines (ListView1, column 2) into txtjumlahdebet.</summary>
        public void HITUNGTOTALD()
        {
            this.txtjumlahdebet.Text = Strings.FormatNumber(Total(this.ListView1), 0);
        }

        /// <summary>Total of the credit lines (ListView2, column 2) into txtjumlahkredit.</summary>
        public void HITUNGTOTALK()
        {
            this.txtjumlahkredit.Text = Strings.FormatNumber(Total(this.ListView2), 0);
        }

        private static decimal Total(ListView lines)
        {
            decimal total = 0m;
            foreach (ListViewItem line in lines.Items)
            {
                total += Conversions.ToDecimal(line.SubItems[2].Text);
            }
            return total;
        }

        /// <summary>The types (ComboBox3) vwakunjurnal offers for the journal in ComboBox2; choosing one loads the accounts.</summary>
        public void isitipejurnal()
        {
            this.ComboBox3.Items.Clear();
            this.ComboBox3.Items.AddRange(Daftar("select distinct tipe from vwakunjurnal where jurnal = @jurnal order by tipe", this.ComboBox2.Text));
            if (this.ComboBox3.Items.Count > 0)
            {
                this.ComboBox3.SelectedIndex = 0;
            }
        }

        /// <summary>The subjects offered in ComboBox1: those used before, the suppliers and the customers.</summary>
        public void isisubjek()
        {
            this.ComboBox1.Items.Clear();
            this.ComboBox1.Items.AddRange(Daftar("select subjek from trjurnalheader where subjek <> '' union select namasupplier from mssupplier where dlt = '0' union select namapelanggan from mspelanggan where dlt = '0' order by 1", null));
        }

        private static object[] Daftar(string sql, string jurnal)
        {
            DataTable dataTable = new DataTable();
            try
            {
                Koneksi.bukaDB();
                using (MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(sql, Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jurnal", jurnal ?? "");
                    mySqlDataAdapter.Fill(dataTable);
                }
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            }
            object[] items = new object[dataTable.Rows.Count];
            for (int i = 0; i < items.Length; i++)
            {
                items[i] = Conversions.ToString(dataTable.Rows[i][0]);
            }
            return items;
        }

        /// <summary>False, after telling the user, when the month of DateTimePicker1 is closed in mstutupbuku.</summary>
        private bool PeriodeTerbuka()
        {
            try
            {
                Koneksi.bukaDB();
                using (MySqlCommand cmd = new MySqlCommand("select count(*) from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'", Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@bulan", Strings.Format(this.DateTimePicker1.Value, "MM"));
                    cmd.Parameters.AddWithValue("@tahun", Strings.Format(this.DateTimePicker1.Value, "yyyy"));
                    if (Convert.ToInt32(cmd.ExecuteScalar()) == 0)
                    {
                        return true;
                    }
                }
                Interaction.MsgBox("Sudah Terdapat Tutup Buku", MsgBoxStyle.Information, "Perhatian");
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            }
            return false;
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            if (!this.PeriodeTerbuka())
            {
                this.DateTimePicker1.Value = DateAndTime.Now;
            }
        }

        /// <summary>Shows an amount with thousands separators as it is typed, as the VB screens do: a caret left at 0
        /// (where assigning Text puts it, as bersihdetail1/2 do after a line is added) goes to the end.</summary>
        private static void FormatAngka(TextBox box)
        {
            if (box.Text == "")
            {
                box.Text = "0";
            }
            double value;
            string text = double.TryParse(box.Text, NumberStyles.Number, CultureInfo.CurrentCulture, out value) ? Strings.FormatNumber(value, 0) : box.Text;
            if (text != box.Text)
            {
                box.Text = text;
            }
            if (box.SelectionStart == 0)
            {
                box.SelectionStart = box.Text.Length;
            }
        }

        /// <summary>The amount boxes. For a click, double-click or drag on the pixel column where a one-digit amount
        /// ends, Mono's hit test puts the caret one past the text, where the next key or the double-click's word
        /// selection throws; the boxes move such a hit one pixel left, where the caret lands at the end of the text.</summary>
        private class KotakAngka : TextBox
        {
            protected override void WndProc(ref Message m)
            {
                if ((m.Msg == 0x200 || m.Msg == 0x201 || m.Msg == 0x203) && (short)(long)m.LParam == GetPositionFromCharIndex(TextLength).X)
                {
                    m.LParam = new IntPtr((long)m.LParam - 1);
                }
                base.WndProc(ref m);
            }
        }

        private void txtdebet_TextChanged(object sender, EventArgs e)
        {
            FormatAngka(this.txtdebet);
        }

        private void txtkredit_TextChanged(object sender, EventArgs e)
        {
            FormatAngka(this.txtkredit);
        }

        private void txtjumlahdebet_TextChanged(object sender, EventArgs e)
        {
            FormatAngka(this.txtjumlahdebet);
        }

        private void txtjumlahkredit_TextChanged(object sender, EventArgs e)
        {
            FormatAngka(this.txtjumlahkredit);
        }
    }
}
