using System;
using System.Data;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using TALDEDOR.My;

namespace TALDEDOR
{
    /// <summary>What the clinic screens share: the next code, lookups, the edit history (xyz), the user's rights and closed months.</summary>
    internal static class KlinikHelper
    {
        /// <summary>A command on the shared connection; parameters come in name, value pairs.</summary>
        static MySqlCommand Perintah(string sql, object[] nilai)
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            var cmd = new MySqlCommand(sql, Koneksi.sqlConnection);
            for (int i = 0; i + 1 < nilai.Length; i += 2) cmd.Parameters.AddWithValue((string)nilai[i], nilai[i + 1]);
            return cmd;
        }

        /// <summary>The rows of a query.</summary>
        internal static DataTable Tabel(string sql, params object[] nilai)
        {
            var dt = new DataTable();
            using (var cmd = Perintah(sql, nilai))
            using (var da = new MySqlDataAdapter(cmd)) da.Fill(dt);
            return dt;
        }

        /// <summary>Runs an insert/update/delete.</summary>
        internal static void Jalankan(string sql, params object[] nilai)
        {
            using (var cmd = Perintah(sql, nilai)) cmd.ExecuteNonQuery();
        }

        /// <summary>prefix + the running number after the highest code of that prefix in tabel.kolom, digits wide.</summary>
        internal static string KodeBaru(string tabel, string kolom, string prefix, int digits)
        {
            var dt = Tabel("select max(" + kolom + ") from " + tabel + " where left(" + kolom + ", " + prefix.Length + ") = @prefix and length(" + kolom + ") = " + (prefix.Length + digits), "@prefix", prefix);
            return prefix + (Conversion.Val(Strings.Mid(Convert.ToString(dt.Rows[0][0]), prefix.Length + 1)) + 1).ToString(new string('0', digits));
        }

        /// <summary>Value column = first column, display = second.</summary>
        internal static void IsiLookUp(LookUpEdit look, DataTable dt)
        {
            look.Properties.DataSource = dt;
            look.Properties.ValueMember = dt.Columns[0].ColumnName;
            look.Properties.DisplayMember = dt.Columns[1].ColumnName;
            look.Properties.AutoSearchColumnIndex = 1;
        }

        internal static void Histori(string kodetransaksi, string status)
        {
            Jalankan("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)",
                "@kodepengguna", (string)MyProject.Forms.Form1.KODE.Caption, "@namapengguna", (string)MyProject.Forms.Form1.NAMA.Caption,
                "@kodetransaksi", kodetransaksi, "@status", status, "@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
        }

        /// <summary>1 when the logged-in user may add, edit and delete on the list named form: an OWNER always, another user
        /// when tr_form_akses gives LIHAT = 1 for that name (read as Form1.MUNCULTOMBOL reads it), else 0.</summary>
        internal static int Hak(string form)
        {
            string peran = MyProject.Forms.Form1.HAKAKSES.Caption ?? "";
            if (string.Equals(peran.Trim(), "OWNER", StringComparison.OrdinalIgnoreCase)) return 1;
            var dt = Tabel("select min(ifnull(LIHAT,0)) from tr_form_akses where kodepengguna = @u and trim(FORM) = @form",
                "@u", (string)MyProject.Forms.Form1.KODE.Caption, "@form", form);
            return Convert.ToString(dt.Rows[0][0]) == "1" ? 1 : 0;
        }

        /// <summary>True when the month is closed (an active mstutupbuku row).</summary>
        internal static bool TutupBuku(int bulan, object tahun)
        {
            var dt = Tabel("select count(*) from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'",
                "@bulan", Strings.Format(bulan, "00"), "@tahun", Convert.ToString(tahun));
            return Convert.ToInt32(dt.Rows[0][0]) > 0;
        }
    }
}
