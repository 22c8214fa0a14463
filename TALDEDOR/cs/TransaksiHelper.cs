using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// What the C# screens share for their documents: the closed-month check (mstutupbuku) and the user's right to
    /// add, edit and delete on a list.
    /// </summary>
    internal static class TransaksiHelper
    {
        /// <summary>True when the month has been closed (an active row in mstutupbuku).</summary>
        public static bool Tertutup(int bulan, int tahun)
        {
            Koneksi.bukaDB();
            using (var cmd = new MySqlCommand("select count(*) from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@bulan", bulan.ToString("00"));
                cmd.Parameters.AddWithValue("@tahun", tahun.ToString());
                return Conversions.ToInteger(cmd.ExecuteScalar()) > 0;
            }
        }

        /// <summary>A date box's Leave: a date in a closed month is refused and set back to today.</summary>
        public static void CekTanggal(DateTimePicker tanggal)
        {
            if (!Tertutup(tanggal.Value.Month, tanggal.Value.Year)) return;
            Interaction.MsgBox("Sudah Terdapat Tutup Buku", MsgBoxStyle.Information, "Perhatian");
            tanggal.Value = DateAndTime.Now;
        }

        /// <summary>The logged-in user's right on a form, as Form1.MUNCULTOMBOL reads it: OWNER always, else LIHAT = 1 in tr_form_akses.</summary>
        public static bool Hak(string namaForm)
        {
            var form1 = My.MyProject.Forms.Form1;
            if (string.Equals(Convert.ToString(form1.HAKAKSES.Caption).Trim(), "OWNER", StringComparison.OrdinalIgnoreCase)) return true;
            Koneksi.bukaDB();
            using (var cmd = new MySqlCommand("select min(ifnull(LIHAT,0)) from tr_form_akses where kodepengguna = @kode and trim(FORM) = @form", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@kode", Convert.ToString(form1.KODE.Caption));
                cmd.Parameters.AddWithValue("@form", namaForm);
                object lihat = cmd.ExecuteScalar();
                return !Convert.IsDBNull(lihat) && Conversions.ToInteger(lihat) == 1;
            }
        }
    }
}
