/*
 * Shows the rows of the mstindakkan table in a read-only, filterable grid and lets the user pick
 * one by double-click or Enter. The form's Load event calls data_record, which fills a DataTable,
 * binds it, sets number formatting on three amount columns and then locks every column against
 * editing. The GridControl1 property setter attaches the double-click and key-press handlers, so
 * both gestures lead to pilihan. When Koneksi.transaksi is "TINDAKKAN", pilihan copies the focused
 * row into Koneksi.kodetindakkan and fields of FEDITBIAYAKONSULTASIDOKTER before closing;
 * otherwise it only closes the form.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraLayout;
using DevExpress.XtraLayout.Helpers;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using MySql.Data.MySqlClient;
using System.Data;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class FLISTHARGATINDAKKAN : Form
    {
        public FLISTHARGATINDAKKAN()
        {
            // The handler is subscribed here, but the query runs only when the form is first
            // shown, after InitializeComponent has created the grid.
            Load += FLISTHARGATINDAKKAN_Load;
            InitializeComponent();
        }

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GridView1 = new GridView();
            GridControl1 = new GridControl();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            SuspendLayout();
            // 
            // GridView1
            // 
            GridView1.DetailHeight = 461;
            GridView1.FixedLineWidth = 3;
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowAutoFilterRow = true;
            // 
            // GridControl1
            // 
            GridControl1.Dock = DockStyle.Fill;
            GridControl1.EmbeddedNavigator.Margin = new Padding(4, 4, 4, 4);
            GridControl1.Location = new System.Drawing.Point(0, 0);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new Padding(4, 4, 4, 4);
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1467, 919);
            GridControl1.TabIndex = 16;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // FLISTHARGATINDAKKAN
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(12F, 25F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1467, 919);
            Controls.Add(GridControl1);
            Name = "FLISTHARGATINDAKKAN";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "LIST HARGA TINDAKKAN";
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ResumeLayout(false);
        }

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
                // Handlers are removed from the old control before the new one gets them, so
                // replacing the control never leaves two grids both calling pilihan.
                EventHandler eventHandler = GridControl1_DoubleClick;
                KeyPressEventHandler keyPressEventHandler = GridControl1_KeyPress;
                if (_GridControl1 is not null)
                {
                    _GridControl1.DoubleClick -= eventHandler;
                    _GridControl1.KeyPress -= keyPressEventHandler;
                }

                _GridControl1 = value;
                if (_GridControl1 is not null)
                {
                    _GridControl1.DoubleClick += eventHandler;
                    _GridControl1.KeyPress += keyPressEventHandler;
                }
            }
        }

        // variable
        private DataTable dttable;
        private string aktif;
        [AccessedThroughProperty("GridView1")]
        private GridView _GridView1;
        [AccessedThroughProperty("GridControl1")]
        private GridControl _GridControl1;
        public void Read_only()
        {
            // Runs after binding, so it covers the columns the grid created from the DataTable; if
            // no columns exist, the loop body never runs.
            for (int i = 0, loopTo = GridView1.Columns.Count - 1; i <= loopTo; i++)
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
        }

        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // The order of the selected columns matters: the indexes below rely on it, with 1
                // being tindakkan and 2 to 4 being biaya, ppn and total.
                var da = new MySqlDataAdapter("select kodetindakkan, tindakkan, biaya, ppn, total, kodeakunpendapatan, kodeakunppn from mstindakkan order by kodetindakkan", Koneksi.konek);
                var dt = new DataTable();
                da.Fill(dt);
                GridControl1.DataSource = dt;
                GridView1.Columns[1].Width = 300;
                GridView1.Columns[2].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                // N2 shows two decimals with group separators, so 1500 is displayed as 1,500.00
                // under an English culture.
                GridView1.Columns[2].DisplayFormat.FormatString = "N2";
                GridView1.Columns[3].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns[3].DisplayFormat.FormatString = "N2";
                GridView1.Columns[4].DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                GridView1.Columns[4].DisplayFormat.FormatString = "N2";
            }
            catch (Exception ex)
            {
                // A failure in connecting, querying or formatting is shown in a message box, and
                // the form stays open with whatever the grid holds.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
            }

            // This sits outside the try block, so any columns that do exist are locked even when
            // formatting failed partway.
            Read_only();
        }

        private void FLISTHARGATINDAKKAN_Load(object sender, EventArgs e)
        {
            data_record();
        }

        public void pilihan()
        {
            // The false argument requests a binary, case-sensitive comparison, so "tindakkan" in
            // lower case would skip the copy.
            if (Operators.CompareString(Koneksi.transaksi, "TINDAKKAN", false) == 0)
            {
                // When no data row is focused, such as in an empty grid, the method returns
                // without closing, so the user can still choose.
                if (GridView1.GetFocusedDataRow() is null)
                    return;
                Koneksi.kodetindakkan = GridView1.GetFocusedDataRow()["kodetindakkan"].ToString();
                // Cells are copied as text; a DBNull cell becomes an empty string.
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtnmbarang.Text = GridView1.GetFocusedDataRow()["tindakkan"].ToString();
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtharga.Text = GridView1.GetFocusedDataRow()["biaya"].ToString();
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtppn.Text = GridView1.GetFocusedDataRow()["ppn"].ToString();
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txttotal.Text = GridView1.GetFocusedDataRow()["total"].ToString();
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.KODEAKUNPENDAPATAN = GridView1.GetFocusedDataRow()["kodeakunpendapatan"].ToString();
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.KODEAKUNPPN = GridView1.GetFocusedDataRow()["kodeakunppn"].ToString();
                // Focus moves to the quantity box so the user can go on typing there once this
                // list closes.
                TALDEDOR.My.MyProject.Forms.FEDITBIAYAKONSULTASIDOKTER.txtqty.Focus();
            }

            Close();
        }

        private void GridControl1_DoubleClick(object sender, EventArgs e)
        {
            pilihan();
        }

        private void GridControl1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // '\r' is the character produced by the Enter key.
            if (e.KeyChar == '\r')
                pilihan();
        }
    }
}
