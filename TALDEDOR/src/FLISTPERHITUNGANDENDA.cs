/*
 * Shows the trdendaheader rows (kodedenda, tanggal, totaldenda) for one year in a read-only
 * DevExpress grid. From it the user can open an entry form, delete a record, open a print preview
 * of the grid, or open a print dialog from the grid's context menu. The constructor hooks Load and
 * then runs InitializeComponent, whose assignments to the event-wired properties attach the click
 * handlers. On Load the year box is set to the current year, data_record fills the grid, and
 * totaldenda sums are added. The delete handler uses the static Koneksi command and reader,
 * closing the reader before each new command and calling data_record afterwards to refresh the
 * grid.
 */
#pragma warning disable 1591

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>
    /// Inherits XtraForm; the layout is built in InitializeComponent, and the data behaviour lives
    /// in the handlers at the end of the class.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class FLISTPERHITUNGANDENDA : global::DevExpress.XtraEditors.XtraForm
    {

        //Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // Only the managed pass, with disposing true, releases the container. BarManager1,
            // BarManager2 and ContextMenuStrip1 were constructed with this.components, so they are
            // disposed along with it.
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }

            // Called in both cases so the XtraForm base can release its own resources.
            base.Dispose(disposing);
        }

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new global::System.ComponentModel.Container();
            this.KELUAR = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem6 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem7 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem9 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem20 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem19 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem10 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem11 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem2 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem3 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem4 = new global::DevExpress.XtraBars.BarButtonItem();
            this.EDIT = new global::DevExpress.XtraBars.BarButtonItem();
            this.HAPUS = new global::DevExpress.XtraBars.BarButtonItem();
            this.BTNKELUAR = new global::DevExpress.XtraBars.BarButtonItem();
            this.BTNTAMBAH = new global::DevExpress.XtraBars.BarButtonItem();
            this.BTNEXCEL = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarManager1 = new global::DevExpress.XtraBars.BarManager(this.components);
            this.barDockControlTop = new global::DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new global::DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl8 = new global::DevExpress.XtraBars.BarDockControl();
            this.BTNEDIT = new global::DevExpress.XtraBars.BarButtonItem();
            this.BTNHAPUS = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem16 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem17 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem18 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarButtonItem5 = new global::DevExpress.XtraBars.BarButtonItem();
            this.PRINT = new global::DevExpress.XtraBars.BarButtonItem();
            this.GridView1 = new global::DevExpress.XtraGrid.Views.Grid.GridView();
            this.GridControl1 = new global::DevExpress.XtraGrid.GridControl();
            this.BarManager2 = new global::DevExpress.XtraBars.BarManager(this.components);
            this.Bar3 = new global::DevExpress.XtraBars.Bar();
            this.brtambah = new global::DevExpress.XtraBars.BarButtonItem();
            this.bredit = new global::DevExpress.XtraBars.BarButtonItem();
            this.brexport = new global::DevExpress.XtraBars.BarButtonItem();
            this.brkeluar = new global::DevExpress.XtraBars.BarButtonItem();
            this.Bar1 = new global::DevExpress.XtraBars.Bar();
            this.BarStaticItem2 = new global::DevExpress.XtraBars.BarStaticItem();
            this.TXTTAHUN = new global::DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemTextEdit1 = new global::DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.BarDockControl5 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl4 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl2 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl3 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarButtonItem13 = new global::DevExpress.XtraBars.BarButtonItem();
            this.BarStaticItem1 = new global::DevExpress.XtraBars.BarStaticItem();
            this.BarEditItem1 = new global::DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox1 = new global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.CBOBULAN = new global::DevExpress.XtraBars.BarEditItem();
            this.RepositoryItemComboBox2 = new global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.barDockControlRight = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl6 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl7 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarDockControl1 = new global::DevExpress.XtraBars.BarDockControl();
            this.BarButtonItem8 = new global::DevExpress.XtraBars.BarButtonItem();
            this.TAMBAH = new global::DevExpress.XtraBars.BarButtonItem();
            this.ContextMenuStrip1 = new global::System.Windows.Forms.ContextMenuStrip(this.components);
            this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem = new global::System.Windows.Forms.ToolStripMenuItem();
            this.BarManager1.BeginInit();
            this.GridView1.BeginInit();
            this.GridControl1.BeginInit();
            this.BarManager2.BeginInit();
            this.RepositoryItemTextEdit1.BeginInit();
            this.RepositoryItemComboBox1.BeginInit();
            this.RepositoryItemComboBox2.BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            this.SuspendLayout();

            //
            //KELUAR
            //
            this.KELUAR.Caption = "KELUAR";
            this.KELUAR.Id = 5;
            this.KELUAR.Name = "KELUAR";

            //
            //BarButtonItem6
            //
            this.BarButtonItem6.Caption = "EDIT";
            this.BarButtonItem6.Id = 1;
            this.BarButtonItem6.Name = "BarButtonItem6";

            //
            //BarButtonItem7
            //
            this.BarButtonItem7.Caption = "KELUAR";
            this.BarButtonItem7.Id = 5;
            this.BarButtonItem7.Name = "BarButtonItem7";

            //
            //BarButtonItem9
            //
            this.BarButtonItem9.Caption = "HAPUS";
            this.BarButtonItem9.Id = 2;
            this.BarButtonItem9.Name = "BarButtonItem9";

            //
            //BarButtonItem20
            //
            this.BarButtonItem20.Caption = "TAMBAH";
            this.BarButtonItem20.Id = 0;
            this.BarButtonItem20.Name = "BarButtonItem20";

            //
            //BarButtonItem19
            //
            this.BarButtonItem19.Caption = "HAPUS";
            this.BarButtonItem19.Id = 2;
            this.BarButtonItem19.Name = "BarButtonItem19";

            //
            //BarButtonItem10
            //
            this.BarButtonItem10.Caption = "TAMBAH";
            this.BarButtonItem10.Id = 0;
            this.BarButtonItem10.Name = "BarButtonItem10";

            //
            //BarButtonItem11
            //
            this.BarButtonItem11.Caption = "TAMBAH";
            this.BarButtonItem11.Id = 0;
            this.BarButtonItem11.Name = "BarButtonItem11";

            //
            //BarButtonItem2
            //
            this.BarButtonItem2.Caption = "EDIT";
            this.BarButtonItem2.Id = 1;
            this.BarButtonItem2.Name = "BarButtonItem2";

            //
            //BarButtonItem3
            //
            this.BarButtonItem3.Caption = "KELUAR";
            this.BarButtonItem3.Id = 5;
            this.BarButtonItem3.Name = "BarButtonItem3";

            //
            //BarButtonItem4
            //
            this.BarButtonItem4.Caption = "PRINT";
            this.BarButtonItem4.Id = 4;
            this.BarButtonItem4.Name = "BarButtonItem4";

            //
            //EDIT
            //
            this.EDIT.Caption = "EDIT";
            this.EDIT.Id = 1;
            this.EDIT.Name = "EDIT";

            //
            //HAPUS
            //
            this.HAPUS.Caption = "HAPUS";
            this.HAPUS.Id = 2;
            this.HAPUS.Name = "HAPUS";

            //
            //BTNKELUAR
            //
            this.BTNKELUAR.Caption = "KELUAR";
            this.BTNKELUAR.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.BTNKELUAR.Id = 4;
            this.BTNKELUAR.Name = "BTNKELUAR";

            //
            //BTNTAMBAH
            //
            this.BTNTAMBAH.Caption = "TAMBAH";
            this.BTNTAMBAH.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.BTNTAMBAH.Id = 0;
            this.BTNTAMBAH.Name = "BTNTAMBAH";

            //
            //BTNEXCEL
            //
            this.BTNEXCEL.Caption = "EXCEL";
            this.BTNEXCEL.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.BTNEXCEL.Id = 3;
            this.BTNEXCEL.Name = "BTNEXCEL";

            //
            //BarManager1
            //
            this.BarManager1.DockControls.Add(this.barDockControlTop);
            this.BarManager1.DockControls.Add(this.barDockControlBottom);
            this.BarManager1.DockControls.Add(this.barDockControlLeft);
            this.BarManager1.DockControls.Add(this.BarDockControl8);
            this.BarManager1.Form = this;
            this.BarManager1.Items.AddRange(new global::DevExpress.XtraBars.BarItem[] { this.BTNTAMBAH, this.BTNEDIT, this.BTNHAPUS, this.BTNEXCEL, this.BTNKELUAR });
            this.BarManager1.MaxItemId = 5;

            //
            //barDockControlTop
            //
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = global::System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new global::System.Drawing.Point(0, 38);
            this.barDockControlTop.Margin = new global::System.Windows.Forms.Padding(2);
            this.barDockControlTop.Size = new global::System.Drawing.Size(1358, 0);

            //
            //barDockControlBottom
            //
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = global::System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new global::System.Drawing.Point(0, 644);
            this.barDockControlBottom.Margin = new global::System.Windows.Forms.Padding(2);
            this.barDockControlBottom.Size = new global::System.Drawing.Size(1358, 0);

            //
            //barDockControlLeft
            //
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = global::System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new global::System.Drawing.Point(0, 38);
            this.barDockControlLeft.Margin = new global::System.Windows.Forms.Padding(2);
            this.barDockControlLeft.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarDockControl8
            //
            this.BarDockControl8.CausesValidation = false;
            this.BarDockControl8.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.BarDockControl8.Location = new global::System.Drawing.Point(1358, 38);
            this.BarDockControl8.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl8.Size = new global::System.Drawing.Size(0, 606);

            //
            //BTNEDIT
            //
            this.BTNEDIT.Caption = "EDIT";
            this.BTNEDIT.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BTNEDIT.Id = 1;
            this.BTNEDIT.Name = "BTNEDIT";

            //
            //BTNHAPUS
            //
            this.BTNHAPUS.Caption = "HAPUS";
            this.BTNHAPUS.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.BTNHAPUS.Id = 2;
            this.BTNHAPUS.Name = "BTNHAPUS";

            //
            //BarButtonItem16
            //
            this.BarButtonItem16.Caption = "EDIT";
            this.BarButtonItem16.Id = 1;
            this.BarButtonItem16.Name = "BarButtonItem16";

            //
            //BarButtonItem17
            //
            this.BarButtonItem17.Caption = "KELUAR";
            this.BarButtonItem17.Id = 5;
            this.BarButtonItem17.Name = "BarButtonItem17";

            //
            //BarButtonItem18
            //
            this.BarButtonItem18.Caption = "PRINT";
            this.BarButtonItem18.Id = 4;
            this.BarButtonItem18.Name = "BarButtonItem18";

            //
            //BarButtonItem5
            //
            this.BarButtonItem5.Caption = "HAPUS";
            this.BarButtonItem5.Id = 2;
            this.BarButtonItem5.Name = "BarButtonItem5";

            //
            //PRINT
            //
            this.PRINT.Caption = "PRINT";
            this.PRINT.Id = 4;
            this.PRINT.Name = "PRINT";

            //
            //GridView1
            //
            this.GridView1.GridControl = this.GridControl1;
            this.GridView1.Name = "GridView1";
            this.GridView1.OptionsView.ShowAutoFilterRow = true;

            //
            //GridControl1
            //
            this.GridControl1.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.GridControl1.EmbeddedNavigator.Margin = new global::System.Windows.Forms.Padding(2);
            this.GridControl1.Location = new global::System.Drawing.Point(0, 38);
            this.GridControl1.MainView = this.GridView1;
            this.GridControl1.Margin = new global::System.Windows.Forms.Padding(2);
            this.GridControl1.MenuManager = this.BarManager2;
            this.GridControl1.Name = "GridControl1";
            this.GridControl1.Size = new global::System.Drawing.Size(1358, 606);
            this.GridControl1.TabIndex = 57;
            this.GridControl1.UseEmbeddedNavigator = true;
            this.GridControl1.ViewCollection.AddRange(new global::DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView1 });

            //
            //BarManager2
            //
            this.BarManager2.Bars.AddRange(new global::DevExpress.XtraBars.Bar[] { this.Bar3, this.Bar1 });
            this.BarManager2.DockControls.Add(this.BarDockControl5);
            this.BarManager2.DockControls.Add(this.BarDockControl4);
            this.BarManager2.DockControls.Add(this.BarDockControl2);
            this.BarManager2.DockControls.Add(this.BarDockControl3);
            this.BarManager2.Form = this;
            this.BarManager2.Items.AddRange(new global::DevExpress.XtraBars.BarItem[] { this.brtambah, this.BarButtonItem13, this.bredit, this.brexport, this.brkeluar, this.BarStaticItem1, this.BarEditItem1, this.BarStaticItem2, this.TXTTAHUN, this.CBOBULAN });
            this.BarManager2.MaxItemId = 10;
            this.BarManager2.RepositoryItems.AddRange(new global::DevExpress.XtraEditors.Repository.RepositoryItem[] { this.RepositoryItemComboBox1, this.RepositoryItemTextEdit1, this.RepositoryItemComboBox2 });
            this.BarManager2.StatusBar = this.Bar3;

            //
            //Bar3
            //
            this.Bar3.BarName = "Status bar";
            this.Bar3.CanDockStyle = global::DevExpress.XtraBars.BarCanDockStyle.Bottom;
            this.Bar3.DockCol = 0;
            this.Bar3.DockRow = 0;
            this.Bar3.DockStyle = global::DevExpress.XtraBars.BarDockStyle.Bottom;
            this.Bar3.LinksPersistInfo.AddRange(new global::DevExpress.XtraBars.LinkPersistInfo[] { new global::DevExpress.XtraBars.LinkPersistInfo(this.brtambah), new global::DevExpress.XtraBars.LinkPersistInfo(this.bredit), new global::DevExpress.XtraBars.LinkPersistInfo(this.brexport), new global::DevExpress.XtraBars.LinkPersistInfo(this.brkeluar) });
            this.Bar3.OptionsBar.AllowQuickCustomization = false;
            this.Bar3.OptionsBar.DrawDragBorder = false;
            this.Bar3.OptionsBar.UseWholeRow = true;
            this.Bar3.Text = "Status bar";

            //
            //brtambah
            //
            this.brtambah.Caption = "TAMBAH";
            this.brtambah.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Add_50;
            this.brtambah.Id = 0;
            this.brtambah.Name = "brtambah";

            //
            //bredit
            //
            this.bredit.Caption = "HAPUS";
            this.bredit.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Delete_Filled_50;
            this.bredit.Id = 2;
            this.bredit.Name = "bredit";

            //
            //brexport
            //
            this.brexport.Caption = "EXCEL";
            this.brexport.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Google_Sheets_50;
            this.brexport.Id = 3;
            this.brexport.Name = "brexport";

            //
            //brkeluar
            //
            this.brkeluar.Caption = "KELUAR";
            this.brkeluar.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Close_Window_50;
            this.brkeluar.Id = 4;
            this.brkeluar.Name = "brkeluar";

            //
            //Bar1
            //
            this.Bar1.BarName = "Custom 3";
            this.Bar1.DockCol = 0;
            this.Bar1.DockRow = 0;
            this.Bar1.DockStyle = global::DevExpress.XtraBars.BarDockStyle.Top;
            this.Bar1.LinksPersistInfo.AddRange(new global::DevExpress.XtraBars.LinkPersistInfo[] { new global::DevExpress.XtraBars.LinkPersistInfo(this.BarStaticItem2), new global::DevExpress.XtraBars.LinkPersistInfo(global::DevExpress.XtraBars.BarLinkUserDefines.Width, this.TXTTAHUN, "", false, true, true, 41) });
            this.Bar1.Text = "Custom 3";

            //
            //BarStaticItem2
            //
            this.BarStaticItem2.Caption = "TAHUN:";
            this.BarStaticItem2.Id = 7;
            this.BarStaticItem2.Name = "BarStaticItem2";
            this.BarStaticItem2.TextAlignment = global::System.Drawing.StringAlignment.Near;

            //
            //TXTTAHUN
            //
            this.TXTTAHUN.Edit = this.RepositoryItemTextEdit1;
            this.TXTTAHUN.Id = 8;
            this.TXTTAHUN.Name = "TXTTAHUN";

            //
            //RepositoryItemTextEdit1
            //
            this.RepositoryItemTextEdit1.AutoHeight = false;
            this.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1";

            //
            //BarDockControl5
            //
            this.BarDockControl5.CausesValidation = false;
            this.BarDockControl5.Dock = global::System.Windows.Forms.DockStyle.Top;
            this.BarDockControl5.Location = new global::System.Drawing.Point(0, 0);
            this.BarDockControl5.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl5.Size = new global::System.Drawing.Size(1358, 38);

            //
            //BarDockControl4
            //
            this.BarDockControl4.CausesValidation = false;
            this.BarDockControl4.Dock = global::System.Windows.Forms.DockStyle.Bottom;
            this.BarDockControl4.Location = new global::System.Drawing.Point(0, 644);
            this.BarDockControl4.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl4.Size = new global::System.Drawing.Size(1358, 77);

            //
            //BarDockControl2
            //
            this.BarDockControl2.CausesValidation = false;
            this.BarDockControl2.Dock = global::System.Windows.Forms.DockStyle.Left;
            this.BarDockControl2.Location = new global::System.Drawing.Point(0, 38);
            this.BarDockControl2.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl2.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarDockControl3
            //
            this.BarDockControl3.CausesValidation = false;
            this.BarDockControl3.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.BarDockControl3.Location = new global::System.Drawing.Point(1358, 38);
            this.BarDockControl3.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl3.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarButtonItem13
            //
            this.BarButtonItem13.Caption = "EDIT";
            this.BarButtonItem13.Glyph = global::TALDEDOR.My.Resources.Resources.icons8_Edit_50;
            this.BarButtonItem13.Id = 1;
            this.BarButtonItem13.Name = "BarButtonItem13";

            //
            //BarStaticItem1
            //
            this.BarStaticItem1.Caption = "BULAN:";
            this.BarStaticItem1.Id = 5;
            this.BarStaticItem1.Name = "BarStaticItem1";
            this.BarStaticItem1.TextAlignment = global::System.Drawing.StringAlignment.Near;

            //
            //BarEditItem1
            //
            this.BarEditItem1.Edit = this.RepositoryItemComboBox1;
            this.BarEditItem1.Id = 6;
            this.BarEditItem1.Name = "BarEditItem1";

            //
            //RepositoryItemComboBox1
            //
            this.RepositoryItemComboBox1.AutoHeight = false;
            this.RepositoryItemComboBox1.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1";

            //
            //CBOBULAN
            //
            this.CBOBULAN.Caption = "BarEditItem3";
            this.CBOBULAN.Edit = this.RepositoryItemComboBox2;
            this.CBOBULAN.Id = 9;
            this.CBOBULAN.Name = "CBOBULAN";

            //
            //RepositoryItemComboBox2
            //
            this.RepositoryItemComboBox2.AutoHeight = false;
            this.RepositoryItemComboBox2.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.RepositoryItemComboBox2.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
            this.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2";

            //
            //barDockControlRight
            //
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new global::System.Drawing.Point(1358, 38);
            this.barDockControlRight.Margin = new global::System.Windows.Forms.Padding(2);
            this.barDockControlRight.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarDockControl6
            //
            this.BarDockControl6.CausesValidation = false;
            this.BarDockControl6.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.BarDockControl6.Location = new global::System.Drawing.Point(1358, 38);
            this.BarDockControl6.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl6.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarDockControl7
            //
            this.BarDockControl7.CausesValidation = false;
            this.BarDockControl7.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.BarDockControl7.Location = new global::System.Drawing.Point(1358, 38);
            this.BarDockControl7.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl7.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarDockControl1
            //
            this.BarDockControl1.CausesValidation = false;
            this.BarDockControl1.Dock = global::System.Windows.Forms.DockStyle.Right;
            this.BarDockControl1.Location = new global::System.Drawing.Point(1358, 38);
            this.BarDockControl1.Margin = new global::System.Windows.Forms.Padding(2);
            this.BarDockControl1.Size = new global::System.Drawing.Size(0, 606);

            //
            //BarButtonItem8
            //
            this.BarButtonItem8.Caption = "PRINT";
            this.BarButtonItem8.Id = 4;
            this.BarButtonItem8.Name = "BarButtonItem8";

            //
            //TAMBAH
            //
            this.TAMBAH.Caption = "TAMBAH";
            this.TAMBAH.Id = 0;
            this.TAMBAH.Name = "TAMBAH";

            //
            //ContextMenuStrip1
            //
            this.ContextMenuStrip1.ImageScalingSize = new global::System.Drawing.Size(20, 20);
            this.ContextMenuStrip1.Items.AddRange(new global::System.Windows.Forms.ToolStripItem[] { this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem });
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new global::System.Drawing.Size(325, 28);

            //
            //CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem
            //
            this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.Name = "CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem";
            this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.Size = new global::System.Drawing.Size(324, 24);
            this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.Text = "CETAK BUKTI PERHITUNGAN DENDA";

            //
            //FLISTPERHITUNGANDENDA
            //
            this.AutoScaleDimensions = new global::System.Drawing.SizeF(7.0f, 16.0f);
            this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new global::System.Drawing.Size(1358, 721);
            this.Controls.Add(this.GridControl1);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.BarDockControl6);
            this.Controls.Add(this.BarDockControl7);
            this.Controls.Add(this.BarDockControl1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.BarDockControl8);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Controls.Add(this.BarDockControl2);
            this.Controls.Add(this.BarDockControl3);
            this.Controls.Add(this.BarDockControl4);
            this.Controls.Add(this.BarDockControl5);
            this.Margin = new global::System.Windows.Forms.Padding(3, 2, 3, 2);
            this.Name = "FLISTPERHITUNGANDENDA";
            this.Text = "LIST PERHITUNGAN DENDA";
            this.BarManager1.EndInit();
            this.GridView1.EndInit();
            this.GridControl1.EndInit();
            this.BarManager2.EndInit();
            this.RepositoryItemTextEdit1.EndInit();
            this.RepositoryItemComboBox1.EndInit();
            this.RepositoryItemComboBox2.EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem KELUAR { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem6 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem7 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem9 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem20 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem19 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem10 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem11 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem2 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem3 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem4 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem EDIT { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem HAPUS { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BTNKELUAR { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BTNTAMBAH { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BTNEXCEL { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarManager BarManager1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlTop { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlBottom { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlLeft { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl8 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraGrid.GridControl GridControl1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraGrid.Views.Grid.GridView GridView1 { get; set; }

        /// <summary>
        /// This is the toolbar manager that carries visible bars. Bar3 at the bottom links
        /// brtambah, bredit, brexport and brkeluar, and Bar1 at the top shows the TAHUN label and
        /// the TXTTAHUN box. The grid also uses it as its MenuManager.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarManager BarManager2 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.Bar Bar3 { get; set; }

        /// <summary>
        /// The setter detaches BarButtonItem12_ItemClick from the old item and attaches it to the
        /// new one, so the handler follows whichever item is assigned. A freshly built delegate can
        /// be removed because delegates with the same target and method compare equal. Assigning
        /// null only detaches.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem brtambah
        {
            get
            {
                return this._brtambah;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::DevExpress.XtraBars.ItemClickEventHandler clickHandler = new global::DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem12_ItemClick);
                if (this._brtambah != null)
                {
                    this._brtambah.ItemClick -= clickHandler;
                }

                this._brtambah = value;
                if (this._brtambah != null)
                {
                    this._brtambah.ItemClick += clickHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem13 { get; set; }

        /// <summary>
        /// Despite its name, this item is captioned HAPUS with the delete icon, and its setter
        /// wires it to BarButtonItem14_ItemClick, the delete handler.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem bredit
        {
            get
            {
                return this._bredit;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::DevExpress.XtraBars.ItemClickEventHandler clickHandler = new global::DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem14_ItemClick);
                if (this._bredit != null)
                {
                    this._bredit.ItemClick -= clickHandler;
                }

                this._bredit = value;
                if (this._bredit != null)
                {
                    this._bredit.ItemClick += clickHandler;
                }
            }
        }

        /// <summary>
        /// Captioned EXCEL, but its setter wires it to BarButtonItem1_ItemClick, which opens a
        /// print preview of the grid.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem brexport
        {
            get
            {
                return this._brexport;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::DevExpress.XtraBars.ItemClickEventHandler clickHandler = new global::DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem1_ItemClick);
                if (this._brexport != null)
                {
                    this._brexport.ItemClick -= clickHandler;
                }

                this._brexport = value;
                if (this._brexport != null)
                {
                    this._brexport.ItemClick += clickHandler;
                }
            }
        }

        /// <summary>
        /// Wired to BarButtonItem15_ItemClick, the handler that asks for confirmation and then
        /// closes the form.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem brkeluar
        {
            get
            {
                return this._brkeluar;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::DevExpress.XtraBars.ItemClickEventHandler clickHandler = new global::DevExpress.XtraBars.ItemClickEventHandler(this.BarButtonItem15_ItemClick);
                if (this._brkeluar != null)
                {
                    this._brkeluar.ItemClick -= clickHandler;
                }

                this._brkeluar = value;
                if (this._brkeluar != null)
                {
                    this._brkeluar.ItemClick += clickHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.Bar Bar1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarStaticItem BarStaticItem1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarEditItem CBOBULAN { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox2 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarStaticItem BarStaticItem2 { get; set; }

        /// <summary>
        /// Two handlers are wired here. Both are detached from the old item before the swap, so
        /// reassigning the property never attaches either handler twice.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarEditItem TXTTAHUN
        {
            get
            {
                return this._TXTTAHUN;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::DevExpress.XtraBars.ItemClickEventHandler clickHandler = new global::DevExpress.XtraBars.ItemClickEventHandler(this.TXTTAHUN_ItemClick);
                global::System.EventHandler valueChangedHandler = new global::System.EventHandler(this.TXTTAHUN_EditValueChanged);
                if (this._TXTTAHUN != null)
                {
                    this._TXTTAHUN.ItemClick -= clickHandler;
                    this._TXTTAHUN.EditValueChanged -= valueChangedHandler;
                }

                this._TXTTAHUN = value;
                if (this._TXTTAHUN != null)
                {
                    this._TXTTAHUN.ItemClick += clickHandler;
                    this._TXTTAHUN.EditValueChanged += valueChangedHandler;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemTextEdit RepositoryItemTextEdit1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl5 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl4 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl2 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl3 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarEditItem BarEditItem1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraEditors.Repository.RepositoryItemComboBox RepositoryItemComboBox1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl barDockControlRight { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl6 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl7 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarDockControl BarDockControl1 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BTNEDIT { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BTNHAPUS { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem16 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem17 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem18 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem5 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem PRINT { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem BarButtonItem8 { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::DevExpress.XtraBars.BarButtonItem TAMBAH { get; set; }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.ContextMenuStrip ContextMenuStrip1 { get; set; }

        /// <summary>
        /// Wired to the handler that opens the print dialog. The strip holding this item is
        /// attached to the grid in the Load handler, not in InitializeComponent.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        internal virtual global::System.Windows.Forms.ToolStripMenuItem CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem
        {
            get
            {
                return this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler clickHandler = new global::System.EventHandler(this.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem_Click);
                if (this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem != null)
                {
                    this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.Click -= clickHandler;
                }

                this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem = value;
                if (this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem != null)
                {
                    this._CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// Load is subscribed before InitializeComponent runs. Load fires only when the form is
        /// first shown, so the year and the grid data are set after every control exists.
        /// </summary>
        public FLISTPERHITUNGANDENDA()
        {
            this.Load += new global::System.EventHandler(this.FLISTPERHITUNGANDENDA_Load);
            this.InitializeComponent();
        }

        //Required by the Windows Form Designer
        private global::System.ComponentModel.IContainer components;

        /// <summary>
        /// Backing fields for the six event-wired properties. In this class they are written only
        /// by those setters, which keeps handler wiring in step with the stored item.
        /// </summary>
        private global::DevExpress.XtraBars.BarButtonItem _brtambah;
        private global::DevExpress.XtraBars.BarButtonItem _bredit;
        private global::DevExpress.XtraBars.BarButtonItem _brexport;
        private global::DevExpress.XtraBars.BarButtonItem _brkeluar;
        private global::DevExpress.XtraBars.BarEditItem _TXTTAHUN;
        private global::System.Windows.Forms.ToolStripMenuItem _CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem;

        /// <summary>
        /// Turns off editing on every column currently in GridView1. It must run after the data
        /// source has created the columns; with zero columns the loop does nothing.
        /// </summary>
        public void Read_only()
        {
            int i;
            {
                var withBlock = this.GridView1;
                for (i = 0; i <= withBlock.Columns.Count - 1; i++)
                    withBlock.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        /// <summary>
        /// Reloads the grid from trdendaheader for the year in TXTTAHUN, ordered by tanggal. It is
        /// the refresh point both at load time and after a delete.
        /// </summary>
        public void data_record()
        {
            try
            {
                Koneksi.bukaDB();
                // The year passes through ToInteger and back to text before being joined into the
                // SQL. EditValue "2024" gives YEAR(tanggal) = '2024'. A non-numeric value throws
                // and lands in the catch, and a null EditValue becomes 0, which filters on year 0.
                var da = new global::MySql.Data.MySqlClient.MySqlDataAdapter("select kodedenda, tanggal, totaldenda from trdendaheader where YEAR(tanggal) = '" + Conversions.ToString(Conversions.ToInteger(this.TXTTAHUN.EditValue)) + "' order by tanggal", Koneksi.konek);
                var dt = new global::System.Data.DataTable();
                da.Fill(dt);
                // Binding a new DataTable makes the grid build its columns from the three selected
                // fields, which is why the totaldenda column can be looked up by name next.
                this.GridControl1.DataSource = dt;
                this.GridView1.Columns["totaldenda"].DisplayFormat.FormatType = global::DevExpress.Utils.FormatType.Numeric;
                // N2 shows two decimals with group separators; in an en-US culture, 1500000
                // displays as 1,500,000.00.
                this.GridView1.Columns["totaldenda"].DisplayFormat.FormatString = "N2";
            }
            catch (global::System.Exception ex)
            {
                // Any failure shows only the message text and the method carries on. This includes
                // an unconvertible year, a query error, or a missing totaldenda column.
                Interaction.MsgBox(ex.Message, global::Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }

            // Runs even after an error, so whatever columns exist still become non-editable.
            this.Read_only();
        }

        /// <summary>
        /// Order matters here: the year must be set before data_record reads it, and the summaries
        /// need the column that data_record creates.
        /// </summary>
        private void FLISTPERHITUNGANDENDA_Load(object sender, global::System.EventArgs e)
        {
            // Formatting with "yyyy" gives the four-digit current year as text, which data_record
            // converts back to an integer.
            this.TXTTAHUN.EditValue = global::Microsoft.VisualBasic.Strings.Format(global::Microsoft.VisualBasic.DateAndTime.Now, "yyyy");
            this.data_record();
            {
                var gView1 = this.GridView1;
                gView1.OptionsView.ShowFooter = true;
                // The null check covers a failed first load, in which the column was never created
                // and adding a summary would throw.
                if (gView1.Columns["totaldenda"] != null)
                {
                    // Footer total for the whole column; {0:n2} shows a sum of 2500.5 as 2,500.50
                    // in an en-US culture.
                    gView1.Columns["totaldenda"].Summary.Add(global::DevExpress.Data.SummaryItemType.Sum, "totaldenda", "{0:n2}");
                    // Per-group total, which appears only when the user groups the grid by some
                    // column.
                    gView1.GroupSummary.Add(global::DevExpress.Data.SummaryItemType.Sum, "totaldenda", gView1.Columns["totaldenda"], "{0:n2}");
                }
            }

            // From here on, right-clicking the grid shows the single print item of
            // ContextMenuStrip1.
            this.GridControl1.ContextMenuStrip = this.ContextMenuStrip1;
        }

        /// <summary>
        /// Closes the form only when the user answers Yes; No leaves everything unchanged.
        /// </summary>
        private void BarButtonItem15_ItemClick(object sender, global::DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Interaction.MsgBox("Apakah ANda Ingin Keluar Dari List Denda?", global::Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
                this.Close();
        }

        /// <summary>
        /// Shows the FPERHITUNGANDENDA default instance non-modally and then focuses it, so this
        /// list stays open behind it.
        /// </summary>
        private void BarButtonItem12_ItemClick(object sender, global::DevExpress.XtraBars.ItemClickEventArgs e)
        {
            My.MyProject.Forms.FPERHITUNGANDENDA.Show();
            My.MyProject.Forms.FPERHITUNGANDENDA.Focus();
        }

        /// <summary>
        /// Deletes the focused record, by kodedenda, in two steps: the header row first, then its
        /// detail rows. It then reloads the grid. It returns at once when no row is focused, for
        /// example in an empty grid.
        /// </summary>
        private void BarButtonItem14_ItemClick(object sender, global::DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (this.GridView1.GetFocusedDataRow() == null)
                return;
            if (Interaction.MsgBox("Apakah Denda " + this.GridView1.GetFocusedDataRow()["kodedenda"] + " Akan dihapus?", global::Microsoft.VisualBasic.MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
            {
                // The shared reader is closed before a new command runs on Koneksi.sqlConnection,
                // because a MySQL connection allows only one open reader at a time.
                Koneksi.sqlReader.Close();
                try
                {
                    // Parameterised on kodedenda. ExecuteReader runs the DELETE, and Read only
                    // advances over its empty result.
                    Koneksi.sqlCommand = new global::MySql.Data.MySqlClient.MySqlCommand("delete from trdendaheader where kodedenda = @kodedenda", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedenda", Conversions.ToString(this.GridView1.GetFocusedDataRow()["kodedenda"]));
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (global::System.Exception ex)
                {
                    Interaction.MsgBox(ex.ToString(), global::Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    // A failed header delete returns before the detail delete and before the
                    // reload, so neither table is touched further and the grid keeps the row.
                    return;
                }

                // Closes the reader left open by the header delete so the detail command can run
                // on the same connection.
                Koneksi.sqlReader.Close();
                try
                {
                    Koneksi.sqlCommand = new global::MySql.Data.MySqlClient.MySqlCommand("delete from trdendadetail where kodedenda = @kodedenda", Koneksi.sqlConnection);
                    // The focused row still holds the same kodedenda, because the grid's DataTable
                    // is not re-queried until data_record runs below.
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedenda", Conversions.ToString(this.GridView1.GetFocusedDataRow()["kodedenda"]));
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (global::System.Exception ex)
                {
                    // Unlike the header step, a failure here does not return. The reader is still
                    // closed and the grid reloaded, while detail rows for that code may remain.
                    Interaction.MsgBox(ex.ToString(), global::Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                }

                Koneksi.sqlReader.Close();
                // Re-queries the same year so the deleted header no longer appears in the grid.
                this.data_record();
            }
        }

        /// <summary>
        /// Despite the EXCEL caption on brexport, this opens the grid's ribbon print preview
        /// window.
        /// </summary>
        private void BarButtonItem1_ItemClick(object sender, global::DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.GridControl1.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// Opens FCETAKBUKTIPERHITUNGANDENDA modally, so this list waits until that dialog closes;
        /// no value from the focused row is passed to it here.
        /// </summary>
        private void CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem_Click(object sender, global::System.EventArgs e)
        {
            My.MyProject.Forms.FCETAKBUKTIPERHITUNGANDENDA.ShowDialog();
        }

        private void TXTTAHUN_ItemClick(object sender, global::DevExpress.XtraBars.ItemClickEventArgs e)
        {
        }

        private void TXTTAHUN_EditValueChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
