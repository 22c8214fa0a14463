/*
 * Builds the next voucher code and writes the form's fields into msvoucher, choosing an insert or
 * an update by whether that code is already stored. kodeotomatis has to run before a new voucher
 * is typed in, since it fills the code, both dates, the amount and the note. Button1 then checks
 * the amount, writes through the shared Koneksi connection, reloads every open FLISTVOUCHER and
 * closes. Button2 closes without saving.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// Issues a voucher (TAMBAH: kodeotomatis, then SIMPAN inserts) or changes one (EDIT: FLISTVOUCHER fills the
    /// boxes, SIMPAN updates). A new voucher is stored with status 'Y'; FLISTVOUCHER refuses to delete one whose
    /// status is 'N' (used).
    /// </summary>
    public partial class FEDITVOUCHER : DevExpress.XtraEditors.XtraForm
    {
        public FEDITVOUCHER()
        {
            InitializeComponent();
            Button1.Click += Button1_Click;
            Button2.Click += (s, e) => Close();
        }

        public void kodeotomatis()
        {
            // The prefix is "VC", the two-digit year, the month and the last two characters of
            // Form1's KODE caption. With a two-character tail it is eight characters long, which
            // is what left(kodevoucher, 8) in the query compares against.
            string awalan = "VC" + Strings.Format(DateAndTime.Now, "yy") + Strings.Format(DateAndTime.Now, "MM") + Strings.Right(Conversions.ToString(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption), 2);
            Koneksi.bukaDB();
            using (var cmd = new MySqlCommand("select max(right(kodevoucher, 6)) from msvoucher where left(kodevoucher, 8) = @awalan", Koneksi.sqlConnection))
            {
                cmd.Parameters.AddWithValue("@awalan", awalan);
                // Val turns an empty result into 0, so the first voucher with a new prefix gets
                // 000001. If the highest stored code ends in 000041, the next one ends in 000042.
                TextBox1.Text = awalan + (Conversion.Val(Convert.ToString(cmd.ExecuteScalar())) + 1).ToString("000000");
            }
            DateTimePicker1.Value = DateTime.Today;
            // A new voucher expires one month after today by default.
            DateTimePicker2.Value = DateTime.Today.AddMonths(1);
            TextBox2.Text = "0";
            TextBox3.Text = "";
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // An empty code, an amount that is not a decimal, or an amount of zero or less stops
            // the save here, before the database is touched.
            if (TextBox1.Text == "" || !decimal.TryParse(TextBox2.Text, out decimal nominal) || nominal <= 0)
            {
                Interaction.MsgBox("ISI NOMINAL VOUCHER!", MsgBoxStyle.Exclamation);
                return;
            }
            try
            {
                Koneksi.bukaDB();
                string sql = "insert into msvoucher (kodevoucher, tanggal, exp, nominal, keterangan, status, dlt) values (@kodevoucher, @tanggal, @exp, @nominal, @keterangan, 'Y', '0')";
                using (var cek = new MySqlCommand("select count(*) from msvoucher where kodevoucher = @kodevoucher", Koneksi.sqlConnection))
                {
                    cek.Parameters.AddWithValue("@kodevoucher", TextBox1.Text);
                    // An existing code is updated in place, and its status and dlt columns are
                    // left as they are. Only a new code gets status 'Y' and dlt '0'.
                    if (Convert.ToInt32(cek.ExecuteScalar()) > 0)
                        sql = "update msvoucher set tanggal = @tanggal, exp = @exp, nominal = @nominal, keterangan = @keterangan where kodevoucher = @kodevoucher";
                }
                // Both statements use the same parameter names, so one set of parameters serves
                // either branch.
                using (var cmd = new MySqlCommand(sql, Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@kodevoucher", TextBox1.Text);
                    cmd.Parameters.AddWithValue("@tanggal", DateTimePicker1.Value.Date);
                    cmd.Parameters.AddWithValue("@exp", DateTimePicker2.Value.Date);
                    cmd.Parameters.AddWithValue("@nominal", nominal);
                    cmd.Parameters.AddWithValue("@keterangan", TextBox3.Text);
                    cmd.ExecuteNonQuery();
                }
            }
            catch (Exception ex)
            {
                // On an error the form stays open with its values, and no list is reloaded.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical);
                return;
            }
            // ToList takes a copy of the matching forms first, so the loop does not walk OpenForms
            // directly while each list reloads.
            foreach (var list in Application.OpenForms.OfType<FLISTVOUCHER>().ToList())
                list.data_record();
            Close();
        }
    }
}
