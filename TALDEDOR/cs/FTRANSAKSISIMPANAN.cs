/*
 * Records a member's savings deposit. On load the member, cash account and savings kind lookups
 * are filled, each starting on its first row. Picking a kind presets the amount to that kind's
 * minimum and keeps its savings account in kodeakun. SIMPAN writes one row as an insert-or-update,
 * then reloads the list on FLISTSIMPANAN and closes. Any failure shows the exception and leaves
 * the form open with its input.
 */
using System;
using System.Data;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// Deposit editor of FLISTSIMPANAN, the twin of FEDITTARIKKAN: writes trsimpanan with the savings kind's account
    /// (kodeakunsimpanan) and the cash account (kodeakunbayar) the journal view posts.
    /// </summary>
    public partial class FTRANSAKSISIMPANAN : XtraForm
    {
        /// <summary>
        /// The savings account of the chosen kind, stored as kodeakunsimpanan. Only
        /// lookupeditjenis_EditValueChanged sets it, and it is null until a kind is picked.
        /// </summary>
        private string kodeakun;

        public FTRANSAKSISIMPANAN()
        {
            Load += FTRANSAKSISIMPANAN_Load;
            InitializeComponent();
        }

        /// <summary>The next deposit code: SM + yy + MM + the user code's last two characters + six digits.</summary>
        public void kodeotomatis()
        {
            // The prefix is 8 characters (2 + 2 + 2 + 2), which matches the left(kodesimpanan, 8)
            // filter below. Numbering therefore runs separately for each year, month and user
            // suffix.
            string awalan = "SM" + Strings.Format(DateAndTime.Now, "yy") + Strings.Format(DateAndTime.Now, "MM") + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2);
            DataTable dt = KoperasiHelper.Data("select max(right(kodesimpanan, 6)) from trsimpanan where left(kodesimpanan, 8) = @awalan", "@awalan", awalan);
            // Example: if the highest six-digit tail under the prefix is 000041, Val gives 41 and
            // the new code ends 000042. With no match the max is null, Val reads it as 0, and the
            // code ends 000001.
            TextEdit1.Text = awalan + Strings.Format(Conversion.Val(Convert.ToString(dt.Rows[0][0])) + 1, "000000");
        }

        private static void isilookup(LookUpEdit lookup, DataTable dt)
        {
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();
            // Selecting the first row gives each lookup a starting value. For lookupeditjenis this
            // raises EditValueChanged, which presets the amount and kodeakun.
            lookup.ItemIndex = 0;
        }

        private void FTRANSAKSISIMPANAN_Load(object sender, EventArgs e)
        {
            isilookup(lookupeditanggota, KoperasiHelper.Data("select kodeanggota, namaanggota, unitkerja, alamat from msanggota"));
            // Only account codes that start with 11 and do not end in a space are offered as the
            // paying cash account.
            isilookup(lookupakun, KoperasiHelper.Data("select kodeakun, namaakun from msakun where left(kodeakun, 2) = '11' and right(kodeakun,1) <> ' '"));
            // The minimal and kodeakunsimpan columns must stay in this query, because
            // lookupeditjenis_EditValueChanged reads them from the selected row.
            isilookup(lookupeditjenis, KoperasiHelper.Data("select kodejenissimpanan, jenissimpanan, minimal, persen, kodeakunsimpan from msjenissimpanan"));
        }

        private void lookupeditjenis_EditValueChanged(object sender, EventArgs e)
        {
            TextBox1.Text = Convert.ToString(lookupeditjenis.GetColumnValue("minimal"));
            kodeakun = Convert.ToString(lookupeditjenis.GetColumnValue("kodeakunsimpan"));
        }

        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            try
            {
                Koneksi.bukaDB();
                // When the insert hits an existing key, that row is updated instead. Saving a code
                // that is already there therefore edits the deposit rather than failing.
                Koneksi.sqlCommand = new MySqlCommand(
                    "insert into trsimpanan(kodesimpanan, tanggal, kodejenissimpanan, kodeanggota, jumlah, kodeakunsimpanan, kodeakunbayar, tanggaledit) " +
                    "values(@kodesimpanan, @tanggal, @kodejenissimpanan, @kodeanggota, @jumlah, @kodeakunsimpanan, @kodeakunbayar, @tanggaledit) " +
                    "on duplicate key update tanggal = @tanggal, kodejenissimpanan = @kodejenissimpanan, kodeanggota = @kodeanggota, jumlah = @jumlah, " +
                    "kodeakunsimpanan = @kodeakunsimpanan, kodeakunbayar = @kodeakunbayar, tanggaledit = @tanggaledit", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodesimpanan", TextEdit1.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodejenissimpanan", Convert.ToString(lookupeditjenis.GetColumnValue("kodejenissimpanan")));
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", Convert.ToString(lookupeditanggota.GetColumnValue("kodeanggota")));
                // Amount text that is not a number makes ToDecimal throw before anything is
                // written, and the catch below handles it.
                Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToDecimal(TextBox1.Text));
                // With no kind chosen, kodeakun is null and the account code is stored as an empty
                // string rather than NULL.
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunsimpanan", kodeakun ?? "");
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbayar", Convert.ToString(lookupakun.GetColumnValue("kodeakun")));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlCommand.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }
            // Reached only after a successful write. The list reloads before the form closes so
            // the saved deposit shows.
            My.MyProject.Forms.FLISTSIMPANAN.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Simpanan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
