/*
 * Lists items for the cashier form. Loading the form calls data_record. That method calls filter
 * to build a WHERE clause, queries the MySQL view vwbarangjual2, binds the result to the grid and
 * locks every column against editing. Moving the focused row copies its hidden details into the
 * right-hand nav pane and the status bar. A double-click or Enter calls pilihan, which copies the
 * focused row into FKASIR2, sets Koneksi.kodebarang and Koneksi.PPN, and closes this form. The
 * sudahdipilih flag makes sure one gesture picks only once, and it is cleared each time the form
 * becomes visible.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Base;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    [DesignerGenerated]
    public class FLISTBARANGKASIR : XtraForm
    {
        /// <summary>
        /// Both BarManagers are created with this container, so disposing it in Dispose also
        /// disposes them.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Set only through the GridControl1 property, so that its event handlers are moved
        /// whenever the control is replaced.
        /// </summary>
        private DevExpress.XtraGrid.GridControl _GridControl1;
        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

        /// <summary>
        /// Load is hooked here, but it only fires when the form is shown. By then
        /// InitializeComponent has already assigned the grid properties and wired the grid events.
        /// </summary>
        public FLISTBARANGKASIR()
        {
            Load += FLISTBARANGKASIR_Load;
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes base.Dispose run even if disposing the container throws.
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
        /// Builds the layout: a grid filling the left side, a nav pane docked right, and
        /// BarManager2's bottom status bar showing lblnamaitem. The grid has 15 columns. Eight are
        /// visible (KodeBarang, Barcode, NamaBarang, Merk, QtyK, Satuan, HJ, KodeLokasi). The other
        /// seven are hidden, and FocusedRowChanged shows six of them as nav captions. All six nav
        /// items start with empty captions.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            NavBarControl1 = new DevExpress.XtraNavBar.NavBarControl();
            NavBarGroup1 = new DevExpress.XtraNavBar.NavBarGroup();
            NVKATEGORI = new DevExpress.XtraNavBar.NavBarItem();
            NVSUPPLIER = new DevExpress.XtraNavBar.NavBarItem();
            NVAKTIF = new DevExpress.XtraNavBar.NavBarItem();
            NVJENIS = new DevExpress.XtraNavBar.NavBarItem();
            NVPPN = new DevExpress.XtraNavBar.NavBarItem();
            NVSATUANDEFAULT = new DevExpress.XtraNavBar.NavBarItem();
            BarManager2 = new DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            lblnamaitem = new DevExpress.XtraBars.BarStaticItem();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            BarButtonItem1 = new DevExpress.XtraBars.BarButtonItem();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            colKodeBarang = new DevExpress.XtraGrid.Columns.GridColumn();
            colBarcode = new DevExpress.XtraGrid.Columns.GridColumn();
            colNamaBarang = new DevExpress.XtraGrid.Columns.GridColumn();
            colKategori = new DevExpress.XtraGrid.Columns.GridColumn();
            colMerk = new DevExpress.XtraGrid.Columns.GridColumn();
            colQtyK = new DevExpress.XtraGrid.Columns.GridColumn();
            colSatuan = new DevExpress.XtraGrid.Columns.GridColumn();
            colHJ = new DevExpress.XtraGrid.Columns.GridColumn();
            colNamaSupplier = new DevExpress.XtraGrid.Columns.GridColumn();
            colAktif = new DevExpress.XtraGrid.Columns.GridColumn();
            colJenis = new DevExpress.XtraGrid.Columns.GridColumn();
            colPPN = new DevExpress.XtraGrid.Columns.GridColumn();
            colKodeLokasi = new DevExpress.XtraGrid.Columns.GridColumn();
            colHPP = new DevExpress.XtraGrid.Columns.GridColumn();
            colsatuandefault = new DevExpress.XtraGrid.Columns.GridColumn();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)NavBarControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            SuspendLayout();
            //
            // BarManager1
            //
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(barDockControlRight);
            BarManager1.Form = this;
            //
            // barDockControlTop
            //
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(4);
            barDockControlTop.Size = new System.Drawing.Size(1804, 0);
            //
            // barDockControlBottom
            //
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 815);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(4);
            barDockControlBottom.Size = new System.Drawing.Size(1804, 0);
            //
            // barDockControlLeft
            //
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(4);
            barDockControlLeft.Size = new System.Drawing.Size(0, 815);
            //
            // barDockControlRight
            //
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1804, 0);
            barDockControlRight.Manager = BarManager1;
            barDockControlRight.Margin = new Padding(4);
            barDockControlRight.Size = new System.Drawing.Size(0, 815);
            //
            // NavBarControl1
            //
            NavBarControl1.ActiveGroup = NavBarGroup1;
            NavBarControl1.Dock = DockStyle.Right;
            NavBarControl1.Groups.AddRange(new DevExpress.XtraNavBar.NavBarGroup[] { NavBarGroup1 });
            NavBarControl1.Items.AddRange(new DevExpress.XtraNavBar.NavBarItem[] { NVKATEGORI, NVSUPPLIER, NVAKTIF, NVJENIS, NVPPN, NVSATUANDEFAULT });
            NavBarControl1.Location = new System.Drawing.Point(1244, 0);
            NavBarControl1.Margin = new Padding(4);
            NavBarControl1.Name = "NavBarControl1";
            NavBarControl1.OptionsNavPane.ExpandedWidth = 560;
            NavBarControl1.Size = new System.Drawing.Size(560, 815);
            NavBarControl1.TabIndex = 5;
            NavBarControl1.Text = "NavBarControl1";
            //
            // NavBarGroup1
            //
            NavBarGroup1.Caption = "INFORMASI ";
            NavBarGroup1.Expanded = true;
            NavBarGroup1.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[]
            {
                new DevExpress.XtraNavBar.NavBarItemLink(NVKATEGORI),
                new DevExpress.XtraNavBar.NavBarItemLink(NVSUPPLIER),
                new DevExpress.XtraNavBar.NavBarItemLink(NVAKTIF),
                new DevExpress.XtraNavBar.NavBarItemLink(NVJENIS),
                new DevExpress.XtraNavBar.NavBarItemLink(NVPPN),
                new DevExpress.XtraNavBar.NavBarItemLink(NVSATUANDEFAULT)
            });
            NavBarGroup1.Name = "NavBarGroup1";
            //
            // NVKATEGORI
            //
            NVKATEGORI.Caption = "";
            NVKATEGORI.Name = "NVKATEGORI";
            //
            // NVSUPPLIER
            //
            NVSUPPLIER.Caption = "";
            NVSUPPLIER.Name = "NVSUPPLIER";
            //
            // NVAKTIF
            //
            NVAKTIF.Caption = "";
            NVAKTIF.Name = "NVAKTIF";
            //
            // NVJENIS
            //
            NVJENIS.Caption = "";
            NVJENIS.Name = "NVJENIS";
            //
            // NVPPN
            //
            NVPPN.Caption = "";
            NVPPN.Name = "NVPPN";
            //
            // NVSATUANDEFAULT
            //
            NVSATUANDEFAULT.Caption = "";
            NVSATUANDEFAULT.Name = "NVSATUANDEFAULT";
            //
            // BarManager2
            //
            BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3 });
            BarManager2.DockControls.Add(BarDockControl1);
            BarManager2.DockControls.Add(BarDockControl2);
            BarManager2.DockControls.Add(BarDockControl3);
            BarManager2.DockControls.Add(BarDockControl4);
            BarManager2.Form = this;
            BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BarButtonItem1, lblnamaitem });
            BarManager2.MaxItemId = 2;
            BarManager2.StatusBar = Bar3;
            //
            // Bar3
            //
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(lblnamaitem) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            //
            // lblnamaitem
            //
            lblnamaitem.Caption = "NAMAITEM";
            lblnamaitem.Id = 1;
            lblnamaitem.Name = "lblnamaitem";
            lblnamaitem.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph;
            //
            // BarDockControl1
            //
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Top;
            BarDockControl1.Location = new System.Drawing.Point(0, 0);
            BarDockControl1.Manager = BarManager2;
            BarDockControl1.Margin = new Padding(4);
            BarDockControl1.Size = new System.Drawing.Size(1804, 0);
            //
            // BarDockControl2
            //
            BarDockControl2.CausesValidation = false;
            BarDockControl2.Dock = DockStyle.Bottom;
            BarDockControl2.Location = new System.Drawing.Point(0, 815);
            BarDockControl2.Manager = BarManager2;
            BarDockControl2.Margin = new Padding(4);
            BarDockControl2.Size = new System.Drawing.Size(1804, 42);
            //
            // BarDockControl3
            //
            BarDockControl3.CausesValidation = false;
            BarDockControl3.Dock = DockStyle.Left;
            BarDockControl3.Location = new System.Drawing.Point(0, 0);
            BarDockControl3.Manager = BarManager2;
            BarDockControl3.Margin = new Padding(4);
            BarDockControl3.Size = new System.Drawing.Size(0, 815);
            //
            // BarDockControl4
            //
            BarDockControl4.CausesValidation = false;
            BarDockControl4.Dock = DockStyle.Right;
            BarDockControl4.Location = new System.Drawing.Point(1804, 0);
            BarDockControl4.Manager = BarManager2;
            BarDockControl4.Margin = new Padding(4);
            BarDockControl4.Size = new System.Drawing.Size(0, 815);
            //
            // BarButtonItem1
            //
            BarButtonItem1.Caption = "BarButtonItem1";
            BarButtonItem1.Id = 0;
            BarButtonItem1.Name = "BarButtonItem1";
            //
            // GridControl1
            //
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(4);
            GridControl1.Location = new System.Drawing.Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(4);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1244, 815);
            GridControl1.TabIndex = 10;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            //
            // GridView1
            //
            GridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { colKodeBarang, colBarcode, colNamaBarang, colKategori, colMerk, colQtyK, colSatuan, colHJ, colNamaSupplier, colAktif, colJenis, colPPN, colKodeLokasi, colHPP, colsatuandefault });
            GridView1.DetailHeight = 461;
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsEditForm.PopupEditFormWidth = 1067;
            GridView1.OptionsFind.AlwaysVisible = true;
            GridView1.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.ShowAlways;
            GridView1.OptionsView.ShowGroupPanel = false;
            //
            // colKodeBarang
            //
            colKodeBarang.Caption = "KodeBarang";
            colKodeBarang.FieldName = "KodeBarang";
            colKodeBarang.MinWidth = 40;
            colKodeBarang.Name = "colKodeBarang";
            colKodeBarang.Visible = true;
            colKodeBarang.VisibleIndex = 0;
            colKodeBarang.Width = 149;
            //
            // colBarcode
            //
            colBarcode.Caption = "Barcode";
            colBarcode.FieldName = "Barcode";
            colBarcode.MinWidth = 40;
            colBarcode.Name = "colBarcode";
            colBarcode.Visible = true;
            colBarcode.VisibleIndex = 1;
            colBarcode.Width = 149;
            //
            // colNamaBarang
            //
            colNamaBarang.Caption = "NamaBarang";
            colNamaBarang.FieldName = "NamaBarang";
            colNamaBarang.MinWidth = 40;
            colNamaBarang.Name = "colNamaBarang";
            colNamaBarang.Visible = true;
            colNamaBarang.VisibleIndex = 2;
            colNamaBarang.Width = 149;
            //
            // colKategori
            //
            colKategori.Caption = "Kategori";
            colKategori.FieldName = "Kategori";
            colKategori.MinWidth = 40;
            colKategori.Name = "colKategori";
            colKategori.Width = 149;
            //
            // colMerk
            //
            colMerk.Caption = "Merk";
            colMerk.FieldName = "Merk";
            colMerk.MinWidth = 40;
            colMerk.Name = "colMerk";
            colMerk.Visible = true;
            colMerk.VisibleIndex = 3;
            colMerk.Width = 149;
            //
            // colQtyK
            //
            colQtyK.Caption = "QtyK";
            colQtyK.FieldName = "QtyK";
            colQtyK.MinWidth = 40;
            colQtyK.Name = "colQtyK";
            colQtyK.Visible = true;
            colQtyK.VisibleIndex = 4;
            colQtyK.Width = 149;
            //
            // colSatuan
            //
            colSatuan.Caption = "Satuan";
            colSatuan.FieldName = "Satuan";
            colSatuan.MinWidth = 40;
            colSatuan.Name = "colSatuan";
            colSatuan.Visible = true;
            colSatuan.VisibleIndex = 5;
            colSatuan.Width = 149;
            //
            // colHJ
            //
            colHJ.Caption = "HJ";
            colHJ.FieldName = "HJ";
            colHJ.MinWidth = 40;
            colHJ.Name = "colHJ";
            colHJ.Visible = true;
            colHJ.VisibleIndex = 6;
            colHJ.Width = 149;
            //
            // colNamaSupplier
            //
            colNamaSupplier.Caption = "NamaSupplier";
            colNamaSupplier.FieldName = "NamaSupplier";
            colNamaSupplier.MinWidth = 40;
            colNamaSupplier.Name = "colNamaSupplier";
            colNamaSupplier.Width = 149;
            //
            // colAktif
            //
            colAktif.Caption = "Aktif";
            colAktif.FieldName = "Aktif";
            colAktif.MinWidth = 40;
            colAktif.Name = "colAktif";
            colAktif.Width = 149;
            //
            // colJenis
            //
            colJenis.Caption = "Jenis";
            colJenis.FieldName = "Jenis";
            colJenis.MinWidth = 40;
            colJenis.Name = "colJenis";
            colJenis.Width = 149;
            //
            // colPPN
            //
            colPPN.Caption = "PPN";
            colPPN.FieldName = "PPN";
            colPPN.MinWidth = 40;
            colPPN.Name = "colPPN";
            colPPN.Width = 149;
            //
            // colKodeLokasi
            //
            colKodeLokasi.Caption = "KodeLokasi";
            colKodeLokasi.FieldName = "KodeLokasi";
            colKodeLokasi.MinWidth = 40;
            colKodeLokasi.Name = "colKodeLokasi";
            colKodeLokasi.Visible = true;
            colKodeLokasi.VisibleIndex = 7;
            colKodeLokasi.Width = 149;
            //
            // colHPP
            //
            colHPP.Caption = "HPP";
            colHPP.FieldName = "HPP";
            colHPP.MinWidth = 40;
            colHPP.Name = "colHPP";
            colHPP.Width = 149;
            //
            // colsatuandefault
            //
            colsatuandefault.Caption = "satuandefault";
            colsatuandefault.FieldName = "satuandefault";
            colsatuandefault.MinWidth = 40;
            colsatuandefault.Name = "colsatuandefault";
            colsatuandefault.Width = 149;
            //
            // FLISTBARANGKASIR
            //
            AutoScaleDimensions = new System.Drawing.SizeF(12f, 25f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1804, 857);
            Controls.Add(GridControl1);
            Controls.Add(NavBarControl1);
            Controls.Add(barDockControlLeft);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Controls.Add(BarDockControl3);
            Controls.Add(BarDockControl4);
            Controls.Add(BarDockControl2);
            Controls.Add(BarDockControl1);
            Margin = new Padding(4);
            Name = "FLISTBARANGKASIR";
            Text = "LIST BARANG KASIR";
            WindowState = FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ((System.ComponentModel.ISupportInitialize)NavBarControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager2).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Plain designer references with no attached behaviour. Only GridControl1 and GridView1
        /// wire events in their setters.
        /// </summary>
        internal virtual DevExpress.XtraBars.BarManager BarManager1 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight { get; set; }

        /// <summary>
        /// The setter detaches DoubleClick and KeyPress from the previous control before storing
        /// the new one, then attaches them to it. Replacing the control therefore never leaves
        /// handlers on both controls.
        /// </summary>
        internal virtual DevExpress.XtraGrid.GridControl GridControl1
        {
            get
            {
                return _GridControl1;
            }

            set
            {
                EventHandler gridControl_DoubleClickEventHandler = GridControl1_DoubleClick;
                KeyPressEventHandler gridControl_KeyPressEventHandler = GridControl1_KeyPress;
                {
                    var withBlock = _GridControl1;
                    if ((withBlock != null))
                    {
                        withBlock.DoubleClick -= gridControl_DoubleClickEventHandler;
                        withBlock.KeyPress -= gridControl_KeyPressEventHandler;
                    }

                    _GridControl1 = value;
                    withBlock = _GridControl1;
                    if ((withBlock != null))
                    {
                        withBlock.DoubleClick += gridControl_DoubleClickEventHandler;
                        withBlock.KeyPress += gridControl_KeyPressEventHandler;
                    }
                }
            }
        }

        /// <summary>
        /// Like GridControl1, but it moves four events: DoubleClick, RowCellClick, KeyPress and
        /// FocusedRowChanged. A null value just detaches from the old view.
        /// </summary>
        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
        {
            get
            {
                return _GridView1;
            }

            set
            {
                EventHandler gridView_DoubleClickEventHandler = GridView1_DoubleClick;
                DevExpress.XtraGrid.Views.Grid.RowCellClickEventHandler gridView_RowCellClickEventHandler = GridView1_RowCellClick;
                KeyPressEventHandler gridView_KeyPressEventHandler = GridView1_KeyPress;
                FocusedRowChangedEventHandler gridView_FocusedRowChangedEventHandler = GridView1_FocusedRowChanged;
                {
                    var withBlock = _GridView1;
                    if ((withBlock != null))
                    {
                        withBlock.DoubleClick -= gridView_DoubleClickEventHandler;
                        withBlock.RowCellClick -= gridView_RowCellClickEventHandler;
                        withBlock.KeyPress -= gridView_KeyPressEventHandler;
                        withBlock.FocusedRowChanged -= gridView_FocusedRowChangedEventHandler;
                    }

                    _GridView1 = value;
                    withBlock = _GridView1;
                    if ((withBlock != null))
                    {
                        withBlock.DoubleClick += gridView_DoubleClickEventHandler;
                        withBlock.RowCellClick += gridView_RowCellClickEventHandler;
                        withBlock.KeyPress += gridView_KeyPressEventHandler;
                        withBlock.FocusedRowChanged += gridView_FocusedRowChangedEventHandler;
                    }
                }
            }
        }

        internal virtual DevExpress.XtraNavBar.NavBarControl NavBarControl1 { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarGroup NavBarGroup1 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3 { get; set; }
        internal virtual DevExpress.XtraBars.BarManager BarManager2 { get; set; }
        internal virtual DevExpress.XtraBars.Bar Bar3 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2 { get; set; }
        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4 { get; set; }
        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem1 { get; set; }
        internal virtual DevExpress.XtraBars.BarStaticItem lblnamaitem { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVKATEGORI { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVSUPPLIER { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVAKTIF { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVJENIS { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVPPN { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colKodeBarang { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colBarcode { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colNamaBarang { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colKategori { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colMerk { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colQtyK { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colSatuan { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colHJ { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colNamaSupplier { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colAktif { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colJenis { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colPPN { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colKodeLokasi { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colHPP { get; set; }
        internal virtual DevExpress.XtraGrid.Columns.GridColumn colsatuandefault { get; set; }
        internal virtual DevExpress.XtraNavBar.NavBarItem NVSATUANDEFAULT { get; set; }

        /// <summary>
        /// Stores a WHERE clause in the aktif field, not a flag. It always restricts to the
        /// division shown in Form1.divisi.Caption. When Koneksi.cek2 equals "1", it also keeps only
        /// rows whose Aktif column is 'Aktif'. For example, with a caption of D01 and cek2 not "1",
        /// aktif becomes "where kodedivisi = 'D01'".
        /// </summary>
        public void filter()
        {
            if (Operators.CompareString(Koneksi.cek2, "1", false) == 0)
            {
                aktif = "where Aktif = 'Aktif' and kodedivisi = '" + TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption + "'";
            }
            else
            {
                aktif = "where kodedivisi = '" + TALDEDOR.My.MyProject.Forms.Form1.divisi.Caption + "'";
            }
        }

        /// <summary>
        /// Turns AllowEdit off for every column in the view. If there are no columns, the loop runs
        /// zero times.
        /// </summary>
        public void Read_only()
        {
            var loopTo = GridView1.Columns.Count - 1;
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        /// <summary>
        /// Fills the grid. filter must run first, because the query appends aktif and then adds its
        /// own "and (...)". That only works because aktif always begins with "where". With the
        /// example above, the query becomes select * from vwbarangjual2 where kodedivisi = 'D01'
        /// and (qtyk &lt;&gt; 0 or jenis = 'JASA'). Rows with zero QtyK are therefore hidden unless
        /// their Jenis is JASA.
        /// </summary>
        public void data_record()
        {
            filter();
            try
            {
                Koneksi.bukaDB();
                var adapter = new MySql.Data.MySqlClient.MySqlDataAdapter("select * from vwbarangjual2 " + aktif + " and (qtyk <> 0 or jenis = 'JASA')", Koneksi.konek);
                var table = new DataTable();
                adapter.Fill(table);
                GridControl1.DataSource = table;
                // Indexes follow the designer's AddRange order, not the visible order. Index 2 is
                // NamaBarang (widened to 300), 5 is QtyK and 7 is HJ. Both QtyK and HJ show two
                // decimal places. Reordering the AddRange list would change which columns these
                // lines touch.
                GridView1.Columns[2].Width = 300;
                GridView1.Columns[7].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns[7].DisplayFormat.FormatString = "N2";
                GridView1.Columns[5].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns[5].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // A failed connection or query only shows its message. The grid keeps whatever
                // DataSource it had before.
                ProjectData.SetProjectError(ex);
                var x = ex;
                Interaction.MsgBox(x.Message, MsgBoxStyle.OkOnly);
                ProjectData.ClearProjectError();
            }

            // Runs whether or not the query succeeded, so the designer columns stay read-only
            // either way.
            Read_only();
        }

        private void FLISTBARANGKASIR_Load(object sender, EventArgs e)
        {
            data_record();
        }

        /// <summary>
        /// Clears the pick guard whenever the form is shown again, so a reused instance can hand
        /// over another item.
        /// </summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            if (Visible)
                sudahdipilih = false;
            base.OnVisibleChanged(e);
        }

        /// <summary>
        /// Copies the focused row into FKASIR2: name into two controls, code, unit and selling
        /// price. The code and the ppn value also go into Koneksi's shared fields.
        /// FKASIR2.isikonversi and FKASIR2.isiakun are called only after those values are set.
        /// Focus then goes to the selected quantity box, and this form closes.
        /// </summary>
        public void pilihan()
        {
            // One double-click fires GridControl1.DoubleClick, GridView1.DoubleClick and
            // RowCellClick, all of which call this method. The flag makes only the first call act.
            if (sudahdipilih)
                return;
            var row = GridView1.GetFocusedDataRow();
            // With no focused data row, for example an empty grid, nothing is copied and the flag
            // stays false, so a later attempt can still pick.
            if (row != null)
            {
                // Set before any copying, so calls raised while this one runs return at once.
                sudahdipilih = true;
                TALDEDOR.My.MyProject.Forms.FKASIR2.txtnamabarang.Text = row["NamaBarang"].ToString();
                Koneksi.kodebarang = row["KodeBarang"].ToString();
                TALDEDOR.My.MyProject.Forms.FKASIR2.txtkodebarang.Text = Koneksi.kodebarang;
                TALDEDOR.My.MyProject.Forms.FKASIR2.lblnamabarang.Text = row["NamaBarang"].ToString();
                TALDEDOR.My.MyProject.Forms.FKASIR2.cbosatuan.Text = row["Satuan"].ToString();
                TALDEDOR.My.MyProject.Forms.FKASIR2.txtharga.Text = row["HJ"].ToString();
                Koneksi.PPN = row["ppn"].ToString();
                TALDEDOR.My.MyProject.Forms.FKASIR2.isikonversi();
                TALDEDOR.My.MyProject.Forms.FKASIR2.isiakun();
                TALDEDOR.My.MyProject.Forms.FKASIR2.txtqty.Focus();
                TALDEDOR.My.MyProject.Forms.FKASIR2.txtqty.SelectAll();
                TALDEDOR.My.MyProject.Forms.FKASIR2.Focus();
                Close();
            }
        }

        private void GridControl1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        private void GridView1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        /// <summary>
        /// Clicks of 2 or more counts as a double-click on a cell. A single click only moves focus.
        /// </summary>
        private void GridView1_RowCellClick(object sender, DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs e)
        {
            if (e.Clicks >= 2)
            {
                pilihan();
            }
        }

        private void GridControl1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Keys.Return cast to char is the carriage-return character that the Enter key
            // produces in KeyPress.
            if (e.KeyChar == (char)Keys.Return)
            {
                pilihan();
            }
        }

        private void GridView1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Return)
            {
                pilihan();
            }
        }

        /// <summary>
        /// Fills the status bar with the item name and the nav pane with six fields that are hidden
        /// columns in the grid. Reading row["..."] throws if the view lacks any of these columns.
        /// </summary>
        private void GridView1_FocusedRowChanged(object sender, DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs e)
        {
            var row = GridView1.GetFocusedDataRow();
            if (row != null)
            {
                lblnamaitem.Caption = row["NamaBarang"].ToString();
                NVKATEGORI.Caption = "Kategori : " + row["Kategori"].ToString();
                NVSUPPLIER.Caption = "SUPPLIER : " + row["NamaSupplier"].ToString();
                NVAKTIF.Caption = "Aktif : " + row["Aktif"].ToString();
                NVJENIS.Caption = "Jenis : " + row["Jenis"].ToString();
                NVPPN.Caption = "PPN : " + row["PPN"].ToString();
                NVSATUANDEFAULT.Caption = "SATUAN DEFAULT : " + row["satuandefault"].ToString();
            }
        }

        // ===== Backing fields / state =====
        private DataTable dttable;
        /// <summary>
        /// Holds the WHERE clause from filter and is read only by data_record.
        /// </summary>
        private string aktif;
        /// <summary>
        /// True once pilihan has handed over a row. OnVisibleChanged resets it.
        /// </summary>
        private bool sudahdipilih;
    }
}
