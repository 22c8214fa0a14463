/*
 * Loads loan installments dated on or before the picked date from vwlisthutangangsuran into a
 * DevExpress grid, grouped per loan, borrower and installment number, and saves them as one
 * penalty batch: a header row in trdendaheader plus one trdendadetail row per grid row. On load,
 * datarecord fills the grid, kodeotomatis puts the next batch code in txtkode, isiakun reads two
 * account codes from mssetupakun into the public fields, footer sums are attached, and hitung
 * copies the penalty footer total into TextBox2. The save button reruns hitung and isiakun, writes
 * only when the code is not yet in trdendaheader, then closes the form and refreshes the list
 * form. All queries share Koneksi's command, reader and connection, so the shared reader is closed
 * before another command runs on it.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public partial class FPERHITUNGANDENDA : DevExpress.XtraEditors.XtraForm
    {

        /// <summary>
        /// Filled by isiakun from the mssetupakun row described as 'KODE AKUN PIUTANG' and saved
        /// into the header's kodeakundenda column; with several matching rows the last one read
        /// wins, and with none the field keeps its previous value.
        /// </summary>
        public string KODEAKUNDENDA;
        /// <summary>
        /// Filled by isiakun from the 'KODE AKUN PENGHASILAN' row and saved into the header's
        /// kodeakunpenghasilan column, with the same last-row-wins rule.
        /// </summary>
        public string KODEAKUNPENGHASILANDENDA;

        public FPERHITUNGANDENDA()
        {
            // Only subscribes the handler; Load fires later, once InitializeComponent has built
            // GridView1 and the other controls that the handler uses.
            Load += FPERHITUNGANDENDA_Load;
            InitializeComponent();
        }

        public void datarecord()
        {
            try
            {
                Koneksi.bukaDB();
                // The denda column is a second sum of angsuranbunga, so each row's penalty equals
                // its summed interest and the penalty footer total equals the interest total.
                MySql.Data.MySqlClient.MySqlDataAdapter AA = new MySql.Data.MySqlClient.MySqlDataAdapter("select kodepinjaman, angsuranke, tanggal, kodepeminjam, namapeminjam, alamat, sum(angsuranpokok) as angsuranpokok, sum(angsuranbunga) as angsuranbunga, sum(totalangsuran) as totalangsuran, sum(angsuranbunga) as denda from vwlisthutangangsuran where tanggal <= @tanggal group by kodepinjaman, kodepeminjam, namapeminjam, alamat, angsuranke", Koneksi.konek);
                // The cutoff is sent as text that includes the time part, so rows are compared
                // against the picker's full date and time, not just its day.
                AA.SelectCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                DataTable DT = new DataTable();
                AA.Fill(DT);
                // The column lookups below go by field name and rely on the grid having columns
                // for the bound table's fields.
                txtdenda.DataSource = DT;
                GridView1.Columns["angsuranpokok"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["angsuranpokok"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["angsuranbunga"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["angsuranbunga"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["totalangsuran"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["totalangsuran"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["denda"].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns["denda"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // The error is only shown; the grid keeps whatever it held before and Read_only
                // below still runs.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            // Runs outside the try so the columns are locked even when the query fails.
            Read_only();
        }

        public void Read_only()
        {
            // Locks every column so the loaded figures cannot be edited in the grid before they
            // are saved.
            int loopTo = GridView1.Columns.Count - 1;
            for (int i = 0; i <= loopTo; i += 1)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void kodeotomatis()
        {
            // The code is "DD", two-digit year, month, the last two characters of Form1's KODE
            // caption, then a six-digit counter; the first eight characters form the prefix
            // matched at 65.
            var bulan = Strings.Format(DateTime.Now, "MM");
            var tahun = Strings.Format(DateTime.Now, "yy");
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // The counter is always six zero-padded digits, so text order equals numeric order and
            // the loop at 71 leaves the highest existing code in txtkode.
            Koneksi.sqlCommand.CommandText = "Select * from trdendaheader where left(kodedenda, 8)= @awalan order by right(kodedenda, 6) asc";
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@awalan", "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read())
                    txtkode.Text = Conversions.ToString(Koneksi.sqlReader["kodedenda"]);
                // Example: a last code ending in 000041 gives Val 41, plus 1 is 42, length 2, so
                // the branch below pads it with four zeros to 000042. A seven-digit result matches
                // no branch and stays an unpadded number.
                txtkode.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkode.Text, 6)) + 1);
                if (Strings.Len(txtkode.Text) == 1)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + txtkode.Text + "";
                else if (Strings.Len(txtkode.Text) == 2)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + txtkode.Text + "";
                else if (Strings.Len(txtkode.Text) == 3)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "000" + txtkode.Text + "";
                else if (Strings.Len(txtkode.Text) == 4)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "00" + txtkode.Text + "";
                else if (Strings.Len(txtkode.Text) == 5)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "0" + txtkode.Text + "";
                else if (Strings.Len(txtkode.Text) == 6)
                    txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + txtkode.Text + "";
            }
            else
            {
                // No code with this prefix yet, so the counter starts at 000001.
                txtkode.Text = "DD" + tahun + bulan + Strings.Right(TALDEDOR.My.MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
            }
            // Closing the reader and clearing parameters leaves the shared command free for the
            // next query.
            Koneksi.sqlReader.Close();
            Koneksi.sqlCommand.Parameters.Clear();
        }

        public void isiakun()
        {
            // Closes the shared reader first, because a connection cannot run another reader while
            // one is still open on it.
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PERHITUNGAN DENDA' and deskripsi = 'KODE AKUN PENGHASILAN'";
            // The while loop keeps the kodeakun of the last row read.
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read())
                    KODEAKUNPENGHASILANDENDA = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }

            // The same steps repeat for the receivable account, which goes into KODEAKUNDENDA.
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PERHITUNGAN DENDA' and deskripsi = 'KODE AKUN PIUTANG'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows == true)
            {
                while (Koneksi.sqlReader.Read())
                    KODEAKUNDENDA = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// The order matters: datarecord must create the grid columns before summaries are attached
        /// to them, and hitung must run last because it reads the penalty footer sum.
        /// </summary>
        private void FPERHITUNGANDENDA_Load(object sender, EventArgs e)
        {
            datarecord();
            kodeotomatis();
            isiakun();
            var gv = this.GridView1;
            gv.OptionsView.ShowFooter = true;
            // Each amount column gets a footer total and a matching group total, both shown with
            // two decimals.
            gv.Columns["angsuranpokok"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranpokok", "{0:n2}");
            gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranpokok", gv.Columns["angsuranpokok"], "{0:n2}");
            gv.Columns["angsuranbunga"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranbunga", "{0:n2}");
            gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "angsuranbunga", gv.Columns["angsuranbunga"], "{0:n2}");
            gv.Columns["totalangsuran"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "totalangsuran", "{0:n2}");
            gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "totalangsuran", gv.Columns["totalangsuran"], "{0:n2}");
            gv.Columns["denda"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "denda", "{0:n2}");
            gv.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "denda", gv.Columns["denda"], "{0:n2}");
            gv = null;
            // Reads Summary[0] of the denda column, the footer sum added at 137.
            hitung();
        }

        private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
        {
            // Only the grid is reloaded; TextBox2 is recomputed when Button1_Click calls hitung
            // before saving.
            datarecord();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Apakah Anda mau keluar dari aplikasi perhitungan denda?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                this.Close();
            }
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // Refreshes the total and the account codes so the header matches the grid as it is
            // now.
            hitung();
            isiakun();
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("Select * from trdendaheader where kodedenda = @kode", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kode", txtkode.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // HasRows is true when the code already exists in trdendaheader; only a new code is
            // written, and an existing one gets the message in the else branch.
            if ((Koneksi.sqlReader.HasRows == true ? -1 : 0) == 0)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // TextBox2 goes through ToDecimal first, so text that is not a number throws
                    // here and is reported by the catch below.
                    Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trdendaheader(kodedenda, tanggal, totaldenda, kodeakundenda, kodeakunpenghasilan, tanggaledit) values(@kode, @tanggal, @totaldenda, @kodeakundenda, @kodeakunpenghasilan, @tanggaledit)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kode", txtkode.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@totaldenda", Conversions.ToString(Conversions.ToDecimal(TextBox2.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakundenda", KODEAKUNDENDA);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpenghasilan", KODEAKUNPENGHASILANDENDA);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateTime.Now, "yyyy-MM-dd HH:mm:ss"));
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }

                // The insert ran through ExecuteReader, so its reader must be closed before the
                // next command.
                Koneksi.sqlReader.Close();
                try
                {
                    // Removes any detail rows already stored under this code before the rows below
                    // are inserted.
                    Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trdendadetail where kodedenda = @kode", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kode", txtkode.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }

                Koneksi.sqlReader.Close();
                // RowCount counts the rows currently shown by the view, so each row visible in the
                // grid becomes one detail row.
                int loopTo = GridView1.RowCount - 1;
                for (int i = 0; i <= loopTo; i += 1)
                {
                    try
                    {
                        // Every detail row is stored with status 'KREDIT'; the grid's amounts fill
                        // the tunggakan columns.
                        Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trdendadetail(kodedenda, kodepeminjam, angsuranke, tanggal, tunggakanpokok, tunggakanbunga, totaltunggakan, denda, tanggaledit, status) values(@kode, @kodepeminjam, @angsuranke, @tanggal, @tunggakanpokok, @tunggakanbunga, @totaltunggakan, @denda, @tanggaledit, 'KREDIT')", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kode", txtkode.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", GridView1.GetRowCellValue(i, "kodepeminjam").ToString());
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", GridView1.GetRowCellValue(i, "angsuranke").ToString());
                        // The date goes in as the cell value's ToString text, so its format
                        // follows the current culture settings.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", GridView1.GetRowCellValue(i, "tanggal").ToString());
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tunggakanpokok", Conversions.ToString(Conversions.ToDecimal(GridView1.GetRowCellValue(i, "angsuranpokok").ToString())));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tunggakanbunga", Conversions.ToString(Conversions.ToDecimal(GridView1.GetRowCellValue(i, "angsuranbunga").ToString())));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totaltunggakan", Conversions.ToString(Conversions.ToDecimal(GridView1.GetRowCellValue(i, "totalangsuran").ToString())));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@denda", Conversions.ToString(Conversions.ToDecimal(GridView1.GetRowCellValue(i, "denda").ToString())));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateTime.Now, "yyyy-MM-dd HH:mm:ss"));
                        // Each row is inserted on its own; a failing row shows the exception and
                        // the loop moves on to the next.
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
                    }

                    Koneksi.sqlReader.Close();
                }

                Koneksi.sqlReader.Close();
            }
            else
            {
                Interaction.MsgBox("Data tidak bisa diedit, mohon request bagian teknis!", MsgBoxStyle.Critical, null);
            }

            // The form closes in both branches, and the list form's data_record then reloads its
            // records.
            this.Close();
            TALDEDOR.My.MyProject.Forms.FLISTPERHITUNGANDENDA.data_record();
        }

        public void hitung()
        {
            // Needs the footer summary added in Load; called before that, Summary[0] does not
            // exist.
            TextBox2.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns["denda"].Summary[0].SummaryValue));
        }
    }
}
