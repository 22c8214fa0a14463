/*
 * Shows the msjenissimpanan table from MySQL in a DevExpress grid and drives add, edit, delete,
 * print-preview and close actions from five buttons on the bottom status bar. When the form loads,
 * data_record fills the grid with a fresh DataTable and then calls Read_only so cells cannot be
 * edited in place. Adding and editing both open FLISTEDITJENISSIMPANAN: adding asks it for a
 * generated code and shows it modally, while editing copies the focused row into its controls by
 * column position. Deleting first checks trsimpanan for rows that use the code, and deletes and
 * reloads only when none exist. Queries share the static connection, command and reader held by
 * Koneksi, so each reader is closed before the next command runs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>
    /// Designer-built list form; InitializeComponent creates every control, and the BTN* property
    /// setters attach the click handlers.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class FLISTJENISSIMPANAN : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Attaching Load here means the first data fetch happens when the form is first shown, not
        /// during construction.
        /// </summary>
        public FLISTJENISSIMPANAN()
        {
            this.Load += new EventHandler(this.FLISTJENISSIMPANAN_Load);
            InitializeComponent();
        }

        /// <summary>
        /// Disposing components also disposes BarManager1, which was created inside that container.
        /// </summary>
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.GridControl1 = new DevExpress.XtraGrid.GridControl();
            this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.BarManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.Bar3 = new DevExpress.XtraBars.Bar();
            this.BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            this.BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
            this.BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
            this.BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
            this.BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            this.HAPUS = new DevExpress.XtraBars.BarButtonItem();
            this.PRINT = new DevExpress.XtraBars.BarButtonItem();
            this.KELUAR = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.EDIT = new DevExpress.XtraBars.BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager1)).BeginInit();
            this.SuspendLayout();
            // 
            // TAMBAH
            // 
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";
            // 
            // GridControl1
            // 
            this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.GridControl1.Location = new System.Drawing.Point(0, 0);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.MenuManager = this.BarManager1;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new System.Drawing.Size(1354, 621);
            this.GridControl1.TabIndex = 12;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.GridView1});
            // 
            // GridView1
            // 
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // BarManager1
            // 
            this.BarManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.Bar3});
            this.BarManager1.DockControls.Add(this.barDockControlTop);
            this.BarManager1.DockControls.Add(this.barDockControlBottom);
            this.BarManager1.DockControls.Add(this.barDockControlLeft);
            this.BarManager1.DockControls.Add(this.BarDockControl1);
            this.BarManager1.Form = this;
            this.BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.BTNTAMBAH,
            this.BTNEDIT,
            this.BTNHAPUS,
            this.BTNEXCEL,
            this.BTNKELUAR});
            this.BarManager1.MaxItemId = 5;
            this.BarManager1.StatusBar = this.Bar3;
            // 
            // Bar3
            // 
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            this.Bar3.DockCol = 0;
            this.Bar3.DockRow = 0;
            this.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            this.Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.BTNTAMBAH),
            new DevExpress.XtraBars.LinkPersistInfo(this.BTNEDIT),
            new DevExpress.XtraBars.LinkPersistInfo(this.BTNHAPUS),
            new DevExpress.XtraBars.LinkPersistInfo(this.BTNEXCEL),
            new DevExpress.XtraBars.LinkPersistInfo(this.BTNKELUAR)});
            this.Bar3.OptionsBar.AllowQuickCustomization = false;
            this.Bar3.OptionsBar.DrawDragBorder = false;
            this.Bar3.OptionsBar.UseWholeRow = true;
            this.Bar3.Text = "Status bar";
            // 
            // BTNTAMBAH
            // 
            this.BTNTAMBAH.Caption = "TAMBAH";
            this.BTNTAMBAH.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.BTNTAMBAH.Id = 0;
            this.BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // BTNEDIT
            // 
            this.BTNEDIT.Caption = "EDIT";
            this.BTNEDIT.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BTNEDIT.Id = 1;
            this.BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNHAPUS
            // 
            this.BTNHAPUS.Caption = "HAPUS";
            this.BTNHAPUS.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.BTNHAPUS.Id = 2;
            this.BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BTNEXCEL
            // 
            this.BTNEXCEL.Caption = "EXCEL";
            this.BTNEXCEL.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.BTNEXCEL.Id = 3;
            this.BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BTNKELUAR
            // 
            this.BTNKELUAR.Caption = "KELUAR";
            this.BTNKELUAR.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.BTNKELUAR.Id = 4;
            this.BTNKELUAR.Name = "BTNKELUAR";
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1354, 0);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 621);
            this.barDockControlBottom.Size = new System.Drawing.Size(1354, 91);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 621);
            // 
            // BarDockControl1
            // 
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            this.BarDockControl1.Location = new System.Drawing.Point(1354, 0);
            this.BarDockControl1.Size = new System.Drawing.Size(0, 621);
            // 
            // HAPUS
            // 
            this.HAPUS.Caption = "HAPUS";
            this.HAPUS.Id = 2;
            this.HAPUS.Name = "HAPUS";
            // 
            // PRINT
            // 
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";
            // 
            // KELUAR
            // 
            this.KELUAR.Caption = "KELUAR";
            this.KELUAR.Id = 5;
            this.KELUAR.Name = "KELUAR";
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1354, 0);
            this.barDockControlRight.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 621);
            // 
            // EDIT
            // 
            this.EDIT.Caption = "EDIT";
            this.EDIT.Id = 1;
            this.EDIT.Name = "EDIT";
            // 
            // FLISTJENISSIMPANAN
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 19F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1354, 712);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.BarDockControl1);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "FLISTJENISSIMPANAN";
            this.Text = "LIST JENIS SIMPANAN";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)(this.GridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.GridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BarManager1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        [field: AccessedThroughProperty("TAMBAH")]
        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("GridControl1")]
        internal virtual DevExpress.XtraGrid.GridControl GridControl1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("GridView1")]
        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("BarManager1")]
        internal virtual DevExpress.XtraBars.BarManager BarManager1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("Bar3")]
        internal virtual DevExpress.XtraBars.Bar Bar3 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [AccessedThroughProperty("BTNTAMBAH")]
        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;

        /// <summary>
        /// The setter moves the ItemClick handler from the old item to the new one, so assigning
        /// BTNTAMBAH in InitializeComponent is what wires the button. Removing with a fresh
        /// delegate still works because delegates to the same method on the same instance compare
        /// equal.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH { get { return _BTNTAMBAH; } [MethodImpl(MethodImplOptions.Synchronized)] set { DevExpress.XtraBars.ItemClickEventHandler eventHandler = new DevExpress.XtraBars.ItemClickEventHandler(BTNTAMBAH_ItemClick); if ((_BTNTAMBAH != null)) _BTNTAMBAH.ItemClick -= eventHandler; _BTNTAMBAH = value; if ((_BTNTAMBAH != null)) _BTNTAMBAH.ItemClick += eventHandler; } }

        [AccessedThroughProperty("BTNEDIT")]
        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;

        /// <summary>
        /// Same wiring as BTNTAMBAH, routing clicks to BTNEDIT_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT { get { return _BTNEDIT; } [MethodImpl(MethodImplOptions.Synchronized)] set { DevExpress.XtraBars.ItemClickEventHandler eventHandler = new DevExpress.XtraBars.ItemClickEventHandler(BTNEDIT_ItemClick); if ((_BTNEDIT != null)) _BTNEDIT.ItemClick -= eventHandler; _BTNEDIT = value; if ((_BTNEDIT != null)) _BTNEDIT.ItemClick += eventHandler; } }

        [AccessedThroughProperty("BTNHAPUS")]
        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;

        /// <summary>
        /// Same wiring, routing clicks to BTNHAPUS_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS { get { return _BTNHAPUS; } [MethodImpl(MethodImplOptions.Synchronized)] set { DevExpress.XtraBars.ItemClickEventHandler eventHandler = new DevExpress.XtraBars.ItemClickEventHandler(BTNHAPUS_ItemClick); if ((_BTNHAPUS != null)) _BTNHAPUS.ItemClick -= eventHandler; _BTNHAPUS = value; if ((_BTNHAPUS != null)) _BTNHAPUS.ItemClick += eventHandler; } }

        [AccessedThroughProperty("BTNEXCEL")]
        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;

        /// <summary>
        /// Same wiring, routing clicks to BTNEXCEL_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL { get { return _BTNEXCEL; } [MethodImpl(MethodImplOptions.Synchronized)] set { DevExpress.XtraBars.ItemClickEventHandler eventHandler = new DevExpress.XtraBars.ItemClickEventHandler(BTNEXCEL_ItemClick); if ((_BTNEXCEL != null)) _BTNEXCEL.ItemClick -= eventHandler; _BTNEXCEL = value; if ((_BTNEXCEL != null)) _BTNEXCEL.ItemClick += eventHandler; } }

        [AccessedThroughProperty("BTNKELUAR")]
        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;

        /// <summary>
        /// Same wiring, routing clicks to BTNKELUAR_ItemClick.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR { get { return _BTNKELUAR; } [MethodImpl(MethodImplOptions.Synchronized)] set { DevExpress.XtraBars.ItemClickEventHandler eventHandler = new DevExpress.XtraBars.ItemClickEventHandler(BTNKELUAR_ItemClick); if ((_BTNKELUAR != null)) _BTNKELUAR.ItemClick -= eventHandler; _BTNKELUAR = value; if ((_BTNKELUAR != null)) _BTNKELUAR.ItemClick += eventHandler; } 
        }

        [field: AccessedThroughProperty("barDockControlTop")]
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop { get; [MethodImpl(MethodImplOptions.Synchronized)] set; 
        }

        [field: AccessedThroughProperty("barDockControlBottom")]
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("barDockControlLeft")]
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("BarDockControl1")]
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("barDockControlRight")]
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("HAPUS")]
        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("PRINT")]
        internal virtual DevExpress.XtraBars.BarButtonItem PRINT { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("KELUAR")]
        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("EDIT")]
        internal virtual DevExpress.XtraBars.BarButtonItem EDIT { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        /// <summary>
        /// Only affects columns that already exist, so it must run after the grid is bound. With
        /// zero columns the bound is -1 and the loop body never runs.
        /// </summary>
        public void Read_only()
        {
            for (int i = 0; i <= GridView1.Columns.Count - 1; i++)
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// Reloads the whole table on every call, replacing the grid's data source rather than
        /// merging rows.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // The column order here fixes indexes 0 to 5, which BTNEDIT_ItemClick reads by
                // position. Reordering these columns would send values to the wrong edit controls.
                string sql = "select kodejenissimpanan, jenissimpanan, minimal, persen, kunci, kodeakunsimpan FROM msjenissimpanan order bY kodejenissimpanan";
                DataTable dt = new DataTable();
                MySqlDataAdapter adapter = new MySqlDataAdapter(sql, Koneksi.konek);
                // A new DataTable is filled each time, so rows deleted in the database vanish from
                // the grid after the next call.
                adapter.Fill(dt);
                GridControl1.DataSource = dt;
                // Relies on the grid having created a column named minimal from the bound table.
                // With N2, a value of 1500 displays as 1,500.00, with separators set by the
                // current culture.
                GridView1.Columns["minimal"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["minimal"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // Connection or query errors appear as a message box showing only the message
                // text, and the grid keeps whatever source it had before.
                ProjectData.SetProjectError(ex);
                Exception e = ex;
                Interaction.MsgBox(e.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            // Runs whether or not the load succeeded, locking whatever columns the grid has at
            // that point.
            Read_only();
        }

        private void FLISTJENISSIMPANAN_Load(object sender, EventArgs e)
        {
            data_record();
        }

        /// <summary>
        /// kodeotomatis is called before the dialog opens so the form starts with a generated code.
        /// ShowDialog blocks this handler until the edit form closes.
        /// </summary>
        private void BTNTAMBAH_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            FLISTEDITJENISSIMPANAN fEditJenisSimpanan = new FLISTEDITJENISSIMPANAN();
            fEditJenisSimpanan.kodeotomatis();
            fEditJenisSimpanan.ShowDialog();
        }

        private void BTNEDIT_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Returns quietly when the grid is empty or no row has focus.
            if (GridView1.GetFocusedDataRow() == null)
                return;
            // Indexes 0 to 5 follow the SELECT order in data_record: code, name, minimal, percent,
            // kunci and account code. For kunci, a stored 1 becomes "1" and checks the box, and
            // any other value leaves it unchecked.
            FLISTEDITJENISSIMPANAN fEditJenisSimpanan = new FLISTEDITJENISSIMPANAN()
            {
                txtkodesupplier =
                {
                    Text = Conversions.ToString(GridView1.GetFocusedDataRow()[0])
                },
                txtnamasupplier =
                {
                    Text = Conversions.ToString(GridView1.GetFocusedDataRow()[1])
                },
                TextBox1 =
                {
                    Text = Conversions.ToString(GridView1.GetFocusedDataRow()[2])
                },
                TextBox2 =
                {
                    Text = Conversions.ToString(GridView1.GetFocusedDataRow()[3])
                },
                CheckBox1 =
                {
                    Checked = Conversions.ToString(GridView1.GetFocusedDataRow()[4]) == "1"
                },
                lookupakun =
                {
                    EditValue = Conversions.ToString(GridView1.GetFocusedDataRow()[5])
                }
            };

            // Shown modelessly, unlike the add path, so this handler returns at once and the list
            // stays usable while editing.
            fEditJenisSimpanan.Show();
            fEditJenisSimpanan.Focus();
        }

        private void BTNHAPUS_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Closes the reader shared through Koneksi before new commands run, because a MySQL
            // connection allows only one open reader at a time.
            Koneksi.sqlReader.Close();
            if (GridView1.GetFocusedDataRow() == null)
                return;
            // Nothing happens unless the user answers Yes to the confirmation.
            if (Interaction.MsgBox("Apakah jenissimpanan " + Conversions.ToString(GridView1.GetFocusedDataRow()["jenissimpanan"]) + " Akan dihapus?", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
            {
                Koneksi.bukaDB();
                // Any row in trsimpanan that uses this code blocks the delete. The value is passed
                // as a parameter rather than joined into the SQL text.
                Koneksi.sqlCommand = new MySqlCommand("Select * from trsimpanan where kodejenissimpanan = @kode", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kode", GridView1.GetFocusedDataRow()["kodejenissimpanan"].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                // HasRows is decided by the query result, so the Read call does not change which
                // branch runs.
                Koneksi.sqlReader.Read();
                if (Koneksi.sqlReader.HasRows)
                {
                    // The reader is closed on this path as well, leaving the shared connection
                    // free for later commands.
                    Koneksi.sqlReader.Close();
                    Interaction.MsgBox("Sudah Terdapat Data Pada Menu. Hapus terlebih dahulu menu!", MsgBoxStyle.Information, null);
                }
                else if (!Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    try
                    {
                        // Deletes by the focused row's kodejenissimpanan. Any error is reported in
                        // full through ToString and does not stop the reload below.
                        Koneksi.sqlCommand = new MySqlCommand("delete from msjenissimpanan where kodejenissimpanan = @kode", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kode", GridView1.GetFocusedDataRow()["kodejenissimpanan"].ToString());
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        Exception e1 = ex;
                        Interaction.MsgBox(e1.ToString(), MsgBoxStyle.OkOnly, null);
                        ProjectData.ClearProjectError();
                    }

                    // Closes the reader from the delete command, then reloads so the removed row
                    // disappears from the grid.
                    Koneksi.sqlReader.Close();
                    data_record();
                }
            }
        }

        /// <summary>
        /// Opens the DevExpress ribbon print preview of the grid's current rows instead of writing
        /// a file directly.
        /// </summary>
        private void BTNEXCEL_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void BTNKELUAR_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The form closes only on Yes; No leaves it open unchanged.
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Jenis Simpanan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                this.Close();
            }
        }
    }
}
