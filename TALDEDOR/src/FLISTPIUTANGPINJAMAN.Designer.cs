using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FLISTPIUTANGPINJAMAN : global::DevExpress.XtraEditors.XtraForm
    {
        //Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private global::System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new global::System.ComponentModel.Container();
            KELUAR = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem6 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem7 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem9 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem20 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem19 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem2 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem3 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
            EDIT = new DevExpress.XtraBars.BarButtonItem();
            HAPUS = new DevExpress.XtraBars.BarButtonItem();
            BTNKELUAR = new DevExpress.XtraBars.BarButtonItem();
            BTNTAMBAH = new DevExpress.XtraBars.BarButtonItem();
            BTNEXCEL = new DevExpress.XtraBars.BarButtonItem();
            BarManager1 = new DevExpress.XtraBars.BarManager(components);
            barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            BarDockControl8 = new DevExpress.XtraBars.BarDockControl();
            BTNEDIT = new DevExpress.XtraBars.BarButtonItem();
            BTNHAPUS = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem16 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem17 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem18 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            PRINT = new DevExpress.XtraBars.BarButtonItem();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            GridControl1 = new DevExpress.XtraGrid.GridControl();
            BarManager2 = new DevExpress.XtraBars.BarManager(components);
            Bar3 = new DevExpress.XtraBars.Bar();
            BarButtonItem1 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem15 = new DevExpress.XtraBars.BarButtonItem();
            Bar1 = new DevExpress.XtraBars.Bar();
            BarStaticItem1 = new DevExpress.XtraBars.BarStaticItem();
            CBOBULAN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            BarStaticItem2 = new DevExpress.XtraBars.BarStaticItem();
            TXTTAHUN = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            BarDockControl5 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl4 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl2 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl3 = new DevExpress.XtraBars.BarDockControl();
            BarButtonItem12 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem13 = new DevExpress.XtraBars.BarButtonItem();
            BarButtonItem14 = new DevExpress.XtraBars.BarButtonItem();
            BarEditItem1 = new DevExpress.XtraBars.BarEditItem();
            RepositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            BarDockControl6 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl7 = new DevExpress.XtraBars.BarDockControl();
            BarDockControl1 = new DevExpress.XtraBars.BarDockControl();
            BarButtonItem8 = new DevExpress.XtraBars.BarButtonItem();
            TAMBAH = new DevExpress.XtraBars.BarButtonItem();
            ((global::System.ComponentModel.ISupportInitialize)BarManager1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)BarManager2).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).BeginInit();
            SuspendLayout();
            // 
            // KELUAR
            // 
            KELUAR.Caption = "KELUAR";
            KELUAR.Id = 5;
            KELUAR.Name = "KELUAR";
            // 
            // BarButtonItem6
            // 
            BarButtonItem6.Caption = "EDIT";
            BarButtonItem6.Id = 1;
            BarButtonItem6.Name = "BarButtonItem6";
            // 
            // BarButtonItem7
            // 
            BarButtonItem7.Caption = "KELUAR";
            BarButtonItem7.Id = 5;
            BarButtonItem7.Name = "BarButtonItem7";
            // 
            // BarButtonItem9
            // 
            BarButtonItem9.Caption = "HAPUS";
            BarButtonItem9.Id = 2;
            BarButtonItem9.Name = "BarButtonItem9";
            // 
            // BarButtonItem20
            // 
            BarButtonItem20.Caption = "TAMBAH";
            BarButtonItem20.Id = 0;
            BarButtonItem20.Name = "BarButtonItem20";
            // 
            // BarButtonItem19
            // 
            BarButtonItem19.Caption = "HAPUS";
            BarButtonItem19.Id = 2;
            BarButtonItem19.Name = "BarButtonItem19";
            // 
            // BarButtonItem10
            // 
            BarButtonItem10.Caption = "TAMBAH";
            BarButtonItem10.Id = 0;
            BarButtonItem10.Name = "BarButtonItem10";
            // 
            // BarButtonItem11
            // 
            BarButtonItem11.Caption = "TAMBAH";
            BarButtonItem11.Id = 0;
            BarButtonItem11.Name = "BarButtonItem11";
            // 
            // BarButtonItem2
            // 
            BarButtonItem2.Caption = "EDIT";
            BarButtonItem2.Id = 1;
            BarButtonItem2.Name = "BarButtonItem2";
            // 
            // BarButtonItem3
            // 
            BarButtonItem3.Caption = "KELUAR";
            BarButtonItem3.Id = 5;
            BarButtonItem3.Name = "BarButtonItem3";
            // 
            // BarButtonItem4
            // 
            BarButtonItem4.Caption = "PRINT";
            BarButtonItem4.Id = 4;
            BarButtonItem4.Name = "BarButtonItem4";
            // 
            // EDIT
            // 
            EDIT.Caption = "EDIT";
            EDIT.Id = 1;
            EDIT.Name = "EDIT";
            // 
            // HAPUS
            // 
            HAPUS.Caption = "HAPUS";
            HAPUS.Id = 2;
            HAPUS.Name = "HAPUS";
            // 
            // BTNKELUAR
            // 
            BTNKELUAR.Caption = "KELUAR";
            BTNKELUAR.Glyph = My.Resources.Resources.icons8_Close_Window_50;
            BTNKELUAR.Id = 4;
            BTNKELUAR.Name = "BTNKELUAR";
            // 
            // BTNTAMBAH
            // 
            BTNTAMBAH.Caption = "TAMBAH";
            BTNTAMBAH.Glyph = My.Resources.Resources.icons8_Add_50;
            BTNTAMBAH.Id = 0;
            BTNTAMBAH.Name = "BTNTAMBAH";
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
            BarManager1.DockControls.Add(barDockControlTop);
            BarManager1.DockControls.Add(barDockControlBottom);
            BarManager1.DockControls.Add(barDockControlLeft);
            BarManager1.DockControls.Add(BarDockControl8);
            BarManager1.Form = this;
            BarManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BTNTAMBAH, BTNEDIT, BTNHAPUS, BTNEXCEL, BTNKELUAR });
            BarManager1.MaxItemId = 5;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 29);
            barDockControlTop.Margin = new System.Windows.Forms.Padding(2);
            barDockControlTop.Size = new System.Drawing.Size(1164, 0);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 525);
            barDockControlBottom.Margin = new System.Windows.Forms.Padding(2);
            barDockControlBottom.Size = new System.Drawing.Size(1164, 0);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 29);
            barDockControlLeft.Margin = new System.Windows.Forms.Padding(2);
            barDockControlLeft.Size = new System.Drawing.Size(0, 496);
            // 
            // BarDockControl8
            // 
            BarDockControl8.CausesValidation = false;
            BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl8.Location = new System.Drawing.Point(1164, 29);
            BarDockControl8.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl8.Size = new System.Drawing.Size(0, 496);
            // 
            // BTNEDIT
            // 
            BTNEDIT.Caption = "EDIT";
            BTNEDIT.Glyph = My.Resources.Resources.icons8_Edit_50;
            BTNEDIT.Id = 1;
            BTNEDIT.Name = "BTNEDIT";
            // 
            // BTNHAPUS
            // 
            BTNHAPUS.Caption = "HAPUS";
            BTNHAPUS.Glyph = My.Resources.Resources.icons8_Delete_Filled_50;
            BTNHAPUS.Id = 2;
            BTNHAPUS.Name = "BTNHAPUS";
            // 
            // BarButtonItem16
            // 
            BarButtonItem16.Caption = "EDIT";
            BarButtonItem16.Id = 1;
            BarButtonItem16.Name = "BarButtonItem16";
            // 
            // BarButtonItem17
            // 
            BarButtonItem17.Caption = "KELUAR";
            BarButtonItem17.Id = 5;
            BarButtonItem17.Name = "BarButtonItem17";
            // 
            // BarButtonItem18
            // 
            BarButtonItem18.Caption = "PRINT";
            BarButtonItem18.Id = 4;
            BarButtonItem18.Name = "BarButtonItem18";
            // 
            // BarButtonItem5
            // 
            BarButtonItem5.Caption = "HAPUS";
            BarButtonItem5.Id = 2;
            BarButtonItem5.Name = "BarButtonItem5";
            // 
            // PRINT
            // 
            PRINT.Caption = "PRINT";
            PRINT.Id = 4;
            PRINT.Name = "PRINT";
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
            GridControl1.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2);
            GridControl1.Location = new System.Drawing.Point(0, 29);
            GridControl1.MainView = GridView1;
            GridControl1.Margin = new System.Windows.Forms.Padding(2);
            GridControl1.MenuManager = BarManager2;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new System.Drawing.Size(1164, 496);
            GridControl1.TabIndex = 57;
            GridControl1.UseEmbeddedNavigator = true;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            // 
            // BarManager2
            // 
            BarManager2.Bars.AddRange(new DevExpress.XtraBars.Bar[] { Bar3, Bar1 });
            BarManager2.DockControls.Add(BarDockControl5);
            BarManager2.DockControls.Add(BarDockControl4);
            BarManager2.DockControls.Add(BarDockControl2);
            BarManager2.DockControls.Add(BarDockControl3);
            BarManager2.Form = this;
            BarManager2.Items.AddRange(new DevExpress.XtraBars.BarItem[] { BarButtonItem12, BarButtonItem13, BarButtonItem14, BarButtonItem1, BarButtonItem15, BarStaticItem1, BarEditItem1, BarStaticItem2, TXTTAHUN, CBOBULAN });
            BarManager2.MaxItemId = 10;
            BarManager2.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { RepositoryItemComboBox1, RepositoryItemTextEdit1, RepositoryItemComboBox2 });
            BarManager2.StatusBar = Bar3;
            // 
            // Bar3
            // 
            Bar3.BarName = "Status bar";
            Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            Bar3.DockCol = 0;
            Bar3.DockRow = 0;
            Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            Bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(BarButtonItem1), new DevExpress.XtraBars.LinkPersistInfo(BarButtonItem15) });
            Bar3.OptionsBar.AllowQuickCustomization = false;
            Bar3.OptionsBar.DrawDragBorder = false;
            Bar3.OptionsBar.UseWholeRow = true;
            Bar3.Text = "Status bar";
            // 
            // BarButtonItem1
            // 
            BarButtonItem1.Caption = "EXCEL";
            BarButtonItem1.Glyph = My.Resources.Resources.icons8_Google_Sheets_50;
            BarButtonItem1.Id = 3;
            BarButtonItem1.Name = "BarButtonItem1";
            // 
            // BarButtonItem15
            // 
            BarButtonItem15.Caption = "KELUAR";
            BarButtonItem15.Glyph = My.Resources.Resources.icons8_Close_Window_50;
            BarButtonItem15.Id = 4;
            BarButtonItem15.Name = "BarButtonItem15";
            // 
            // Bar1
            // 
            Bar1.BarName = "Custom 3";
            Bar1.DockCol = 0;
            Bar1.DockRow = 0;
            Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            Bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] { new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem1), new DevExpress.XtraBars.LinkPersistInfo(CBOBULAN), new DevExpress.XtraBars.LinkPersistInfo(BarStaticItem2), new DevExpress.XtraBars.LinkPersistInfo(TXTTAHUN) });
            Bar1.Text = "Custom 3";
            // 
            // BarStaticItem1
            // 
            BarStaticItem1.Caption = "BULAN:";
            BarStaticItem1.Id = 5;
            BarStaticItem1.Name = "BarStaticItem1";
            BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // CBOBULAN
            // 
            CBOBULAN.Caption = "BarEditItem3";
            CBOBULAN.Edit = RepositoryItemComboBox2;
            CBOBULAN.Id = 9;
            CBOBULAN.Name = "CBOBULAN";
            // 
            // RepositoryItemComboBox2
            // 
            RepositoryItemComboBox2.AutoHeight = false;
            RepositoryItemComboBox2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";
            // 
            // BarStaticItem2
            // 
            BarStaticItem2.Caption = "TAHUN:";
            BarStaticItem2.Id = 7;
            BarStaticItem2.Name = "BarStaticItem2";
            BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // TXTTAHUN
            // 
            TXTTAHUN.Edit = RepositoryItemTextEdit1;
            TXTTAHUN.Id = 8;
            TXTTAHUN.Name = "TXTTAHUN";
            // 
            // RepositoryItemTextEdit1
            // 
            RepositoryItemTextEdit1.AutoHeight = false;
            RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";
            // 
            // BarDockControl5
            // 
            BarDockControl5.CausesValidation = false;
            BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
            BarDockControl5.Location = new System.Drawing.Point(0, 0);
            BarDockControl5.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl5.Size = new System.Drawing.Size(1164, 29);
            // 
            // BarDockControl4
            // 
            BarDockControl4.CausesValidation = false;
            BarDockControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            BarDockControl4.Location = new System.Drawing.Point(0, 525);
            BarDockControl4.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl4.Size = new System.Drawing.Size(1164, 61);
            // 
            // BarDockControl2
            // 
            BarDockControl2.CausesValidation = false;
            BarDockControl2.Dock = System.Windows.Forms.DockStyle.Left;
            BarDockControl2.Location = new System.Drawing.Point(0, 29);
            BarDockControl2.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl2.Size = new System.Drawing.Size(0, 496);
            // 
            // BarDockControl3
            // 
            BarDockControl3.CausesValidation = false;
            BarDockControl3.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl3.Location = new System.Drawing.Point(1164, 29);
            BarDockControl3.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl3.Size = new System.Drawing.Size(0, 496);
            // 
            // BarButtonItem12
            // 
            BarButtonItem12.Caption = "TAMBAH";
            BarButtonItem12.Glyph = My.Resources.Resources.icons8_Add_50;
            BarButtonItem12.Id = 0;
            BarButtonItem12.Name = "BarButtonItem12";
            // 
            // BarButtonItem13
            // 
            BarButtonItem13.Caption = "EDIT";
            BarButtonItem13.Glyph = My.Resources.Resources.icons8_Edit_50;
            BarButtonItem13.Id = 1;
            BarButtonItem13.Name = "BarButtonItem13";
            // 
            // BarButtonItem14
            // 
            BarButtonItem14.Caption = "HAPUS";
            BarButtonItem14.Glyph = My.Resources.Resources.icons8_Delete_Filled_50;
            BarButtonItem14.Id = 2;
            BarButtonItem14.Name = "BarButtonItem14";
            // 
            // BarEditItem1
            // 
            BarEditItem1.Edit = RepositoryItemComboBox1;
            BarEditItem1.Id = 6;
            BarEditItem1.Name = "BarEditItem1";
            // 
            // RepositoryItemComboBox1
            // 
            RepositoryItemComboBox1.AutoHeight = false;
            RepositoryItemComboBox1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1164, 29);
            barDockControlRight.Margin = new System.Windows.Forms.Padding(2);
            barDockControlRight.Size = new System.Drawing.Size(0, 496);
            // 
            // BarDockControl6
            // 
            BarDockControl6.CausesValidation = false;
            BarDockControl6.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl6.Location = new System.Drawing.Point(1164, 29);
            BarDockControl6.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl6.Size = new System.Drawing.Size(0, 496);
            // 
            // BarDockControl7
            // 
            BarDockControl7.CausesValidation = false;
            BarDockControl7.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl7.Location = new System.Drawing.Point(1164, 29);
            BarDockControl7.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl7.Size = new System.Drawing.Size(0, 496);
            // 
            // BarDockControl1
            // 
            BarDockControl1.CausesValidation = false;
            BarDockControl1.Dock = System.Windows.Forms.DockStyle.Right;
            BarDockControl1.Location = new System.Drawing.Point(1164, 29);
            BarDockControl1.Margin = new System.Windows.Forms.Padding(2);
            BarDockControl1.Size = new System.Drawing.Size(0, 496);
            // 
            // BarButtonItem8
            // 
            BarButtonItem8.Caption = "PRINT";
            BarButtonItem8.Id = 4;
            BarButtonItem8.Name = "BarButtonItem8";
            // 
            // TAMBAH
            // 
            TAMBAH.Caption = "TAMBAH";
            TAMBAH.Id = 0;
            TAMBAH.Name = "TAMBAH";
            // 
            // FLISTPIUTANGPINJAMAN
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1164, 586);
            Controls.Add(GridControl1);
            Controls.Add(barDockControlRight);
            Controls.Add(BarDockControl6);
            Controls.Add(BarDockControl7);
            Controls.Add(BarDockControl1);
            Controls.Add(barDockControlLeft);
            Controls.Add(BarDockControl8);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Controls.Add(BarDockControl2);
            Controls.Add(BarDockControl3);
            Controls.Add(BarDockControl4);
            Controls.Add(BarDockControl5);
            Margin = new System.Windows.Forms.Padding(3, 2, 3, 2);
            Name = "FLISTPIUTANGPINJAMAN";
            Text = "LIST PIUTANG PINJAMAN";
            ((global::System.ComponentModel.ISupportInitialize)BarManager1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)BarManager2).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemComboBox2).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemTextEdit1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)RepositoryItemComboBox1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual DevExpress.XtraBars.BarButtonItem KELUAR
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _KELUAR;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _KELUAR = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _KELUAR;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem6
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem6;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem6 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem6;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem7
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem7;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem7 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem7;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem9
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem9;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem9 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem9;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem20
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem20;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem20 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem20;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem19
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem19;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem19 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem19;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem10
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem10;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem10 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem10;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem11
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem11;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem11 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem11;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem2 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem2;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem3
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem3;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem3 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem3;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem4
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem4;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem4 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem4;

        internal virtual DevExpress.XtraBars.BarButtonItem EDIT
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _EDIT;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _EDIT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _EDIT;

        internal virtual DevExpress.XtraBars.BarButtonItem HAPUS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _HAPUS;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _HAPUS = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _HAPUS;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNKELUAR
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BTNKELUAR;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNKELUAR = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNKELUAR;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNTAMBAH
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BTNTAMBAH;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNTAMBAH = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNTAMBAH;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEXCEL
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BTNEXCEL;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNEXCEL = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNEXCEL;

        internal virtual DevExpress.XtraBars.BarManager BarManager1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarManager1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarManager1 = value;
            }
        }

        private DevExpress.XtraBars.BarManager _BarManager1;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlTop
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _barDockControlTop;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlTop = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlTop;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlBottom
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _barDockControlBottom;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlBottom = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlBottom;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlLeft
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _barDockControlLeft;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlLeft = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlLeft;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl8
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl8;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl8 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl8;

        internal virtual DevExpress.XtraGrid.GridControl GridControl1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GridControl1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GridControl1 = value;
            }
        }

        private DevExpress.XtraGrid.GridControl _GridControl1;

        internal virtual DevExpress.XtraGrid.Views.Grid.GridView GridView1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GridView1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

        private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;

        internal virtual DevExpress.XtraBars.BarManager BarManager2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarManager2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarManager2 = value;
            }
        }

        private DevExpress.XtraBars.BarManager _BarManager2;

        internal virtual DevExpress.XtraBars.Bar Bar3
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Bar3;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Bar3 = value;
            }
        }

        private DevExpress.XtraBars.Bar _Bar3;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler obj = BarButtonItem1_ItemClick;
                if (_BarButtonItem1 != null)
                {
                    _BarButtonItem1.ItemClick -= obj;
                }

                _BarButtonItem1 = value;
                if (_BarButtonItem1 != null)
                {
                    _BarButtonItem1.ItemClick += obj;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem1;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem15
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem15;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler obj = BarButtonItem15_ItemClick;
                if (_BarButtonItem15 != null)
                {
                    _BarButtonItem15.ItemClick -= obj;
                }

                _BarButtonItem15 = value;
                if (_BarButtonItem15 != null)
                {
                    _BarButtonItem15.ItemClick += obj;
                }
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem15;

        internal virtual DevExpress.XtraBars.Bar Bar1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Bar1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Bar1 = value;
            }
        }

        private DevExpress.XtraBars.Bar _Bar1;

        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarStaticItem1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem1 = value;
            }
        }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem1;

        internal virtual DevExpress.XtraBars.BarEditItem CBOBULAN
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CBOBULAN;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = CBOBULAN_EditValueChanged;
                DevExpress.XtraBars.ItemClickEventHandler obj1 = CBOBULAN_ItemClick;
                if (_CBOBULAN != null)
                {
                    _CBOBULAN.EditValueChanged -= obj;
                    _CBOBULAN.ItemClick -= obj1;
                }

                _CBOBULAN = value;
                if (_CBOBULAN != null)
                {
                    _CBOBULAN.EditValueChanged += obj;
                    _CBOBULAN.ItemClick += obj1;
                }
            }
        }

        private DevExpress.XtraBars.BarEditItem _CBOBULAN;

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _RepositoryItemComboBox2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox2 = value;
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox2;

        internal virtual DevExpress.XtraBars.BarStaticItem BarStaticItem2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarStaticItem2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarStaticItem2 = value;
            }
        }

        private DevExpress.XtraBars.BarStaticItem _BarStaticItem2;

        internal virtual DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TXTTAHUN;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                DevExpress.XtraBars.ItemClickEventHandler obj = TXTTAHUN_ItemClick;
                if (_TXTTAHUN != null)
                {
                    _TXTTAHUN.ItemClick -= obj;
                }

                _TXTTAHUN = value;
                if (_TXTTAHUN != null)
                {
                    _TXTTAHUN.ItemClick += obj;
                }
            }
        }

        private DevExpress.XtraBars.BarEditItem _TXTTAHUN;

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _RepositoryItemTextEdit1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemTextEdit1 = value;
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit _RepositoryItemTextEdit1;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl5
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl5;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl5 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl5;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl4
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl4;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl4 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl4;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl2 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl2;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl3
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl3;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl3 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl3;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem12
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem12;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem12 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem12;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem13
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem13;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem13 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem13;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem14
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem14;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem14 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem14;

        internal virtual DevExpress.XtraBars.BarEditItem BarEditItem1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarEditItem1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarEditItem1 = value;
            }
        }

        private DevExpress.XtraBars.BarEditItem _BarEditItem1;

        internal virtual DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _RepositoryItemComboBox1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RepositoryItemComboBox1 = value;
            }
        }

        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox _RepositoryItemComboBox1;

        internal virtual DevExpress.XtraBars.BarDockControl barDockControlRight
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _barDockControlRight;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _barDockControlRight = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _barDockControlRight;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl6
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl6;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl6 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl6;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl7
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl7;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl7 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl7;

        internal virtual DevExpress.XtraBars.BarDockControl BarDockControl1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarDockControl1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarDockControl1 = value;
            }
        }

        private DevExpress.XtraBars.BarDockControl _BarDockControl1;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNEDIT
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BTNEDIT;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNEDIT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNEDIT;

        internal virtual DevExpress.XtraBars.BarButtonItem BTNHAPUS
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BTNHAPUS;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BTNHAPUS = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BTNHAPUS;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem16
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem16;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem16 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem16;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem17
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem17;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem17 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem17;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem18
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem18;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem18 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem18;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem5
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem5;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem5 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem5;

        internal virtual DevExpress.XtraBars.BarButtonItem PRINT
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PRINT;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _PRINT = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _PRINT;

        internal virtual DevExpress.XtraBars.BarButtonItem BarButtonItem8
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _BarButtonItem8;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _BarButtonItem8 = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _BarButtonItem8;

        internal virtual DevExpress.XtraBars.BarButtonItem TAMBAH
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TAMBAH;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TAMBAH = value;
            }
        }

        private DevExpress.XtraBars.BarButtonItem _TAMBAH;
    }
}
