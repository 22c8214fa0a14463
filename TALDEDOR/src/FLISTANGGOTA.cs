/*
 * Lists member records from msanggota in a read-only grid and handles the toolbar actions to add,
 * edit, delete, preview and print cards. On load, data_record fills a DataTable through the shared
 * Koneksi connection and binds it to the grid. Read_only then locks every column, and the context
 * menu is attached last. Add and edit open a separate FEDITANGGOTA window; edit copies the focused
 * row's values into it mostly by column position. Delete first looks in mspelanggan for rows with
 * the same member code and refuses if it finds any; otherwise it deletes the row and reloads the
 * grid.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using DevExpress;
using DevExpress.XtraEditors;


namespace TALDEDOR
{
    public partial class FLISTANGGOTA : DevExpress.XtraEditors.XtraForm
    {

        public FLISTANGGOTA()
        {
            // Load is subscribed before InitializeComponent, but the handler only fires when the
            // form is shown, so the grid and bars already exist by then.
            Load += FLISTANGGOTA_Load;
            InitializeComponent();
        }

        public void Read_only()
        {
            // Columns come from the bound table, so this must run after DataSource is set; with no
            // columns loopTo is -1 and nothing is locked.
            var loopTo = GridView1.Columns.Count - 1;
            for (int i = 0; i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // Select order matters: BTNEDIT_ItemClick reads fields by index, e.g. 0 is
                // KodeAnggota, 3 is UnitKerja and 7 is tanggalmasuk.
                var SqlAdapter = new MySqlDataAdapter("select KodeAnggota, info, NamaAnggota, UnitKerja, Alamat, Telp, NomorKtp, tanggalmasuk, status, tma from msanggota order by NamaAnggota asc", Koneksi.konek);
                var dt = new DataTable();
                SqlAdapter.Fill(dt);
                GridControl1.DataSource = dt;
            }
            catch (Exception ex)
            {
                // A load error is only shown in a message box, and the grid keeps whatever
                // DataSource it had before.
                ProjectData.SetProjectError(ex);
                var msg = ex;
                Interaction.MsgBox(msg.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }

            // Runs whether or not the load succeeded.
            Read_only();
        }

        private void FLISTANGGOTA_Load(object sender, EventArgs e)
        {
            data_record();
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
        }

        private void BTNTAMBAH_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            var fe = new FEDITANGGOTA();

            fe.kodeotomatis();
            fe.Show();
            fe.Focus();
        }

        private void BTNKELUAR_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Anggota?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                this.Close();
            }
        }

        private void BTNHAPUS_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            if (Interaction.MsgBox(Operators.ConcatenateObject(Operators.ConcatenateObject("Apakah Anggota ", GridView1.GetFocusedDataRow()["namaanggota"]), " Akan dihapus?"), MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("Select * from mspelanggan where kodeanggota = @kodeanggota", Koneksi.sqlConnection);
                // Here the code is taken from column index 0, KodeAnggota, of the focused row.
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                // One Read is enough: HasRows tells whether any pelanggan row references this
                // member, and the reader is closed on both branches before the shared connection
                // runs another command.
                if (Koneksi.sqlReader.HasRows == true)
                {
                    Koneksi.sqlReader.Close();
                    Interaction.MsgBox("Sudah Terdapat Data Pada Pelanggan!!", MsgBoxStyle.Information);
                    return;
                }
                else if (Koneksi.sqlReader.HasRows == false)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("delete from msanggota where kodeanggota = @kodeanggota", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", GridView1.GetFocusedDataRow()["kodeanggota"]);
                        // The delete is sent through ExecuteReader, so the same reader field is
                        // reused and closed after the try block.
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        var failed = ex;
                        Interaction.MsgBox(failed.ToString());
                        ProjectData.ClearProjectError();
                    }

                    Koneksi.sqlReader.Close();
                    // Re-querying rebuilds the DataTable so the deleted member leaves the grid.
                    data_record();
                }
            }
        }

        private void BTNEDIT_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            var fe = new FEDITANGGOTA();
            fe.txtkodeanggota.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[0]);
            fe.txtnip.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[1]);
            fe.txtnamaanggota.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[2]);
            fe.ComboBoxEdit1.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[3]);
            fe.txtalamat.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[4]);
            fe.txttelp.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[5]);
            fe.txtnoktp.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[6]);
            // Index 7 is used only when it already holds a DateTime; DBNull or any other value
            // falls back to the current time.
            fe.DateTimePicker1.Value = GridView1.GetFocusedDataRow()[7] is DateTime masuk ? masuk : DateAndTime.Now;
            // tma is read by name and accepted when IsDate says it is a date, so a date string
            // also converts; otherwise the current time is used.
            fe.DateTimePicker2.Value = Information.IsDate(GridView1.GetFocusedDataRow()["tma"]) ? Conversions.ToDate(GridView1.GetFocusedDataRow()["tma"]) : DateAndTime.Now;
            fe.Show();
            fe.Focus();
        }

        private void BTNEXCEL_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Opens a ribbon print preview of the grid as currently shown.
            GridControl1.ShowRibbonPrintPreview();
        }

        private void CETAKKAToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The default My.Forms instance is shown modally, so this list is blocked until the
            // card dialog closes.
            My.MyProject.Forms.FCETAKKARTUANGGOTA.ShowDialog();
        }

    }
}
