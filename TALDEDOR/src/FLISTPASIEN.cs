/*
 * Shows the patient list from the vwpasien view in a read-only grid. From the grid the user can
 * open the patient edit form to add or change a patient, or delete the focused patient. A delete
 * is refused if the patient already appears in trsiheader; otherwise it is logged and followed by
 * a reload. The toolbar can also open a print preview, and the grid's context menu opens the
 * medical history form. All database work goes through the shared static Koneksi command, reader
 * and connections, so each reader is closed before the next command runs on the same connection.
 */
using System;
using System.Data;
using System.Windows.Forms;
using TALDEDOR.My;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    public partial class FLISTPASIEN
    {
        private int HAKTAMBAH;
        private int HAKEDIT;
        private int HAKHAPUS;

        public FLISTPASIEN()
        {
            Load += new EventHandler(FLISTPASIEN_Load);
            // InitializeComponent assigns the bar button and menu item properties, and their
            // setters attach the ItemClick and Click handlers defined below.
            InitializeComponent();
        }

        /// <summary>
        /// Turns off editing on every grid column, which makes the grid view-only; with zero
        /// columns lastIndex is -1 and the loop does nothing.
        /// </summary>
        public void Read_only()
        {
            int lastIndex = GridView1.Columns.Count - 1;
            for (int i = 0; i <= lastIndex; i++)
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// Uses the shared default FEDITPASIEN instance, unlike editing, which builds a fresh form;
        /// kodeotomatis is called only after the form is shown.
        /// </summary>
        private void brtambah_ItemClick(object sender, ItemClickEventArgs e)
        {
            MyProject.Forms.FEDITPASIEN.Show();
            MyProject.Forms.FEDITPASIEN.Focus();
            MyProject.Forms.FEDITPASIEN.kodeotomatis();
        }

        private void brkeluar_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin keluar dari list pasien?", MsgBoxStyle.YesNo, "Keluar") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// The EXCEL button does not write a file itself; it opens the grid's ribbon print preview.
        /// </summary>
        private void berexport_ItemClick(object sender, ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// Deletes the focused patient after confirmation, but only if no trsiheader row carries
        /// its code; on any delete error it returns before logging or reloading.
        /// </summary>
        private void brhapus_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            if (Interaction.MsgBox("Apakah Pasien " + GridView1.GetFocusedDataRow()["namapasien"] + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySqlCommand("Select * from trsiheader where kodepasien = @kodepasien", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepasien", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                // HasRows reflects whether the query matched at all, so one matching header row is
                // enough to block the delete.
                if (Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    Interaction.MsgBox("Sudah Terdapat Data Pada Penjualan!!", MsgBoxStyle.Information);
                    return;
                }
                if (!Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new MySqlCommand("delete from mspasien where kodepasien = @kodepasien", Koneksi.sqlConnection);
                        // The check above reads the code from column 0, while the delete reads the
                        // "kodepasien" column by name; both must hold the same value.
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepasien", GridView1.GetFocusedDataRow()["kodepasien"]);
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                        ProjectData.ClearProjectError();
                        Koneksi.sqlReader.Close();
                        return;
                    }
                    Koneksi.sqlReader.Close();
                    // The log must run before data_record, because hapustrhistori reads the
                    // focused row and data_record replaces the grid's data source.
                    hapustrhistori();
                    data_record();
                }
            }
        }

        /// <summary>
        /// Writes an audit row for a deleted patient. The user code and name come from captions on
        /// Form1, and the row values come from the still-focused grid row: kodetransaksi gets
        /// column 0, and status becomes "HAPUS PASIEN-" followed by column 1.
        /// </summary>
        public void hapustrhistori()
        {
            // Closes any reader left open on the shared connection before running the insert.
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS PASIEN-" + GridView1.GetFocusedDataRow()[1].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Copies columns 0 to 8 of the focused row by position into a new edit form, so the column
        /// order of vwpasien must match these fields.
        /// </summary>
        private void bredit_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            Koneksi.editan = -1;
            FEDITPASIEN fEDITPASIEN = new FEDITPASIEN();
            fEDITPASIEN.txtkodepasien.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[0]);
            fEDITPASIEN.txtnamapasien.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[1]);
            fEDITPASIEN.txttempatlahir.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[2]);
            // Column 3 is turned into text and then parsed as a date; a value that does not parse
            // throws here.
            fEDITPASIEN.txttgllahir.Value = Conversions.ToDate(GridView1.GetFocusedDataRow()[3].ToString());
            fEDITPASIEN.ComboBox1.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[4]);
            fEDITPASIEN.txtalamat.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[5]);
            fEDITPASIEN.txtnamaorangtua.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[6]);
            fEDITPASIEN.txtwa1.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[7]);
            fEDITPASIEN.txtwa2.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[8]);
            fEDITPASIEN.Show();
            // data() is called only after the fields are filled and the form is shown.
            fEDITPASIEN.data();
            fEDITPASIEN.Focus();
        }

        private void CETAKRIWAYATMEDISToolStripMenuItem_Click(object sender, EventArgs e)
        {
            MyProject.Forms.FRIWAYATREKAMMEDIS.Show();
            MyProject.Forms.FRIWAYATREKAMMEDIS.Focus();
            // Reads kodepasien from the focused row through late binding and passes it as text to
            // the history form's patient lookup.
            MyProject.Forms.FRIWAYATREKAMMEDIS.LPPASIEN.EditValue = NewLateBinding.LateIndexGet(GridView1.GetFocusedRow(), new object[] { "kodepasien" }, null).ToString();
        }

        /// <summary>
        /// Reloads all patients from vwpasien into a new DataTable, in descending kodepasien order,
        /// and then sizes the columns to fit.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select * FROM vwpasien order by kodepasien desc", Koneksi.konek);
                DataTable dataTable = new DataTable();
                mySqlDataAdapter.Fill(dataTable);
                GridControl1.DataSource = dataTable;
                GridView1.BestFitColumns();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }
            // Runs even when loading failed, so whatever columns the grid then has stay
            // non-editable.
            Read_only();
        }

        private void FLISTPASIEN_Load(object sender, EventArgs e)
        {
            // Attaching the menu here gives the grid its right-click print-history item.
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
            data_record();
            button();
        }
    }
}
