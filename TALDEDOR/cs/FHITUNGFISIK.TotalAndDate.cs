/*
 * Keeps the physical-count total displayed as a grouped whole number, and refuses a count date
 * that falls in a closed month. The total handler rewrites its own text, which raises the same
 * event again. The date check reads mstutupbuku through the shared Koneksi command and reader.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;

namespace TALDEDOR
{
    // The two handlers FHITUNGFISIK.cs wires but does not hold (as its VB twin FHITUNGFISIKEDIT has them).
    public partial class FHITUNGFISIK
    {
        /// <summary>The total shows as a whole number with group separators.</summary>
        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            if (TextBox1.Text == "")
            {
                // An empty box becomes "0". Setting the text re-enters this handler, and the
                // number is then formatted on that pass.
                TextBox1.Text = "0";
            }

            if (Versioned.IsNumeric(TextBox1.Text))
            {
                string text = Strings.FormatNumber(Conversions.ToDouble(TextBox1.Text), 0);
                // Text is only assigned when the formatted form differs, so the second event
                // raised by the assignment finds the two equal and stops. For example, 1234567
                // becomes 1,234,567 with the culture's separator, and the caret goes back to the
                // end.
                if (Operators.CompareString(text, TextBox1.Text, false) != 0)
                {
                    TextBox1.Text = text;
                    TextBox1.SelectionStart = TextBox1.Text.Length;
                }
            }
        }

        /// <summary>A date in a closed month (mstutupbuku) is refused and set back to today.</summary>
        private void dttanggal_Leave(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'";
                Koneksi.sqlCommand.Parameters.Clear();
                // The month is compared as two digits and the year as four, for example 03 and
                // 2024.
                Koneksi.sqlCommand.Parameters.AddWithValue("@bulan", Strings.Format(dttanggal.Value, "MM"));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tahun", Strings.Format(dttanggal.Value, "yyyy"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                // HasRows is read before TutupDB, while the reader is still usable.
                bool tutup = Koneksi.sqlReader.HasRows;
                Koneksi.TutupDB();
                if (tutup)
                {
                    Interaction.MsgBox("Sudah Terdapat Tutup Buku", MsgBoxStyle.Information, "Perhatian");
                    // The box is reset to the current date and time, not just to the date.
                    dttanggal.Value = DateAndTime.Now;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // The connection is closed on failure too, before the message is shown.
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }
    }
}
