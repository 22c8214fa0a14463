/*
 * Lists the mstindakkan table in a DevExpress grid and offers add, edit, delete, print-preview and
 * close buttons on a bottom status bar. On Load, data_record fills a DataTable from MySQL through
 * the shared Koneksi members, formats the money columns and then locks every column through
 * Read_only. Edit copies the focused row into the shared FEDITTINDAKKAN form. Add opens that same
 * form and calls its kodeotomatis. Delete first checks trkonsultasidetail for rows using the code,
 * then deletes, logs through hapustrhistori and reloads. Koneksi.sqlCommand and Koneksi.sqlReader
 * are reused by every query, so the handlers close the reader before issuing the next command.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using DevExpress.Utils;
using DevExpress.XtraGrid.Views.Base;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid;
using DevExpress.XtraBars;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTTINDAKKAN : Form
    {
        /// <summary>
        /// Container that owns BarManager1; disposing it in Dispose also disposes the bar manager.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// The AccessedThroughProperty attributes tie each backing field to the property of the
        /// same name; code assigns the properties so the br* setters can attach click handlers.
        /// </summary>
        [AccessedThroughProperty("GridView1")]
        private GridView _GridView1;

        [AccessedThroughProperty("GridControl1")]
        private GridControl _GridControl1;

        [AccessedThroughProperty("BarManager1")]
        private BarManager _BarManager1;

        [AccessedThroughProperty("Bar3")]
        private Bar _Bar3;

        [AccessedThroughProperty("brtambah")]
        private BarButtonItem _brtambah;

        [AccessedThroughProperty("bredit")]
        private BarButtonItem _bredit;

        [AccessedThroughProperty("brhapus")]
        private BarButtonItem _brhapus;

        [AccessedThroughProperty("brexcel")]
        private BarButtonItem _brexcel;

        [AccessedThroughProperty("brkeluar")]
        private BarButtonItem _brkeluar;

        [AccessedThroughProperty("barDockControlTop")]
        private BarDockControl _barDockControlTop;

        [AccessedThroughProperty("barDockControlBottom")]
        private BarDockControl _barDockControlBottom;

        [AccessedThroughProperty("barDockControlLeft")]
        private BarDockControl _barDockControlLeft;

        [AccessedThroughProperty("BarDockControl1")]
        private BarDockControl _BarDockControl1;

        [AccessedThroughProperty("barDockControlRight")]
        private BarDockControl _barDockControlRight;

        [AccessedThroughProperty("KELUAR")]
        private BarButtonItem _KELUAR;

        [AccessedThroughProperty("PRINT")]
        private BarButtonItem _PRINT;

        [AccessedThroughProperty("HAPUS")]
        private BarButtonItem _HAPUS;

        [AccessedThroughProperty("EDIT")]
        private BarButtonItem _EDIT;

        [AccessedThroughProperty("TAMBAH")]
        private BarButtonItem _TAMBAH;

        private int HAKTAMBAH;
        private int HAKEDIT;
        private int HAKHAPUS;

        /// <summary>
        /// Load is subscribed before InitializeComponent runs; the br* property setters called
        /// inside InitializeComponent attach the ItemClick handlers.
        /// </summary>
        public FLISTTINDAKKAN()
        {
            Load += FLISTTINDAKKAN_Load;
            InitializeComponent();
        }

        /// <summary>
        /// The finally block lets base.Dispose run even if disposing the container throws.
        /// </summary>
        [DebuggerNonUserCode()]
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
        /// Only brtambah, bredit, brhapus, brexcel and brkeluar go into BarManager1.Items and Bar3,
        /// with ids 0 to 4, so MaxItemId is 5. Bar3 is the status bar docked at the bottom, which
        /// is where the buttons appear. The grid fills the rest of the form and shows an
        /// auto-filter row.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            GridView1 = new GridView();
            GridControl1 = new GridControl();
            BarManager1 = new BarManager(components);
            Bar3 = new Bar();
            brtambah = new BarButtonItem();
            bredit = new BarButtonItem();
            brhapus = new BarButtonItem();
            brexcel = new BarButtonItem();
            brkeluar = new BarButtonItem();
            barDockControlTop = new BarDockControl();
            barDockControlBottom = new BarDockControl();
            barDockControlLeft = new BarDockControl();
            BarDockControl1 = new BarDockControl();
            barDockControlRight = new BarDockControl();
            KELUAR = new BarButtonItem();
            PRINT = new BarButtonItem();
            HAPUS = new BarButtonItem();
            EDIT = new BarButtonItem();
            TAMBAH = new BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            SuspendLayout();
            GridView1.DetailHeight = 547;
            GridView1.FixedLineWidth = 3;
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(3, 5, 3, 5);
            GridControl1.Location = new Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(3, 5, 3, 5);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(1441, 753);
            GridControl1.TabIndex = 10;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            BarManager1.Bars.AddRange(new Bar[] { Bar3 });
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new BarItem[] { brtambah, bredit, brhapus, brexcel, brkeluar });
            BarManager1.MaxItemId = 5;
            BarManager1.StatusBar = Bar3;
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(brtambah), new LinkPersistInfo(bredit), new LinkPersistInfo(brhapus), new LinkPersistInfo(brexcel), new LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            brtambah.Caption = "TAMBAH";
            brtambah.Id = 0;
            brtambah.ImageOptions.Image = My.Resources.Resources.icons8_Add_50;
            brtambah.Name = "brtambah";
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = My.Resources.Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            brexcel.Caption = "EXCEL";
            brexcel.Id = 3;
            brexcel.ImageOptions.Image = My.Resources.Resources.icons8_Google_Sheets_50;
            brexcel.Name = "brexcel";
            brkeluar.Caption = "KELUAR";
            brkeluar.Id = 4;
            brkeluar.ImageOptions.Image = My.Resources.Resources.icons8_Close_Window_50;
            brkeluar.Name = "brkeluar";
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(3, 5, 3, 5);
            barDockControlTop.Size = new Size(1441, 0);
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 753);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(3, 5, 3, 5);
            barDockControlBottom.Size = new Size(1441, 120);
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(3, 5, 3, 5);
            barDockControlLeft.Size = new Size(0, 753);
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new Point(1441, 0);
            BarDockControl1.Manager = BarManager1;
            BarDockControl1.Margin = new Padding(3, 5, 3, 5);
            BarDockControl1.Size = new Size(0, 753);
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(1441, 0);
            barDockControlRight.Manager = null;
            barDockControlRight.Size = new Size(0, 753);
            KELUAR.Caption = "KELUAR";
            KELUAR.Id = 5;
            KELUAR.Name = "KELUAR";
            PRINT.Caption = "PRINT";
            PRINT.Id = 4;
            PRINT.Name = "PRINT";
            HAPUS.Caption = "HAPUS";
            HAPUS.Id = 2;
            HAPUS.Name = "HAPUS";
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            AutoScaleDimensions = new SizeF(12F, 25F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1441, 873);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Name = "FLISTTINDAKKAN";
            Text = "LIST TIDAKKAN";
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Plain control properties; the Synchronized setter locks on the form instance while the
        /// field is replaced.
        /// </summary>
        internal virtual GridView GridView1
        {
            get
            {
                return _GridView1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

        internal virtual GridControl GridControl1
        {
            get
            {
                return _GridControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridControl1 = value;
            }
        }

        internal virtual BarManager BarManager1
        {
            get
            {
                return _BarManager1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarManager1 = value;
            }
        }

        internal virtual Bar Bar3
        {
            get
            {
                return _Bar3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Bar3 = value;
            }
        }

        internal virtual BarButtonItem brtambah
        {
            get
            {
                return _brtambah;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each set. Removing it from the old item still works
                // because delegates compare equal by target and method. Reassigning the property
                // therefore moves the click binding from the old item to the new one, and a null
                // value just detaches it.
                var value_ItemClick = new ItemClickEventHandler(brtambah_ItemClick);
                var value_ItemClick1 = _brtambah;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick -= value_ItemClick;
                }

                _brtambah = value;
                value_ItemClick1 = _brtambah;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick += value_ItemClick;
                }
            }
        }

        /// <summary>
        /// Same detach-then-attach pattern as brtambah, bound to bredit_ItemClick.
        /// </summary>
        internal virtual BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(bredit_ItemClick);
                var value_ItemClick1 = _bredit;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick -= value_ItemClick;
                }

                _bredit = value;
                value_ItemClick1 = _bredit;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick += value_ItemClick;
                }
            }
        }

        /// <summary>
        /// Same pattern, bound to brhapus_ItemClick.
        /// </summary>
        internal virtual BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(brhapus_ItemClick);
                var value_ItemClick1 = _brhapus;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick -= value_ItemClick;
                }

                _brhapus = value;
                value_ItemClick1 = _brhapus;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick += value_ItemClick;
                }
            }
        }

        /// <summary>
        /// Same pattern, bound to brexcel_ItemClick.
        /// </summary>
        internal virtual BarButtonItem brexcel
        {
            get
            {
                return _brexcel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(brexcel_ItemClick);
                var value_ItemClick1 = _brexcel;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick -= value_ItemClick;
                }

                _brexcel = value;
                value_ItemClick1 = _brexcel;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick += value_ItemClick;
                }
            }
        }

        /// <summary>
        /// Same pattern, bound to brkeluar_ItemClick.
        /// </summary>
        internal virtual BarButtonItem brkeluar
        {
            get
            {
                return _brkeluar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value_ItemClick = new ItemClickEventHandler(brkeluar_ItemClick);
                var value_ItemClick1 = _brkeluar;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick -= value_ItemClick;
                }

                _brkeluar = value;
                value_ItemClick1 = _brkeluar;
                if ((object)value_ItemClick1 != null)
                {
                    value_ItemClick1.ItemClick += value_ItemClick;
                }
            }
        }

        /// <summary>
        /// The dock controls only reserve edge space for bars; BarManager1 manages the four it
        /// registers.
        /// </summary>
        internal virtual BarDockControl barDockControlTop
        {
            get
            {
                return _barDockControlTop;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlTop = value;
            }
        }

        internal virtual BarDockControl barDockControlBottom
        {
            get
            {
                return _barDockControlBottom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlBottom = value;
            }
        }

        internal virtual BarDockControl barDockControlLeft
        {
            get
            {
                return _barDockControlLeft;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlLeft = value;
            }
        }

        internal virtual BarDockControl BarDockControl1
        {
            get
            {
                return _BarDockControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl1 = value;
            }
        }

        internal virtual BarDockControl barDockControlRight
        {
            get
            {
                return _barDockControlRight;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlRight = value;
            }
        }

        /// <summary>
        /// KELUAR, PRINT, HAPUS, EDIT and TAMBAH get captions and ids in InitializeComponent but
        /// are not added to BarManager1.Items or linked on Bar3, and their setters attach no
        /// handler.
        /// </summary>
        internal virtual BarButtonItem KELUAR
        {
            get
            {
                return _KELUAR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _KELUAR = value;
            }
        }

        internal virtual BarButtonItem PRINT
        {
            get
            {
                return _PRINT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PRINT = value;
            }
        }

        internal virtual BarButtonItem HAPUS
        {
            get
            {
                return _HAPUS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _HAPUS = value;
            }
        }

        internal virtual BarButtonItem EDIT
        {
            get
            {
                return _EDIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EDIT = value;
            }
        }

        internal virtual BarButtonItem TAMBAH
        {
            get
            {
                return _TAMBAH;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TAMBAH = value;
            }
        }

        /// <summary>
        /// Columns exist only after GridControl1.DataSource is set, so this runs at the end of
        /// data_record. With no columns, loopTo is -1 and the loop body never runs.
        /// </summary>
        public void Read_only()
        {
            int i = 0;
            int loopTo = GridView1.Columns.Count - 1;
            for (i = 0; i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        /// <summary>
        /// Copies the focused row into the shared FEDITTINDAKKAN instance. Indexes 0 to 4 follow
        /// the column order returned by select * in data_record. The delete handler treats index 0
        /// and "kodetindakkan" as the same value, so index 0 is the code column.
        /// </summary>
        private void bredit_ItemClick(object sender, ItemClickEventArgs e)
        {
            // GetFocusedDataRow is null when no data row is focused, for example in an empty grid;
            // nothing is opened then.
            if (GridView1.GetFocusedDataRow() is null)
                return;
            My.MyProject.Forms.FEDITTINDAKKAN.txtkodetindakkan.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[0]);
            My.MyProject.Forms.FEDITTINDAKKAN.txttindakkan.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[1]);
            My.MyProject.Forms.FEDITTINDAKKAN.txtbiaya.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[2]);
            My.MyProject.Forms.FEDITTINDAKKAN.txtppn.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[3]);
            My.MyProject.Forms.FEDITTINDAKKAN.txttotal.Text = Conversions.ToString(GridView1.GetFocusedDataRow()[4]);
            // The two account codes are read by field name through the late-bound indexer on
            // GetFocusedRow, which here is the row view over the DataTable.
            My.MyProject.Forms.FEDITTINDAKKAN.LookUpEdit1.EditValue = RuntimeHelpers.GetObjectValue(NewLateBinding.LateIndexGet(GridView1.GetFocusedRow(), new object[] { "kodeakunpendapatan" }, null));
            My.MyProject.Forms.FEDITTINDAKKAN.LookUpEdit2.EditValue = RuntimeHelpers.GetObjectValue(NewLateBinding.LateIndexGet(GridView1.GetFocusedRow(), new object[] { "kodeakunppn" }, null));
            // Show followed by Focus brings the already-created instance to the front if it is
            // open.
            My.MyProject.Forms.FEDITTINDAKKAN.Show();
            My.MyProject.Forms.FEDITTINDAKKAN.Focus();
        }

        /// <summary>
        /// Opens the same edit form as bredit without filling its fields. kodeotomatis is called
        /// after Show, so it runs on the visible instance.
        /// </summary>
        private void brtambah_ItemClick(object sender, ItemClickEventArgs e)
        {
            My.MyProject.Forms.FEDITTINDAKKAN.Show();
            My.MyProject.Forms.FEDITTINDAKKAN.Focus();
            My.MyProject.Forms.FEDITTINDAKKAN.kodeotomatis();
        }

        /// <summary>
        /// Writes one history row for the row still focused in the grid. It must run before
        /// data_record rebinds the grid, which is why brhapus calls it directly after the delete.
        /// User code and name come from Form1 captions, and jumlahedit is fixed at 0. For a focused
        /// name X, the status is "HAPUS TINDAKKAN-X".
        /// </summary>
        public void hapustrhistori()
        {
            // The shared reader left by the caller is closed first, because the MySQL connector
            // allows only one open reader per connection.
            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new global::MySql.Data.MySqlClient.MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlCommand.Parameters.AddWithValue("@status", "HAPUS TINDAKKAN-" + GridView1.GetFocusedDataRow()[1].ToString());
                // The timestamp is sent as text in 24-hour yyyy-MM-dd HH:mm:ss form, built from
                // the local clock.
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
                // The insert is run through ExecuteReader; the Read call only advances a reader
                // that has no result rows.
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception ex)
            {
                // The full exception text is shown, then execution falls through to close the
                // reader.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            }

            Koneksi.sqlReader.Close();
        }

        /// <summary>
        /// Deletes the focused row after confirmation, unless trkonsultasidetail still references
        /// its code.
        /// </summary>
        private void brhapus_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (GridView1.GetFocusedDataRow() is null)
                return;
            // The prompt uses the "tindakkan" column by name; answering No leaves everything
            // unchanged.
            if (Interaction.MsgBox("Apakah TINDAKKAN " + GridView1.GetFocusedDataRow()["tindakkan"] + " Akan dihapus?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // Koneksi.bukaDB is called before any command here uses Koneksi.sqlConnection.
                Koneksi.bukaDB();
                Koneksi.sqlCommand = new global::MySql.Data.MySqlClient.MySqlCommand("Select * from trkonsultasidetail where kodetindakkan = @kodetindakkan", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodetindakkan", GridView1.GetFocusedDataRow()[0].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
                // HasRows is true if at least one trkonsultasidetail row carries this
                // kodetindakkan; in that case the handler stops with a message and nothing is
                // deleted.
                if (Koneksi.sqlReader.HasRows)
                {
                    Koneksi.sqlReader.Close();
                    Interaction.MsgBox("Sudah Terdapat Data Pada Jasa. Hapus terlebih dahulu menu!", MsgBoxStyle.Information);
                    return;
                }
                else if (!Koneksi.sqlReader.HasRows)
                {
                    // The reference-check reader is closed before the delete command runs on the
                    // same connection.
                    Koneksi.sqlReader.Close();
                    try
                    {
                        Koneksi.sqlCommand = new global::MySql.Data.MySqlClient.MySqlCommand("delete from mstindakkan where kodetindakkan = @kodetindakkan", Koneksi.sqlConnection);
                        Koneksi.sqlCommand.Parameters.AddWithValue("@kodetindakkan", Conversions.ToString(GridView1.GetFocusedDataRow()["kodetindakkan"]));
                        // The delete also goes through ExecuteReader, and its reader is closed
                        // after the try block.
                        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                        Koneksi.sqlReader.Read();
                    }
                    catch (Exception ex)
                    {
                        // On a failed delete, the error is shown and the method returns, so no
                        // history row is written and the grid is not reloaded.
                        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
                        Koneksi.sqlReader.Close();
                        return;
                    }

                    Koneksi.sqlReader.Close();
                    // The order matters: hapustrhistori reads the focused row from the current
                    // grid data, and only then does data_record replace it.
                    hapustrhistori();
                    data_record();
                }
            }
        }

        /// <summary>
        /// Opens the DevExpress ribbon print preview of GridControl1; this handler writes no file
        /// itself.
        /// </summary>
        private void brexcel_ItemClick(object sender, ItemClickEventArgs e)
        {
            GridControl1.ShowRibbonPrintPreview();
        }

        private void brkeluar_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The form closes only on Yes.
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari List TINDAKKAN?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Rebuilds the grid from mstindakkan. The adapter uses Koneksi.konek, and Fill opens and
        /// closes that connection itself if it is closed.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // Rows come sorted by kodetindakkan, which is the first column the edit and delete
                // handlers read by index.
                var adapter = new global::MySql.Data.MySqlClient.MySqlDataAdapter("select * from mstindakkan order by kodetindakkan", Koneksi.konek);
                var table = new DataTable();
                adapter.Fill(table);
                GridControl1.DataSource = table;

                // The biaya, ppn and total columns must exist in the result. If one is missing,
                // the Columns lookup gives null and the next line throws. That is caught below, so
                // formatting and BestFitColumns are skipped.
                GridView1.Columns["biaya"].DisplayFormat.FormatType = FormatType.Numeric;
                // N2 shows two decimals with culture-specific group separators; for example,
                // 150000 displays as 150,000.00 under an English culture.
                GridView1.Columns["biaya"].DisplayFormat.FormatString = "N2";

                GridView1.Columns["ppn"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["ppn"].DisplayFormat.FormatString = "N2";

                GridView1.Columns["total"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["total"].DisplayFormat.FormatString = "N2";
                GridView1.BestFitColumns();
            }
            catch (Exception ex)
            {
                // Only the exception message is shown here. Read_only sits outside the try, so it
                // still runs after a failure.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }

            Read_only();
        }

        /// <summary>
        /// The grid is loaded first, and button() runs after it.
        /// </summary>
        private void FLISTTINDAKKAN_Load(object sender, EventArgs e)
        {
            data_record();
            button();
        }
    }
}
