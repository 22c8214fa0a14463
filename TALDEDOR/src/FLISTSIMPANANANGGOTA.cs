/*
 * Shows one row per member with summed amounts read from vwdatasimpanananggota, in a read-only
 * grid. On Load, data_record fills a DataTable, binds it to the grid and sets two-decimal display
 * formats on the five summed columns. Read_only then locks every column, and the Load handler adds
 * footer and group sums if binding succeeded. The bottom status bar links two buttons: EXCEL opens
 * a print preview of the grid, and KELUAR asks for confirmation before closing the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using TALDEDOR.My;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public class FLISTSIMPANANANGGOTA : XtraForm
    {
        /// <summary>
        /// Designer component container; Dispose releases it only when disposing is true and it is
        /// non-null.
        /// </summary>
        private IContainer components;

        /// <summary>
        /// Backing field for BTNKELUAR; the property setter moves the ItemClick handler whenever
        /// the item is replaced.
        /// </summary>
        [AccessedThroughProperty("BTNKELUAR")]
        private BarButtonItem _BTNKELUAR;

        [AccessedThroughProperty("BTNEXCEL")]
        private BarButtonItem _BTNEXCEL;

        public FLISTSIMPANANANGGOTA()
        {
            // Load is wired before the controls exist, but it only fires when the form is shown,
            // which is after InitializeComponent has finished.
            Load += FLISTSIMPANANANGGOTA_Load;
            // Assigning BTNKELUAR and BTNEXCEL here goes through their property setters, and those
            // setters attach the click handlers.
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            EDIT = new BarButtonItem();
            KELUAR = new BarButtonItem();
            PRINT = new BarButtonItem();
            HAPUS = new BarButtonItem();
            barDockControlRight = new BarDockControl();
            barDockControlLeft = new BarDockControl();
            BarDockControl1 = new BarDockControl();
            barDockControlBottom = new BarDockControl();
            barDockControlTop = new BarDockControl();
            BTNKELUAR = new BarButtonItem();
            BTNHAPUS = new BarButtonItem();
            BTNEDIT = new BarButtonItem();
            BTNTAMBAH = new BarButtonItem();
            Bar3 = new Bar();
            BTNEXCEL = new BarButtonItem();
            BarManager1 = new BarManager();
            GridView1 = new GridView();
            GridControl1 = new GridControl();
            TAMBAH = new BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            SuspendLayout();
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
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1053, 0);
            barDockControlRight.Margin = new Padding(2);
            barDockControlRight.Size = new System.Drawing.Size(0, 523);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            barDockControlLeft.Margin = new Padding(2, 3, 2, 3);
            barDockControlLeft.Size = new System.Drawing.Size(0, 523);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new System.Drawing.Point(1053, 0);
            BarDockControl1.Margin = new Padding(2, 3, 2, 3);
            BarDockControl1.Size = new System.Drawing.Size(0, 523);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 523);
            barDockControlBottom.Margin = new Padding(2, 3, 2, 3);
            barDockControlBottom.Size = new System.Drawing.Size(1053, 77);
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 0);
            barDockControlTop.Margin = new Padding(2, 3, 2, 3);
            barDockControlTop.Size = new System.Drawing.Size(1053, 0);
            // 
            // BTNKELUAR
            // 
            BTNKELUAR.Caption = "KELUAR";
            BTNKELUAR.Glyph = My.Resources.Resources.icons8_Close_Window_50;
            BTNKELUAR.Id = 4;
            BTNKELUAR.Name = "BTNKELUAR";
            // 
            // BTNHAPUS
            // 
            BTNHAPUS.Caption = "HAPUS";
            BTNHAPUS.Glyph = My.Resources.Resources.icons8_Delete_Filled_50;
            BTNHAPUS.Id = 2;
            BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BTNEDIT
            // 
            BTNEDIT.Caption = "EDIT";
            BTNEDIT.Glyph = My.Resources.Resources.icons8_Edit_50;
            BTNEDIT.Id = 1;
            BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNTAMBAH
            // 
            BTNTAMBAH.Caption = "TAMBAH";
            BTNTAMBAH.Glyph = My.Resources.Resources.icons8_Add_50;
            BTNTAMBAH.Id = 0;
            BTNTAMBAH.Name = "BTNTAMBAH";
            // 
            // Bar3
            // 
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new LinkPersistInfo(BTNEXCEL), new LinkPersistInfo(BTNKELUAR) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // BTNEXCEL
            // 
            BTNEXCEL.Caption = "EXCEL";
            BTNEXCEL.Glyph = My.Resources.Resources.icons8_Google_Sheets_50;
            BTNEXCEL.Id = 3;
            BTNEXCEL.Name = "BTNEXCEL";
            // 
            // BarManager1
            // 
            BarManager1.Bars.AddRange(new Bar[] { Bar3 });
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
            BarManager1.MaxItemId = 5;
            BarManager1.StatusBar = Bar3;
            // 
            // GridView1
            // 
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(2, 3, 2, 3);
            GridControl1.Location = new System.Drawing.Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(2, 3, 2, 3);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1053, 523);
            GridControl1.TabIndex = 18;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new BaseView[] { GridView1 });
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // FLISTSIMPANANANGGOTA
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7F, 16F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1053, 600);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Margin = new Padding(2, 3, 2, 3);
            Name = "FLISTSIMPANANANGGOTA";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "LIST SIMPANAN ANGGOTA";
            WindowState = FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        [field: AccessedThroughProperty("EDIT")]
        internal virtual BarButtonItem EDIT { get; set; }

        [field: AccessedThroughProperty("KELUAR")]
        internal virtual BarButtonItem KELUAR { get; set; }

        [field: AccessedThroughProperty("PRINT")]
        internal virtual BarButtonItem PRINT { get; set; }

        [field: AccessedThroughProperty("HAPUS")]
        internal virtual BarButtonItem HAPUS { get; set; }

        [field: AccessedThroughProperty("barDockControlRight")]
        internal virtual BarDockControl barDockControlRight { get; set; }

        [field: AccessedThroughProperty("barDockControlLeft")]
        internal virtual BarDockControl barDockControlLeft { get; set; }

        [field: AccessedThroughProperty("BarDockControl1")]
        internal virtual BarDockControl BarDockControl1 { get; set; }

        [field: AccessedThroughProperty("barDockControlBottom")]
        internal virtual BarDockControl barDockControlBottom { get; set; }

        [field: AccessedThroughProperty("barDockControlTop")]
        internal virtual BarDockControl barDockControlTop { get; set; }

        internal virtual BarButtonItem BTNKELUAR
        {
            get
            {
                return _BTNKELUAR;
            }

            // The setter unhooks the handler from the old item before hooking the new one. A
            // replaced item stops firing, and reassigning the same item leaves exactly one
            // subscription.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BTNKELUAR_ItemClick;
                var obj = default(BarButtonItem);
                obj = _BTNKELUAR;
                if (obj != null)
                {
                    obj.ItemClick -= value2;
                }

                _BTNKELUAR = value;
                obj = _BTNKELUAR;
                if (obj != null)
                {
                    obj.ItemClick += value2;
                }
            }
        }

        [field: AccessedThroughProperty("BTNHAPUS")]
        internal virtual BarButtonItem BTNHAPUS { get; set; }

        [field: AccessedThroughProperty("BTNEDIT")]
        internal virtual BarButtonItem BTNEDIT { get; set; }

        [field: AccessedThroughProperty("BTNTAMBAH")]
        internal virtual BarButtonItem BTNTAMBAH { get; set; }

        [field: AccessedThroughProperty("Bar3")]
        internal virtual Bar Bar3 { get; set; }

        internal virtual BarButtonItem BTNEXCEL
        {
            get
            {
                return _BTNEXCEL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = BTNEXCEL_ItemClick;
                var obj = default(BarButtonItem);
                obj = _BTNEXCEL;
                if (obj != null)
                {
                    obj.ItemClick -= value2;
                }

                _BTNEXCEL = value;
                obj = _BTNEXCEL;
                if (obj != null)
                {
                    obj.ItemClick += value2;
                }
            }
        }

        [field: AccessedThroughProperty("BarManager1")]
        internal virtual BarManager BarManager1 { get; set; }

        [field: AccessedThroughProperty("GridControl1")]
        internal virtual GridControl GridControl1 { get; set; }

        [field: AccessedThroughProperty("GridView1")]
        internal virtual GridView GridView1 { get; set; }

        [field: AccessedThroughProperty("TAMBAH")]
        internal virtual BarButtonItem TAMBAH { get; set; }

        public void Read_only()
        {
            // Walks only the columns the grid has at call time. If binding failed and there are no
            // columns, Count - 1 is -1 and the loop body never runs.
            for (int i = 0, loopTo = checked(GridView1.Columns.Count - 1); i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // Sums each amount per kodeanggota, namaanggota and unitkerja, exposing total as
                // totalsimpanan and ordering by kodeanggota. For example, two view rows for one
                // member with simpananpokok 100 and 50 become one grid row showing 150.
                var da = new MySqlDataAdapter("select kodeanggota, namaanggota, unitkerja, sum(simpananpokok) as simpananpokok, sum(simpananwajib) as simpananwajib, sum(simpanansukarela) as simpanansukarela, sum(lainlain) as lainlain, sum(total) as totalsimpanan from vwdatasimpanananggota group by kodeanggota, namaanggota, unitkerja order by kodeanggota", Koneksi.konek);
                var dt = new System.Data.DataTable();
                da.Fill(dt);
                // Binding creates the grid columns from the table's column names, so the Columns
                // lookups below depend on this assignment and on the aliases in the query.
                GridControl1.DataSource = dt;
                GridView1.Columns["simpananpokok"].DisplayFormat.FormatType = FormatType.Numeric;
                // N2 shows two decimals with group separators taken from the current culture.
                GridView1.Columns["simpananpokok"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["simpananwajib"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["simpananwajib"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["simpanansukarela"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["simpanansukarela"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["lainlain"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["lainlain"].DisplayFormat.FormatString = "N2";
                GridView1.Columns["totalsimpanan"].DisplayFormat.FormatType = FormatType.Numeric;
                GridView1.Columns["totalsimpanan"].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // Any failure in the connection, the query or a column lookup is shown in a
                // message box. Formatting steps after the failing line are skipped, but Read_only
                // still runs afterwards.
                ProjectData.SetProjectError(ex);
                Exception ex1 = ex;
                Interaction.MsgBox(ex1.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }

            Read_only();
        }

        private void FLISTSIMPANANANGGOTA_Load(object sender, EventArgs e)
        {
            // data_record swallows its own errors, so Load has to test the grid's state instead of
            // relying on an exception.
            data_record();
            // A missing simpananpokok column means binding did not happen, so no summaries are
            // added and the grid stays empty.
            if (GridView1.Columns["simpananpokok"] == null)
            {
                return;
            }
            var r = GridView1;
            // The footer must be visible for the per-column Sum items to appear. Each GroupSummary
            // item places that column's sum under the same column in group rows when the user
            // groups the grid.
            r.OptionsView.ShowFooter = true;
            r.Columns["simpananpokok"].Summary.Add(SummaryItemType.Sum, "simpananpokok", "{0:n2}");
            r.GroupSummary.Add(SummaryItemType.Sum, "simpananpokok", r.Columns["simpananpokok"], "{0:n2}");
            r.Columns["simpananwajib"].Summary.Add(SummaryItemType.Sum, "simpananwajib", "{0:n2}");
            r.GroupSummary.Add(SummaryItemType.Sum, "simpananwajib", r.Columns["simpananwajib"], "{0:n2}");
            r.Columns["simpanansukarela"].Summary.Add(SummaryItemType.Sum, "simpanansukarela", "{0:n2}");
            r.GroupSummary.Add(SummaryItemType.Sum, "simpanansukarela", r.Columns["simpanansukarela"], "{0:n2}");
            r.Columns["lainlain"].Summary.Add(SummaryItemType.Sum, "lainlain", "{0:n2}");
            r.GroupSummary.Add(SummaryItemType.Sum, "lainlain", r.Columns["lainlain"], "{0:n2}");
            r.Columns["totalsimpanan"].Summary.Add(SummaryItemType.Sum, "totalsimpanan", "{0:n2}");
            r.GroupSummary.Add(SummaryItemType.Sum, "totalsimpanan", r.Columns["totalsimpanan"], "{0:n2}");
            r = null;
        }

        private void BTNEXCEL_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opens a ribbon print preview of the current grid contents, including active filters
            // and summaries; this handler writes no file itself.
            GridControl1.ShowRibbonPrintPreview();
        }

        private void BTNKELUAR_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Only a Yes answer closes the form; any other answer keeps it open.
            if (Interaction.MsgBox("Apakah Anda Keluar Dari Simpanan Amggota?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
