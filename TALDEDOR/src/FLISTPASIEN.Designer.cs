using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using TALDEDOR.My;
using TALDEDOR.My.Resources;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTPASIEN : global::System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            CETAKKAToolStripMenuItem = new ToolStripMenuItem();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            BarManager1 = new DevExpress.XtraBars.BarManager(this.components);
            Bar3 = new DevExpress.XtraBars.Bar();
            brtambah = new DevExpress.XtraBars.BarButtonItem();
            bredit = new DevExpress.XtraBars.BarButtonItem();
            brhapus = new DevExpress.XtraBars.BarButtonItem();
            berexport = new DevExpress.XtraBars.BarButtonItem();
            brkeluar = new DevExpress.XtraBars.BarButtonItem();
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            ContextMenuStrip1 = new ContextMenuStrip(this.components);
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            CETAKRIWAYATMEDISToolStripMenuItem = new ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ContextMenuStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // CETAKKAToolStripMenuItem
            // 
            CETAKKAToolStripMenuItem.Name = "CETAKKAToolStripMenuItem";
            CETAKKAToolStripMenuItem.Size = new System.Drawing.Size(332, 36);
            CETAKKAToolStripMenuItem.Text = "CETAK KARTU";
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(3, 5, 3, 5);
            GridControl1.Location = new Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(3, 5, 3, 5);
            GridControl1.MenuManager = BarManager1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(1506, 703);
            GridControl1.TabIndex = 14;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // GridView1
            // 
            GridView1.DetailHeight = 547;
            GridView1.FixedLineWidth = 3;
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
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(brtambah), new DevExpress.XtraBars.LinkPersistInfo(bredit, true), new DevExpress.XtraBars.LinkPersistInfo(brhapus), new DevExpress.XtraBars.LinkPersistInfo(berexport), new DevExpress.XtraBars.LinkPersistInfo(brkeluar) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // brtambah
            // 
            brtambah.Caption = "TAMBAH";
            brtambah.Id = 0;
            brtambah.ImageOptions.Image = Resources.icons8_Add_50;
            brtambah.Name = "brtambah";
            // 
            // bredit
            // 
            bredit.Caption = "EDIT";
            bredit.Id = 1;
            bredit.ImageOptions.Image = Resources.icons8_Edit_50;
            bredit.Name = "bredit";
            // 
            // brhapus
            // 
            brhapus.Caption = "HAPUS";
            brhapus.Id = 2;
            brhapus.ImageOptions.Image = Resources.icons8_Delete_Filled_50;
            brhapus.Name = "brhapus";
            // 
            // berexport
            // 
            berexport.Caption = "EXCEL";
            berexport.Id = 3;
            berexport.ImageOptions.Image = Resources.icons8_Google_Sheets_50;
            berexport.Name = "berexport";
            // 
            // brkeluar
            // 
            brkeluar.Caption = "KELUAR";
            brkeluar.Id = 4;
            brkeluar.ImageOptions.Image = Resources.icons8_Close_Window_50;
            brkeluar.Name = "brkeluar";
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Manager = BarManager1;
            barDockControlTop.Margin = new Padding(3, 5, 3, 5);
            barDockControlTop.Size = new Size(1506, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 703);
            barDockControlBottom.Manager = BarManager1;
            barDockControlBottom.Margin = new Padding(3, 5, 3, 5);
            barDockControlBottom.Size = new Size(1506, 120);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 0);
            barDockControlLeft.Manager = BarManager1;
            barDockControlLeft.Margin = new Padding(3, 5, 3, 5);
            barDockControlLeft.Size = new Size(0, 703);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = DockStyle.Right;
            BarDockControl1.Location = new Point(1506, 0);
            BarDockControl1.Manager = BarManager1;
            BarDockControl1.Margin = new Padding(3, 5, 3, 5);
            BarDockControl1.Size = new Size(0, 703);
            // 
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(1506, 0);
            barDockControlRight.Manager = null;
            barDockControlRight.Size = new Size(0, 703);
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
            ContextMenuStrip1.Items.AddRange(new ToolStripItem[] { CETAKKAToolStripMenuItem, CETAKRIWAYATMEDISToolStripMenuItem });
            ContextMenuStrip1.Name = "ContextMenuStrip1";
            ContextMenuStrip1.Size = new Size(333, 120);
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // CETAKRIWAYATMEDISToolStripMenuItem
            // 
            CETAKRIWAYATMEDISToolStripMenuItem.Name = "CETAKRIWAYATMEDISToolStripMenuItem";
            CETAKRIWAYATMEDISToolStripMenuItem.Size = new System.Drawing.Size(332, 36);
            CETAKRIWAYATMEDISToolStripMenuItem.Text = "CETAK RIWAYAT MEDIS";
            // 
            // FLISTPASIEN
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(12F, 25F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1506, 823);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Margin = new Padding(4, 5, 4, 5);
            Name = "FLISTPASIEN";
            Text = "LIST PASIEN";
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ContextMenuStrip1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
        private ToolStripMenuItem _CETAKKAToolStripMenuItem;

        internal virtual ToolStripMenuItem CETAKKAToolStripMenuItem
        {
            get
            {
                return _CETAKKAToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _CETAKKAToolStripMenuItem = value;
            }
        }

        private DevExpress.XtraGrid.GridControl _GridControl1;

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

        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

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

        private DevExpress.XtraBars.BarManager _BarManager1;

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

        private DevExpress.XtraBars.Bar _Bar3;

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

        private DevExpress.XtraBars.BarButtonItem _brtambah;

        internal virtual DevExpress.XtraBars.BarButtonItem brtambah
        {
            get
            {
                return _brtambah;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(brtambah_ItemClick);
                BarButtonItem brtambah2 = _brtambah;
                if (brtambah2 != null)
                {
                    brtambah2.ItemClick -= value2;
                }

                _brtambah = value;
                brtambah2 = _brtambah;
                if (brtambah2 != null)
                {
                    brtambah2.ItemClick += value2;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _bredit;

        internal virtual DevExpress.XtraBars.BarButtonItem bredit
        {
            get
            {
                return _bredit;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(bredit_ItemClick);
                BarButtonItem bredit2 = _bredit;
                if (bredit2 != null)
                {
                    bredit2.ItemClick -= value2;
                }

                _bredit = value;
                bredit2 = _bredit;
                if (bredit2 != null)
                {
                    bredit2.ItemClick += value2;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brhapus;

        internal virtual DevExpress.XtraBars.BarButtonItem brhapus
        {
            get
            {
                return _brhapus;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(brhapus_ItemClick);
                BarButtonItem brhapus2 = _brhapus;
                if (brhapus2 != null)
                {
                    brhapus2.ItemClick -= value2;
                }

                _brhapus = value;
                brhapus2 = _brhapus;
                if (brhapus2 != null)
                {
                    brhapus2.ItemClick += value2;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _berexport;

        internal virtual DevExpress.XtraBars.BarButtonItem berexport
        {
            get
            {
                return _berexport;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(berexport_ItemClick);
                BarButtonItem berexport2 = _berexport;
                if (berexport2 != null)
                {
                    berexport2.ItemClick -= value2;
                }

                _berexport = value;
                berexport2 = _berexport;
                if (berexport2 != null)
                {
                    berexport2.ItemClick += value2;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _brkeluar;

        internal virtual DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get
            {
                return _brkeluar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ItemClickEventHandler value2 = new ItemClickEventHandler(brkeluar_ItemClick);
                BarButtonItem brkeluar2 = _brkeluar;
                if (brkeluar2 != null)
                {
                    brkeluar2.ItemClick -= value2;
                }

                _brkeluar = value;
                brkeluar2 = _brkeluar;
                if (brkeluar2 != null)
                {
                    brkeluar2.ItemClick += value2;
                }
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlTop;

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

        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;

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

        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;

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

        private DevExpress.XtraBars.BarDockControl _BarDockControl1;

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

        private DevExpress.XtraBars.BarDockControl _barDockControlRight;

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

        private DevExpress.XtraBars.BarButtonItem _EDIT;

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

        private DevExpress.XtraBars.BarButtonItem _KELUAR;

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

        private DevExpress.XtraBars.BarButtonItem _PRINT;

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

        private DevExpress.XtraBars.BarButtonItem _HAPUS;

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

        private ContextMenuStrip _ContextMenuStrip1;

        internal virtual ContextMenuStrip ContextMenuStrip1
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

        private DevExpress.XtraBars.BarButtonItem _TAMBAH;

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

        private ToolStripMenuItem _CETAKRIWAYATMEDISToolStripMenuItem;

        internal virtual ToolStripMenuItem CETAKRIWAYATMEDISToolStripMenuItem
        {
            get
            {
                return _CETAKRIWAYATMEDISToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = CETAKRIWAYATMEDISToolStripMenuItem_Click;
                ToolStripMenuItem cETAKRIWAYATMEDISToolStripMenuItem = _CETAKRIWAYATMEDISToolStripMenuItem;
                if (cETAKRIWAYATMEDISToolStripMenuItem != null)
                {
                    cETAKRIWAYATMEDISToolStripMenuItem.Click -= value2;
                }

                _CETAKRIWAYATMEDISToolStripMenuItem = value;
                cETAKRIWAYATMEDISToolStripMenuItem = _CETAKRIWAYATMEDISToolStripMenuItem;
                if (cETAKRIWAYATMEDISToolStripMenuItem != null)
                {
                    cETAKRIWAYATMEDISToolStripMenuItem.Click += value2;
                }
            }
        }
    }
}
