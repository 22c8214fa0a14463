using System;
using System.Data;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using TALDEDOR.My;

namespace TALDEDOR
{
    /// <summary>What the clinic screens share: the next code, lookups, the edit history (xyz).</summary>
    internal static class KlinikHelper
    {
        /// <summary>A command on the shared connection; parameters come in name, value pairs.</summary>
        static MySqlCommand Perintah(string sql, object[] nilai)
        {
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
    }
}
