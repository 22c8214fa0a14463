using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using TALDEDOR.My;


namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTANGGOTA : DevExpress.XtraEditors.XtraForm
    {

        //Form overrides dispose to clean up the component list.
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
            components = new System.ComponentModel.Container();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            brtambah = new DevExpress.XtraBars.BarButtonItem();
            bredit = new DevExpress.XtraBars.BarButtonItem();
            brhapus = new DevExpress.XtraBars.BarButtonItem();
            brexcel = new DevExpress.XtraBars.BarButtonItem();
            brkeluar = new DevExpress.XtraBars.BarButtonItem();
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            CETAKKAToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // GridView1
            // 
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            GridControl1.Location = new System.Drawing.Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1053, 523);
            GridControl1.TabIndex = 10;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // BarManager1
            // 
            BarManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3 });
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl1);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { brtambah, bredit, brhapus, brexcel, brkeluar });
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
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(brtambah), new DevExpress.XtraBars.LinkPersistInfo(bredit), new DevExpress.XtraBars.LinkPersistInfo(brhapus), new DevExpress.XtraBars.LinkPersistInfo(brexcel), new DevExpress.XtraBars.LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            brtambah.Caption = "TAMBAH";
            brtambah.Glyph = My.Resources.Resources.icons8_Add_50;
            brtambah.Id = 0;
            brtambah.Name = "brtambah";
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Glyph = My.Resources.Resources.icons8_Edit_50;
            bredit.Id = 1;
            bredit.Name = "bredit";
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Glyph = My.Resources.Resources.icons8_Delete_Filled_50;
            brhapus.Id = 2;
            brhapus.Name = "brhapus";
            // 
            // brexcel
            // 
            brexcel.Caption = "EXCEL";
            brexcel.Glyph = My.Resources.Resources.icons8_Google_Sheets_50;
            brexcel.Id = 3;
            brexcel.Name = "brexcel";
            // 
            // brkeluar
            // 
            brkeluar.Caption = "KELUAR";
            brkeluar.Glyph = My.Resources.Resources.icons8_Close_Window_50;
            brkeluar.Id = 4;
            brkeluar.Name = "brkeluar";
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 0);
            barDockControlTop.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlTop.Size = new System.Drawing.Size(1053, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 523);
            barDockControlBottom.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlBottom.Size = new System.Drawing.Size(1053, 77);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 0);
            barDockControlLeft.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            barDockControlLeft.Size = new System.Drawing.Size(0, 523);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl1.Location = new System.Drawing.Point(1053, 0);
            BarDockControl1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            BarDockControl1.Size = new System.Drawing.Size(0, 523);
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1053, 0);
            barDockControlRight.Margin = new System.Windows.Forms.Padding(2, 2, 2, 2);
            barDockControlRight.Size = new System.Drawing.Size(0, 523);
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
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // ContextMenuStrip1
            // 
            ContextMenuStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { CETAKKAToolStripMenuItem });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new System.Drawing.Size(171, 28);
            // 
            // CETAKKAToolStripMenuItem
            // 
            CETAKKAToolStripMenuItem.Name = "CETAKKAToolStripMenuItem";
            CETAKKAToolStripMenuItem.Size = new System.Drawing.Size(170, 24);
            CETAKKAToolStripMenuItem.Text = "CETAK KARTU";
            // 
            // FLISTANGGOTA
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7.0f, 16.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1053, 600);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
            Name = "FLISTANGGOTA";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "FLISTANGGOTA";
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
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

        internal virtual DevExpress.XtraGrid.GridControl GridControl1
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

        internal virtual DevExpress.XtraBars.BarManager BarManager1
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

        internal virtual DevExpress.XtraBars.Bar Bar3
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

        internal virtual DevExpress.XtraBars.BarButtonItem brtambah
        {
            get
            {
                return _brtambah;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler eventHandler = BTNTAMBAH_ItemClick;
                if (_brtambah != null)
                {
                    _brtambah.ItemClick -= eventHandler;
                }

                _brtambah = value;
                if (_brtambah != null)
                {
                    _brtambah.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler eventHandler = BTNEDIT_ItemClick;
                if (_bredit != null)
                {
                    _bredit.ItemClick -= eventHandler;
                }

                _bredit = value;
                if (_bredit != null)
                {
                    _bredit.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler eventHandler = BTNHAPUS_ItemClick;
                if (_brhapus != null)
                {
                    _brhapus.ItemClick -= eventHandler;
                }

                _brhapus = value;
                if (_brhapus != null)
                {
                    _brhapus.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem brexcel
        {
            get
            {
                return _brexcel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler eventHandler = BTNEXCEL_ItemClick;
                if (_brexcel != null)
                {
                    _brexcel.ItemClick -= eventHandler;
                }

                _brexcel = value;
                if (_brexcel != null)
                {
                    _brexcel.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get
            {
                return _brkeluar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler eventHandler = BTNKELUAR_ItemClick;
                if (_brkeluar != null)
                {
                    _brkeluar.ItemClick -= eventHandler;
                }

                _brkeluar = value;
                if (_brkeluar != null)
                {
                    _brkeluar.ItemClick += eventHandler;
                }
            }
        }

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop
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

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom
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

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft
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

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1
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

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight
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

        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR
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

        internal virtual DevExpress.XtraBars.BarButtonItem PRINT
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

        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS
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

        internal virtual DevExpress.XtraBars.BarButtonItem EDIT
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

        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH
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

        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1
        {
            get
            {
                return _ContextMenuStrip1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ContextMenuStrip1 = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem CETAKKAToolStripMenuItem
        {
            get
            {
                return _CETAKKAToolStripMenuItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = CETAKKAToolStripMenuItem_Click;
                if (_CETAKKAToolStripMenuItem != null)
                {
                    _CETAKKAToolStripMenuItem.Click -= eventHandler;
                }

                _CETAKKAToolStripMenuItem = value;
                if (_CETAKKAToolStripMenuItem != null)
                {
                    _CETAKKAToolStripMenuItem.Click += eventHandler;
                }
            }
        }


        private IContainer components;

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

        [AccessedThroughProperty("ContextMenuStrip1")]
        private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;

        [AccessedThroughProperty("CETAKKAToolStripMenuItem")]
        private System.Windows.Forms.ToolStripMenuItem _CETAKKAToolStripMenuItem;
    }
}
