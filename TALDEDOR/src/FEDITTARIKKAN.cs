/*
 * Edits or records a trtarikkan row through the connection, command and reader shared in Koneksi.
 * On load the form fills three lookups: msanggota rows, msakun accounts whose code starts with 11,
 * and msjenissimpanan types with kunci = '0'. Choosing a type puts that type's minimal value in
 * the amount box and remembers its kodeakunsimpan. Saving refuses an amount above the balance in
 * lblsaldo. Otherwise it inserts a row when the code in TextEdit1 is not yet stored, or updates
 * the existing one, then refreshes FLISTTARIKKAN and closes. kodeotomatis builds the next
 * sequential code for the current month.
 */
using MySql.Data.MySqlClient;
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace TALDEDOR
{
    public partial class FEDITTARIKKAN : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Set from the kodeakunsimpan column each time the lookupeditjenis selection changes, and
        /// written to kodeakunsimpanan on save; while it is still null an empty string is stored
        /// instead.
        /// </summary>
        private string kodeakun;

        /// <summary>
        /// Load is hooked here, but it only fires when the form is first shown, by which time
        /// InitializeComponent has created the controls that the fill methods bind to.
        /// </summary>
        public FEDITTARIKKAN()
        {
            this.Load += new EventHandler(FEDITTARIKKAN_Load);
            InitializeComponent();
        }
        /// <summary>
        /// Builds the next code in TextEdit1 as an 8-character prefix followed by a six-digit
        /// counter. The prefix is TR, the two-digit year, the two-digit month and the last two
        /// characters of Form1.KODE.Caption. Example: in March 2024 with a caption ending 01 the
        /// prefix is TR240301.
        /// </summary>
        public void kodeotomatis()
        {
            string s1 = Strings.Format(DateAndTime.Now, "MM");
            string s2 = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Rows are sorted by their last six characters ascending, so the read loop below ends
            // with TextEdit1 holding the highest existing code for the prefix.
            Koneksi.sqlCommand.CommandText = "Select * from trtarikkan where left(kodetarikkan, 8)= @awalan order by right(kodetarikkan, 6) asc";
            // The command object is shared through Koneksi, so parameters left from an earlier
            // query must be removed before @awalan is added.
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    TextEdit1.Text = Conversions.ToString(Koneksi.sqlReader["kodetarikkan"]);
                }
                // Takes the six counter digits, adds one and keeps only the number, which the
                // branches below left-pad back to six digits; a last code ending 000041 gives 42,
                // then 000042.
                TextEdit1.Text = Conversions.ToString(Conversion.Val(Strings.Right(TextEdit1.Text, 6)) + 1);
                if (Strings.Len(TextEdit1.Text) == 1)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 2)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 3)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 4)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "00" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 5)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "0" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 6)
                {
                    TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + TextEdit1.Text;
                }
            }
            else
            {
                // No code exists yet for this prefix, so the counter starts at 000001.
                TextEdit1.Text = "TR" + s2 + s1 + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
            }
            // The shared reader has to be closed before the shared connection can run another
            // command.
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Binds msjenissimpanan rows to lookupeditjenis, with kodejenissimpanan as the value and
        /// jenissimpanan as the shown text. minimal and kodeakunsimpan stay in the data source so
        /// GetColumnValue can read them later.
        /// </summary>
        public void isisimpanan()
        {
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodejenissimpanan, jenissimpanan, minimal, persen, kodeakunsimpan " +
                    "from msjenissimpanan where kunci = '0'";
                using (var da = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(dt);
            }
            catch (Exception ex)
            {
                // On a failed query the method returns early, so the lookup keeps its previous
                // data source and no row is selected.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }


            var lookup = lookupeditjenis;
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            // Typing in the lookup searches the shown name column rather than the code column.
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();
            Koneksi.sqlReader.Close();
            // Selecting the first row raises EditValueChanged, which fills TextBox1 with that
            // type's minimum and sets kodeakun, so the form opens with a type already chosen.
            lookupeditjenis.ItemIndex = 0;
        }
        /// <summary>
        /// Uses the same binding pattern as isisimpanan for msanggota: kodeanggota is the value and
        /// namaanggota the shown text, while unitkerja and alamat are carried in the data source.
        /// </summary>
        public void isianggota()
        {
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeanggota, namaanggota, unitkerja, alamat from msanggota";
                using (var da = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(dt);
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }


            var lookup = lookupeditanggota;
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();
            Koneksi.sqlReader.Close();
            // Choosing the first row changes the editor's text, which triggers
            // lookupeditanggota_TextChanged and so isisaldo.
            lookupeditanggota.ItemIndex = 0;
        }
        public void isiakun()
        {
            var dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                // Only accounts whose code starts with 11 and whose last character is not a space
                // are offered as kodeakunbayar.
                Koneksi.tabel = "Select kodeakun, namaakun from msakun where left(kodeakun, 2) = '11' and right(kodeakun,1) <> ' '";
                using (var da = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    da.Fill(dt);
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }

            var lookup = lookupakun;
            lookup.Properties.DataSource = null;
            lookup.Properties.DataSource = dt;
            lookup.Properties.ValueMember = dt.Columns[0].ColumnName;
            lookup.Properties.DisplayMember = dt.Columns[1].ColumnName;
            lookup.Properties.AutoSearchColumnIndex = 1;
            lookup.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            lookup.Properties.BestFit();
            Koneksi.sqlReader.Close();
            lookupakun.ItemIndex = 0;
        }
        /// <summary>
        /// Order matters here. The savings type list is filled last, so its first selection, which
        /// runs isisaldo and sets the amount, happens after an msanggota row and an account are
        /// already selected.
        /// </summary>
        private void FEDITTARIKKAN_Load(object sender, EventArgs e)
        {
            isianggota();
            isiakun();
            isisimpanan();
        }

        /// <summary>
        /// Closes only after a Yes answer; nothing is saved.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {

            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Tarikkan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
        /// <summary>
        /// Saves the form as a trtarikkan row keyed by TextEdit1.Text. It inserts when no row has
        /// that code, and otherwise updates every other column of the existing row.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // An amount above the displayed balance is not saved. TextBox1_Leave shows the warning
            // and lowers the amount to the balance, and the user must press save again.
            if (Conversions.ToDecimal(TextBox1.Text) > Conversions.ToDecimal(lblsaldo.Text))
            {
                TextBox1_Leave(sender, e);
                return;
            }
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trtarikkan where kodetarikkan = @kodetarikkan", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodetarikkan", TextEdit1.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            // HasRows tells whether the code already exists; the reader must be closed before
            // either write below can run on the same connection.
            Koneksi.sqlReader.Read();
            if (!Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand(
                        "insert into trtarikkan(kodetarikkan, tanggal, kodejenissimpanan, kodeanggota, jumlah, kodeakunsimpanan, kodeakunbayar, tanggaledit) " +
                        "values(@kodetarikkan, @tanggal, @kodejenissimpanan, @kodeanggota, @jumlah, @kodeakunsimpanan, @kodeakunbayar, @tanggaledit)",
                        Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodetarikkan", TextEdit1.Text);
                    // Dates are sent as text in yyyy-MM-dd HH:mm:ss form, and tanggaledit records
                    // the moment of saving.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejenissimpanan", lookupeditjenis.GetColumnValue("kodejenissimpanan").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", lookupeditanggota.GetColumnValue("kodeanggota").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToString(Conversions.ToDecimal(TextBox1.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunsimpanan", kodeakun ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbayar", lookupakun.GetColumnValue("kodeakun").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                    // On failure the form stays open so the entry can be corrected and saved
                    // again.
                    return;
                }
            }
            // This test reads whichever reader is current. After an insert it is the insert's
            // reader, which has no rows, so the update is skipped. When the lookup found the code,
            // the select's reader is still assigned, so the update runs.
            if (Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand(
                        "update trtarikkan set tanggal = @tanggal, kodejenissimpanan = @kodejenissimpanan, kodeanggota = @kodeanggota, jumlah = @jumlah, " +
                        "kodeakunsimpanan = @kodeakunsimpanan, kodeakunbayar = @kodeakunbayar, tanggaledit = @tanggaledit where kodetarikkan = @kodetarikkan",
                        Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodejenissimpanan", lookupeditjenis.GetColumnValue("kodejenissimpanan").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", lookupeditanggota.GetColumnValue("kodeanggota").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToString(Conversions.ToDecimal(TextBox1.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunsimpanan", kodeakun ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbayar", Conversions.ToString(lookupakun.GetColumnValue("kodeakun")) ?? "");
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodetarikkan", TextEdit1.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex2)
                {
                    Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                    return;
                }
            }
            // Closes the reader of the last statement run, then refreshes the list on
            // FLISTTARIKKAN so the saved change shows there before this form closes.
            Koneksi.sqlReader.Close();
            TALDEDOR.My.MyProject.Forms.FLISTTARIKKAN.data_record();
            Close();
        }

        /// <summary>
        /// Picking a savings type replaces any typed amount with that type's minimal value and
        /// records its kodeakunsimpan for saving.
        /// </summary>
        private void lookupeditjenis_EditValueChanged(object sender, EventArgs e)
        {
            TextBox1.Text = Conversions.ToString(lookupeditjenis.GetColumnValue("minimal"));
            kodeakun = Conversions.ToString(lookupeditjenis.GetColumnValue("kodeakunsimpan"));
        }
        /// <summary>
        /// Any change to the shown msanggota entry runs isisaldo again, including the selection
        /// made during load.
        /// </summary>
        private void lookupeditanggota_TextChanged(object sender, EventArgs e)
        {
            isisaldo();
        }

        /// <summary>
        /// Changing the savings type also runs isisaldo again, so both selections feed it.
        /// </summary>
        private void lookupeditjenis_TextChanged(object sender, EventArgs e)
        {
            isisaldo();
        }

        /// <summary>
        /// Caps the amount at the displayed balance, whether focus leaves the box or save is
        /// pressed with too high an amount. Example: with a balance of 500000 and an amount of
        /// 750000, the warning shows and the amount becomes 500000.
        /// </summary>
        private void TextBox1_Leave(object sender, EventArgs e)
        {
            // Non-numeric text is left as it is, with no message.
            if (!Information.IsNumeric(TextBox1.Text))
                return;
            decimal tarikkan = Conversions.ToDecimal(TextBox1.Text);
            decimal saldo = Conversions.ToDecimal(lblsaldo.Text);
            if (tarikkan > saldo)
            {
                Interaction.MsgBox("Saldo Tidak Mencukupi", MsgBoxStyle.Information, "Peringatan");
                TextBox1.Text = lblsaldo.Text;
            }
        }

        /// <summary>
        /// The picker's date is read only when saving, so a change needs no handling here.
        /// </summary>
        private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
        {

        }
    }
}
