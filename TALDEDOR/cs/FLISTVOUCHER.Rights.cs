using System;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FLISTVOUCHER
    {
        /// <summary>
        /// Fills HAKTAMBAH/HAKEDIT/HAKHAPUS from the user's VOUCHER right (tr_form_akses keeps one LIHAT per form;
        /// OWNER has every right) and enables TAMBAH, EDIT and HAPUS by it.
        /// </summary>
        private void button()
        {
            int hak = 0;
            if (string.Equals(Convert.ToString(TALDEDOR.My.MyProject.Forms.Form1.HAKAKSES.Caption).Trim(), "OWNER", StringComparison.OrdinalIgnoreCase))
                hak = 1;
            else
            {
                Koneksi.bukaDB();
                using (var cmd = new MySqlCommand("select MIN(IFNULL(LIHAT,0)) from tr_form_akses where kodepengguna = @u and TRIM(FORM) = 'VOUCHER'", Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@u", Convert.ToString(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption));
                    object v = cmd.ExecuteScalar();
                    hak = v == null || v is DBNull ? 0 : Convert.ToInt32(v);
                }
            }
            HAKTAMBAH = HAKEDIT = HAKHAPUS = hak;
            brtambah.Enabled = HAKTAMBAH == 1;
            bredit.Enabled = HAKEDIT == 1;
            brhapus.Enabled = HAKHAPUS == 1;
        }
    }
}
