/*
 * Records a member's loan installment payment in MySQL. When the form loads it sets up the list
 * columns and fills the member and cash-account pickers. Choosing a member loads that member's
 * unpaid ('KREDIT') installments into ListView1, and checking rows keeps txttotal equal to the sum
 * of the checked totals. Saving looks up the posting accounts in mssetupakun and then either
 * inserts a new payment header with its detail rows, marking the checked installments 'LUNAS' in
 * one transaction, or updates an existing header. All database work goes through the shared state
 * in Koneksi (connection, command, reader, dataset), so each step closes the shared reader before
 * the next command runs.
 */
using System;
using System.Data;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using TALDEDOR;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FPEMBAYARANANGSURAN : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Row buffer reused for every ListView row in datarecord; it is never cleared, and only
        /// the first six slots are written because the query returns six columns.
        /// </summary>
        private string[] itemcool;
        /// <summary>
        /// Account codes read from mssetupakun by isiakunpiutang and written into every detail row
        /// on save; they keep their previous value (null at first) when the setup row is missing.
        /// </summary>
        private string kodeakunpiutang;
        private string kodeakunbunga;

        public FPEMBAYARANANGSURAN()
        {
            // The Load handler is attached before InitializeComponent so that form setup runs once
            // the controls exist.
            Load += new System.EventHandler(FPEMBAYARANANGSURAN_Load);
            itemcool = new string[101];
            InitializeComponent();
        }
        /// <summary>
        /// Reloads ListView1 with the selected member's installments that are still 'KREDIT',
        /// oldest due date first; installments set to 'LUNAS' on save no longer appear.
        /// </summary>
        public void datarecord()
        {
            try
            {
                // The column order fixes the sub-item indexes used elsewhere: 0 loan code, 1 due
                // date, 2 principal, 3 interest, 4 total, 5 installment number. ItemChecked reads
                // index 4, and Button1_Click reads 0 to 5. The amounts come back as text already
                // formatted by MySQL FORMAT(x,0).
                Koneksi.sqlCommand = new MySqlCommand("select kodepinjaman, tanggalangsuran, format(angsuranpokok,0), format(angsuranbunga,0), format(totalangsuran,0), Angsuranke from trangsuran where kodepeminjam = @kodepeminjam and status ='KREDIT' order by tanggalangsuran asc", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                // The reader is opened and then closed before the adapter fills, because the
                // adapter needs the shared connection free of an open reader. This method does not
                // call Koneksi.bukaDB itself.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new DataSet();
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trangsuran");
                ListView1.Items.Clear();
                // An empty result gives count = -1, so the loop body never runs and the list stays
                // empty.
                int count = checked(Koneksi.ds.Tables[0].Rows.Count - 1);
                int Index = 0;
                while (Index <= count)
                {
                    int countI = checked(Koneksi.ds.Tables[0].Columns.Count - 1);
                    int I = 0;
                    while (I <= countI)
                    {
                        itemcool[I] = Koneksi.ds.Tables[0].Rows[Index][I].ToString();
                        System.Threading.Interlocked.Increment(ref I);
                    }
                    // Builds one item from the buffer: slot 0 becomes the item text and the later
                    // slots become its sub-items.
                    ListViewItem item = new ListViewItem(itemcool);
                    ListView1.Items.Add(item);
                    System.Threading.Interlocked.Increment(ref Index);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Produces the next payment code in the form PA + yy + MM + the last two characters of
        /// Form1's KODE caption + a six-digit sequence. The first eight characters form the prefix
        /// the query filters on.
        /// </summary>
        public void kodeotomatis()
        {
            string BULAN = Strings.Format(DateAndTime.Now, "MM");
            string TAHUN = Strings.Format(DateAndTime.Now, "yy");
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            // Rows are sorted by their last six characters, so after the read loop TextEdit1 holds
            // the code with the highest sequence for this month and prefix.
            Koneksi.sqlCommand.CommandText = "Select * from trpembayaranangsuran where left(kodepembayaran, 8)= @prefix order by right(kodepembayaran, 6) asc";
            // The shared command object may still carry parameters from earlier calls, so they are
            // cleared before @prefix is added.
            Koneksi.sqlCommand.Parameters.Clear();
            Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    TextEdit1.Text = Conversions.ToString(Koneksi.sqlReader["kodepembayaran"]);
                }
                // Takes the last six digits, adds one and keeps the bare number; for example
                // ...000041 becomes 42.
                TextEdit1.Text = Conversions.ToString(Conversion.Val(Strings.Right(TextEdit1.Text, 6)) + 1d);
                // Left-pads the number back to six digits: 42 has length 2, so "0000" is added and
                // the code ends in 000042.
                if (Strings.Len(TextEdit1.Text) == 1)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 2)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 3)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "000" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 4)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "00" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 5)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "0" + TextEdit1.Text;
                }
                else if (Strings.Len(TextEdit1.Text) == 6)
                {
                    TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + TextEdit1.Text;
                }
            }
            else
            {
                // No code exists yet for this month and prefix, so the sequence starts at 000001.
                TextEdit1.Text = "PA" + TAHUN + BULAN + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
            }
            Koneksi.sqlReader.Close();
        }
        /// <summary>
        /// Loads all members into LookUpEditAnggota, with kodepeminjam as the value and
        /// namapeminjam as the display text. If the query fails, the error is shown and the editor
        /// is left unbound.
        /// </summary>
        public void isipeminjam()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodepeminjam, namapeminjam from mspeminjam";
                using (MySqlDataAdapter dA = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    dA.Fill(dt);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
                return;
            }
            DevExpress.XtraEditors.LookUpEdit LookUpEditX = LookUpEditAnggota;
            // The data source is set to null before the new table is assigned, so the editor
            // rebinds fully.
            LookUpEditX.Properties.DataSource = null;
            LookUpEditX.Properties.DataSource = dt;
            LookUpEditX.Properties.ValueMember = dt.Columns[0].ColumnName;
            LookUpEditX.Properties.DisplayMember = dt.Columns[1].ColumnName;
            // Index 1 is the name column, so typing searches by member name.
            LookUpEditX.Properties.AutoSearchColumnIndex = 1;
            LookUpEditX.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            LookUpEditX.Properties.BestFit();
            Koneksi.sqlReader.Close();
            // Selecting the first member sets the edit value, and the EditValueChanged handler
            // then fills the installment list for that member.
            LookUpEditAnggota.ItemIndex = 0;
        }
        private void LookUpEditAnggota_EditValueChanged(object sender, EventArgs e)
        {
            // Each change of member reloads the list, which clears any checked rows and so any
            // pending selection.
            datarecord();
        }
        private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Configures ListView1 as a grid whose six columns match the six fields datarecord writes.
        /// It adds columns on every call, and Load calls it once.
        /// </summary>
        public void LISTVIEW()
        {
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Kode Angsuran", 110, HorizontalAlignment.Left);
            ListView1.Columns.Add("Tgl JT", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("A.Pokok", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("A.Bunga", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Total", 90, HorizontalAlignment.Right);
            ListView1.Columns.Add("Ke", 35, HorizontalAlignment.Center);
        }
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Pembayaran Angsuran?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
        /// <summary>
        /// Saves the payment. A code not yet in trpembayaranangsuran is inserted with its details
        /// in one transaction; an existing code only has its header updated. Afterwards the payment
        /// list form is refreshed and this form closes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // Reads the principal and interest account codes first, because the detail inserts
            // below use kodeakunpiutang and kodeakunbunga.
            isiakunpiutang();
            Koneksi.bukaDB();
            Koneksi.sqlCommand = new MySqlCommand("Select * from trpembayaranangsuran where kodepembayaran = @kodepembayaran", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayaran", TextEdit1.Text);
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
            // HasRows tells whether a payment with this code already exists, and so decides
            // between the insert path and the update path.
            if (Koneksi.sqlReader.HasRows == false)
            {
                // The reader is closed before BeginTransaction because the shared connection
                // cannot start new commands while a reader is open.
                Koneksi.sqlReader.Close();
                MySqlTransaction trans = Koneksi.sqlConnection.BeginTransaction();
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("insert into trpembayaranangsuran(kodepembayaran, tanggal, kodepeminjam, total, bayar, kembalian, akunkasmasuk) values (@kodepembayaran, @tanggal, @kodepeminjam, @total, @bayar, 0, @akunkasmasuk)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Transaction = trans;
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayaran", TextEdit1.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                    // The total and the amount paid both come from txttotal, which ItemChecked
                    // keeps equal to the sum of the checked totals, and the change (kembalian) is
                    // stored as 0.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(txttotal.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToString(Conversions.ToDecimal(txttotal.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@akunkasmasuk", LookUpEditAkun.GetColumnValue("kodeakun").ToString());
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    Koneksi.sqlReader.Close();
                    // Any failure rolls back the whole transaction and returns without closing the
                    // form, so the header, status updates and detail rows are saved together or
                    // not at all.
                    trans.Rollback();
                    return;
                }
                Koneksi.sqlReader.Close();
                // First pass over the checked rows: each installment is matched by loan code
                // (sub-item 0) and installment number (sub-item 5) and marked 'LUNAS', so it
                // leaves the unpaid list.
                int count = checked(ListView1.CheckedItems.Count - 1);
                int Index = 0;
                while (Index <= count)
                {
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("update trangsuran set status = 'LUNAS' where kodepinjaman = @kodepinjaman and angsuranke = @angsuranke", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Transaction = trans;
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", ListView1.CheckedItems[Index].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", ListView1.CheckedItems[Index].SubItems[5].Text);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        var ex2 = ex;
                        Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    System.Threading.Interlocked.Increment(ref Index);
                }
                Koneksi.sqlReader.Close();
                // Second pass over the same checked rows: each one gets a detail row under this
                // payment code, with its amounts converted back from the formatted text.
                int count0 = checked(ListView1.CheckedItems.Count - 1);
                int Index0 = 0;
                while (Index0 <= count0)
                {
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("insert into trpembayaranangsurandetail(kodepembayaran, kodepinjaman, tanggalangsuran, angsuranpokok, angsuranbunga, totalangsuran, kodeakun, angsuranke, kodeakunbunga) values(@kodepembayaran, @kodepinjaman, @tanggalangsuran, @angsuranpokok, @angsuranbunga, @totalangsuran, @kodeakun, @angsuranke, @kodeakunbunga)", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Transaction = trans;
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayaran", TextEdit1.Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepinjaman", ListView1.CheckedItems[Index0].SubItems[0].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalangsuran", ListView1.CheckedItems[Index0].SubItems[1].Text);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranpokok", Conversions.ToString(Conversions.ToDecimal(ListView1.CheckedItems[Index0].SubItems[2].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranbunga", Conversions.ToString(Conversions.ToDecimal(ListView1.CheckedItems[Index0].SubItems[3].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@totalangsuran", Conversions.ToString(Conversions.ToDecimal(ListView1.CheckedItems[Index0].SubItems[4].Text)));
                        // The same two account codes from mssetupakun are written into every
                        // detail row.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakun", kodeakunpiutang);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", Conversions.ToString(Conversions.ToInteger(ListView1.CheckedItems[Index0].SubItems[5].Text)));
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbunga", kodeakunbunga);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        var ex2 = ex;
                        Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        trans.Rollback();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    System.Threading.Interlocked.Increment(ref Index0);
                }
                Koneksi.sqlReader.Close();
                // The commit happens only after every checked row has passed both loops.
                trans.Commit();
            }
            if (Koneksi.sqlReader.HasRows)
            {
                Koneksi.sqlReader.Close();
                try
                {
                    // The update path changes only the header fields. It runs outside any
                    // transaction and does not touch installment status or detail rows.
                    Koneksi.sqlCommand = new MySqlCommand("update trpembayaranangsuran set tanggal=@tanggal,kodepeminjam=@kodepeminjam,total=@total, bayar =@bayar, kembalian= 0, akunkasmasuk=@akunkasmasuk where kodepembayaran = @kodepembayaran", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", LookUpEditAnggota.GetColumnValue("kodepeminjam").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(txttotal.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@bayar", Conversions.ToString(Conversions.ToDecimal(txttotal.Text)));
                    Koneksi.sqlCommand.Parameters.AddWithValue("@akunkasmasuk", LookUpEditAkun.GetColumnValue("kodeakun").ToString());
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayaran", TextEdit1.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }
                Koneksi.sqlReader.Close();
            }
            Koneksi.sqlReader.Close();
            // Refreshes the payment list form so the saved payment shows there before this form
            // closes.
            My.MyProject.Forms.FLISTPEMBAYARANANGSURAN.data_record();
            Close();
        }
        /// <summary>
        /// Fills LookUpEditAkun with the accounts whose code starts with '11' and whose last
        /// character is not a space, then selects the first one as the default incoming-cash
        /// account.
        /// </summary>
        public void ISIAKUN()
        {
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                Koneksi.tabel = "Select kodeakun, namaakun from msakun where left(kodeakun, 2) = '11' and right(kodeakun,1) <> ' '";
                using (MySqlDataAdapter dA = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                    dA.Fill(dt);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex2 = ex;
                Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
                return;
            }
            DevExpress.XtraEditors.LookUpEdit LookUpEditX = LookUpEditAkun;
            LookUpEditX.Properties.DataSource = null;
            LookUpEditX.Properties.DataSource = dt;
            LookUpEditX.Properties.ValueMember = dt.Columns[0].ColumnName;
            LookUpEditX.Properties.DisplayMember = dt.Columns[1].ColumnName;
            LookUpEditX.Properties.AutoSearchColumnIndex = 1;
            LookUpEditX.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
            LookUpEditX.Properties.BestFit();
            Koneksi.sqlReader.Close();
            LookUpEditAkun.ItemIndex = 0;
        }
        /// <summary>
        /// Reads the two posting accounts configured for this form. The first line closes
        /// Koneksi.sqlReader, so a reader must already have been assigned to it.
        /// </summary>
        public void isiakunpiutang()
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBAYARAN ANGSURAN' and deskripsi = 'KODE AKUN PLATFORM'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                // If several setup rows match, the loop keeps the kodeakun of the last row read.
                while (Koneksi.sqlReader.Read())
                {
                    kodeakunpiutang = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();

            // The same shared command is reused for the interest-income account, with only the
            // description filter changed.
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBAYARAN ANGSURAN' and deskripsi = 'KODE AKUN PENDAPATAN BUNGA'";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    kodeakunbunga = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                }
            }
            Koneksi.sqlReader.Close();
        }
        private void FPEMBAYARANANGSURAN_Load(object sender, EventArgs e)
        {
            // The columns are created before the members are loaded, because selecting the first
            // member fills rows that need those columns.
            LISTVIEW();
            isipeminjam();
            ISIAKUN();
        }
        private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Recomputes the total from scratch over every checked row each time a check changes,
        /// instead of adding or subtracting one row. For example, checked totals of 500,000 and
        /// 250,000 give 750000.
        /// </summary>
        private void ListView1_ItemChecked(object sender, ItemCheckedEventArgs e)
        {
            decimal total = default;
            int count = checked(ListView1.CheckedItems.Count - 1);
            int Index = 0;
            while (Index <= count)
            {
                // Sub-item 4 is the total-installment column from datarecord, converted from its
                // formatted text back to a decimal.
                total = decimal.Add(total, Conversions.ToDecimal(ListView1.CheckedItems[Index].SubItems[4].Text));
                System.Threading.Interlocked.Increment(ref Index);
            }
            // The sum is written without thousands formatting, and Button1_Click later converts it
            // back with ToDecimal.
            txttotal.Text = Conversions.ToString(total);
        }
    }
}
