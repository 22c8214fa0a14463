/*
 * Lists the doctor records from the msdokter table in a grid and drives adding, editing, deleting,
 * previewing and closing from a bottom bar of buttons. On load the grid is filled by data_record
 * and locked by Read_only; every later refresh goes through the same pair. Adding and editing hand
 * control to an FEDITDOKTER form, prefilled from the focused grid row when editing. A deletion
 * first checks mspasien for the doctor, then deletes, writes a history row, and only then reloads
 * the grid. All database work shares Koneksi's static connection, command and reader, so each
 * reader must be closed before the next command runs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using TALDEDOR.My;

namespace TALDEDOR
{
    public partial class FLISTDOKTER : Form
    {
        private IContainer components;
        internal ToolStripMenuItem CETAKKAToolStripMenuItem;
        internal DevExpress.XtraBars.BarButtonItem EDIT;
        internal DevExpress.XtraBars.BarButtonItem KELUAR;
        internal DevExpress.XtraBars.BarButtonItem PRINT;
        internal DevExpress.XtraBars.BarButtonItem HAPUS;
        internal ContextMenuStrip ContextMenuStrip1;
        internal DevExpress.XtraBars.BarButtonItem brkeluar;
        internal DevExpress.XtraBars.BarButtonItem berexport;
        internal DevExpress.XtraGrid.GridControl GridControl1;
        internal DevExpress.XtraGrid.Views.Grid.GridView GridView1;
        internal DevExpress.XtraBars.BarManager BarManager1;
        internal DevExpress.XtraBars.Bar Bar3;
        internal DevExpress.XtraBars.BarButtonItem brtambah;
        internal DevExpress.XtraBars.BarButtonItem bredit;
        internal DevExpress.XtraBars.BarButtonItem brhapus;
        internal DevExpress.XtraBars.BarDockControl barDockControlTop;
        internal DevExpress.XtraBars.BarDockControl barDockControlBottom;
        internal DevExpress.XtraBars.BarDockControl barDockControlLeft;
        internal DevExpress.XtraBars.BarDockControl BarDockControl1;
        internal DevExpress.XtraBars.BarDockControl barDockControlRight;
        internal DevExpress.XtraBars.BarButtonItem TAMBAH;

        int HAKTAMBAH, HAKEDIT, HAKHAPUS;
        public FLISTDOKTER()
        {
            // The Load handler is attached before InitializeComponent runs; it fires later, when
            // the form is first shown.
            Load += new EventHandler(FLISTDOKTER_Load);
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Only brtambah, bredit, brhapus, berexport and brkeluar are registered with BarManager1
        /// and placed on Bar3, which is docked at the bottom. The grid fills the rest of the form
        /// and shows an auto-filter row.
        /// </summary>
        private void InitializeComponent()
        {
            components = new Container();
            CETAKKAToolStripMenuItem = new ToolStripMenuItem();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            ContextMenuStrip1 = new ContextMenuStrip(components);
            brkeluar = new DevExpress.XtraBars.BarButtonItem();
            berexport = new DevExpress.XtraBars.BarButtonItem();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            brtambah = new DevExpress.XtraBars.BarButtonItem();
            bredit = new DevExpress.XtraBars.BarButtonItem();
            brhapus = new DevExpress.XtraBars.BarButtonItem();
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            ContextMenuStrip1.SuspendLayout();
            ((ISupportInitialize)GridControl1).BeginInit();
            ((ISupportInitialize)GridView1).BeginInit();
            ((ISupportInitialize)BarManager1).BeginInit();
            SuspendLayout();
            // 
            // CETAKKAToolStripMenuItem
            // 
            CETAKKAToolStripMenuItem.Name = "CETAKKAToolStripMenuItem";
            CETAKKAToolStripMenuItem.Size = new Size(170, 24);
            CETAKKAToolStripMenuItem.Text = "CETAK KARTU";
            // 
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // KELUAR
            // 
            KELUAR.Caption = "KELUAR";
            KELUAR.Id = 5;
            KELUAR.Name = "KELUAR";
            // 
            // PRINT
            // 
            PRINT.Caption = "PRINT";
            PRINT.Id = 4;
            PRINT.Name = "PRINT";
            // 
            // HAPUS
            // 
            HAPUS.Caption = "HAPUS";
            HAPUS.Id = 2;
            HAPUS.Name = "HAPUS";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.ImageScalingSize = new Size(24, 24);
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { CETAKKAToolStripMenuItem });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(171, 28);
            // 
            // brkeluar
            // 
            brkeluar.Caption = "KELUAR";
            brkeluar.Id = 4;
            brkeluar.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            brkeluar.Name = "brkeluar";
            brkeluar.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(brkeluar_ItemClick);
            // 
            // berexport
            // 
            berexport.Caption = "EXCEL";
            berexport.Id = 3;
            berexport.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            berexport.Name = "berexport";
            berexport.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(berexport_ItemClick);
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(2, 3, 2, 3);
            GridControl1.Location = new Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(2, 3, 2, 3);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(800, 376);
            GridControl1.TabIndex = 14;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // GridView1
            // 
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // BarManager1
            // 
            BarManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3 });
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { brtambah, bredit, brhapus, berexport, brkeluar });
            BarManager1.MaxItemId = 5;
            BarManager1.StatusBar = Bar3;
            // 
            // Bar3
            // 
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
                new DevExpress.XtraBars.LinkPersistInfo(brtambah),
                new DevExpress.XtraBars.LinkPersistInfo(bredit, true),
                new DevExpress.XtraBars.LinkPersistInfo(brhapus),
                new DevExpress.XtraBars.LinkPersistInfo(berexport),
                new DevExpress.XtraBars.LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            brtambah.Caption = "TAMBAH";
            brtambah.Id = 0;
            brtambah.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            brtambah.Name = "brtambah";
            brtambah.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(brtambah_ItemClick);
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            bredit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(bredit_ItemClick);
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            brhapus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(brhapus_ItemClick);
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(2, 3, 2, 3);
            barDockControlTop.Size = new Size(800, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 376);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(2, 3, 2, 3);
            barDockControlBottom.Size = new Size(800, 74);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(2, 3, 2, 3);
            barDockControlLeft.Size = new Size(0, 376);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new Point(800, 0);
            BarDockControl1.Manager = BarManager1;
            BarDockControl1.Margin = new Padding(2, 3, 2, 3);
            BarDockControl1.Size = new Size(0, 376);
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(800, 0);
            barDockControlRight.Manager = null;
            barDockControlRight.Margin = new Padding(2);
            barDockControlRight.Size = new Size(0, 376);
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // FLISTDOKTER
            // 
            AutoScaleDimensions = new SizeF(8f, 16f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(800, 450);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Name = "FLISTDOKTER";
            Text = "LIST DOKTER";
            ContextMenuStrip1.ResumeLayout(false);
            ((ISupportInitialize)GridControl1).EndInit();
            ((ISupportInitialize)GridView1).EndInit();
            ((ISupportInitialize)BarManager1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Locks every grid column against in-place editing, so changes can only be made through
        /// the edit form. It must run after the DataSource is set, because the columns are
        /// generated from the loaded DataTable.
        /// </summary>
        public void Read_only()
        {
            int i;

            for (i = 0; i < GridView1.Columns.Count; i++)
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// The order of the select list matters: bredit reads the focused row by index 0 to 7 in
        /// exactly this column order. Rows are sorted by kodedokter in descending order.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                MySql.Data.MySqlClient.MySqlDataAdapter sqLDataAdapter = new MySql.Data.MySqlClient.MySqlDataAdapter("select kodedokter, namadokter, spesialis, alamatdokter, wa1, wa2, aktif, groupdokter FROM msdokter order by kodedokter desc", Koneksi.konek);
                DataTable dataTable = new DataTable();
                sqLDataAdapter.Fill(dataTable);
                GridControl1.DataSource = dataTable;
                GridView1.BestFitColumns();
            }
            catch (Exception ex)
            {
                Exception ex2 = ex;
                // A load failure is only reported in a message box, and Read_only still runs
                // afterwards.
                Interaction.MsgBox(ex2.Message);
            }

            Read_only();
        }




        private void brtambah_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Uses the shared default FEDITDOKTER instance. kodeotomatis is called after the form
            // is shown.
            MyProject.Forms.FEDITDOKTER.Show();
            MyProject.Forms.FEDITDOKTER.Focus();
            MyProject.Forms.FEDITDOKTER.kodeotomatis();
        }

        private void bredit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            // Koneksi.editan is shared state that is set to -1 before the edit form is opened.
            Koneksi.editan = -1;
            // A new form instance is created for each edit, unlike brtambah, which reuses the
            // default instance.
            FEDITDOKTER fEDITDOKTER = new FEDITDOKTER();
            fEDITDOKTER.txtkddokter.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[0]);
            fEDITDOKTER.txtnamadokter.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[1]);
            fEDITDOKTER.txtspesialis.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[2]);
            fEDITDOKTER.txtalamatdokter.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[3]);
            fEDITDOKTER.txtwa1.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[4]);
            fEDITDOKTER.txtwa2.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[5]);
            // The comparison is binary (textCompare false), so only an exact "Y" ticks CheckBox1;
            // for example, "y" or "N" leave it unchecked.
            if (Operators.CompareString(GridView1.GetFocusedDataRow()[6].ToString(), "Y", false) == 0)
            {
                fEDITDOKTER.CheckBox1.Checked = true;
            }
            else
            {
                fEDITDOKTER.CheckBox1.Checked = false;
            }
            fEDITDOKTER.cbogroup.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[7]);
            fEDITDOKTER.Show();
            fEDITDOKTER.Focus();
            fEDITDOKTER.isijadwal();
        }



        /// <summary>
        /// Writes one history row into xyz for the doctor that is still focused. The row holds the
        /// user code and name taken from Form1's captions, the doctor code, status "HAPUS DOKTER-"
        /// followed by the doctor name, jumlahedit 0, and the current time formatted as yyyy-MM-dd
        /// HH:mm:ss.
        /// </summary>
        public void hapustrhistori()
        {
            // The shared reader is closed first so that the shared connection is free for this
            // command.
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS DOKTER-" + GridView1.GetFocusedDataRow()[1].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                Exception ex2 = ex;
                Interaction.MsgBox(ex2.ToString());
            }
            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Deletion is refused when any mspasien row references the doctor code.
        /// </summary>
        private void brhapus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() == null)
            {
                return;
            }
            if (Interaction.MsgBox("Apakah DOKTER " + GridView1.GetFocusedDataRow()["namadokter"] + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("Select * from mspasien where kodedokter = @kodedokter", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodedokter", GridView1.GetFocusedDataRow()[0].ToString());
                // Read is called before HasRows is checked. The reader has to be closed on both
                // branches before another command can use the shared connection.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                if (Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    Interaction.MsgBox("Sudah Terdapat Rekam Medis Pasien!!", MsgBoxStyle.Information);
                    return;
                }

                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from msdokter where kodedokter = @kodedokter", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedokter", Conversions.ToString(GridView1.GetFocusedDataRow()["kodedokter"]));
                    // The delete runs through ExecuteReader, and the reader is closed afterwards
                    // so that hapustrhistori can use the connection.
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    Exception ex4 = ex;
                    Interaction.MsgBox(ex4.ToString());
                    Koneksi.sqlReader.Close();
                    return;
                }
                Koneksi.sqlReader.Close();
                // hapustrhistori runs before data_record because it reads the focused row, which
                // still holds the deleted doctor until the grid is reloaded.
                hapustrhistori();
                data_record();
            }
        }


        private void berexport_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Opens the grid's ribbon print preview rather than writing a file directly.
            GridControl1.ShowRibbonPrintPreview();
        }

        private void brkeluar_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Dokter?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Attaches the CETAK KARTU context menu to the grid, loads the data, and then calls
        /// button().
        /// </summary>
        private void FLISTDOKTER_Load(object sender, EventArgs e)
        {
            GridControl1.ContextMenuStrip = ContextMenuStrip1;
            data_record();
            button();
        }
    }
}
