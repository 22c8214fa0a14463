/*
 * Shows journal headers for a chosen month and year in the left grid and, for the focused header,
 * its account lines with debit and credit totals in the right grid. On load the period controls
 * are set to the current month and year, datarecord reads the headers using the month number that
 * bulan stores in int_bulan, and the account query then runs for the focused row's kodepi. The
 * same account query is repeated in Load, data_akun (grid click) and Button4_Click. Button1_Click
 * copies period headers into trjurnalheader through the shared Koneksi command and reader.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FEXPORTJURNALTB : Form
	{
		private IContainer components;

		[AccessedThroughProperty("SidePanel1")]
		private SidePanel _SidePanel1;

		[AccessedThroughProperty("SidePanel2")]
		private SidePanel _SidePanel2;

		[AccessedThroughProperty("SidePanel3")]
		private SidePanel _SidePanel3;

		[AccessedThroughProperty("SidePanel4")]
		private SidePanel _SidePanel4;

		[AccessedThroughProperty("txttahun")]
		private TextBox _txttahun;

		[AccessedThroughProperty("cbobulan")]
		private ComboBox _cbobulan;

		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[AccessedThroughProperty("Label1")]
		private Label _Label1;

		[AccessedThroughProperty("Button3")]
		private Button _Button3;

		[AccessedThroughProperty("GridControl2")]
		private GridControl _GridControl2;

		[AccessedThroughProperty("GridView2")]
		private GridView _GridView2;

		[AccessedThroughProperty("GridControl1")]
		private GridControl _GridControl1;

		[AccessedThroughProperty("GridView1")]
		private GridView _GridView1;

		[AccessedThroughProperty("Button4")]
		private Button _Button4;

		private DataTable dttable;

		/// <summary>
		/// Month number 1 to 12 written by bulan and read by datarecord and Button1_Click; it stays
		/// 0 until a combo value matches.
		/// </summary>
		private int int_bulan;

		public string id;

		public FEXPORTJURNALTB()
		{
			base.Load += FEXPORTJURNALTB_Load;
			InitializeComponent();
		}

		[DebuggerNonUserCode]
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
		/// Assigning Button3, Button4 and GridControl1 through their properties here is what
		/// attaches their Click handlers.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			this.SidePanel1 = new DevExpress.XtraEditors.SidePanel();
			this.GridControl1 = new DevExpress.XtraGrid.GridControl();
			this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.SidePanel2 = new DevExpress.XtraEditors.SidePanel();
			this.Button4 = new System.Windows.Forms.Button();
			this.txttahun = new System.Windows.Forms.TextBox();
			this.cbobulan = new System.Windows.Forms.ComboBox();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.SidePanel3 = new DevExpress.XtraEditors.SidePanel();
			this.Button3 = new System.Windows.Forms.Button();
			this.SidePanel4 = new DevExpress.XtraEditors.SidePanel();
			this.GridControl2 = new DevExpress.XtraGrid.GridControl();
			this.GridView2 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.SidePanel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.GridControl1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.GridView1)).BeginInit();
			this.SidePanel2.SuspendLayout();
			this.SidePanel3.SuspendLayout();
			this.SidePanel4.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.GridControl2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.GridView2)).BeginInit();
			base.SuspendLayout();
			this.SidePanel1.Controls.Add(this.GridControl1);
			this.SidePanel1.Dock = System.Windows.Forms.DockStyle.Left;
			this.SidePanel1.Location = new System.Drawing.Point(0, 0);
			this.SidePanel1.Margin = new System.Windows.Forms.Padding(2);
			this.SidePanel1.Name = "SidePanel1";
			this.SidePanel1.Size = new System.Drawing.Size(478, 556);
			this.SidePanel1.TabIndex = 0;
			this.SidePanel1.Text = "SidePanel1";
			this.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.GridControl1.Location = new System.Drawing.Point(0, 0);
			this.GridControl1.MainView = this.GridView1;
			this.GridControl1.Name = "GridControl1";
			this.GridControl1.Size = new System.Drawing.Size(477, 556);
			this.GridControl1.TabIndex = 33;
			this.GridControl1.UseEmbeddedNavigator = true;
			this.GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView1 });
			this.GridView1.GridControl = this.GridControl1;
			this.GridView1.Name = "GridView1";
			this.GridView1.OptionsView.ShowAutoFilterRow = true;
			this.SidePanel2.Controls.Add(this.Button4);
			this.SidePanel2.Controls.Add(this.txttahun);
			this.SidePanel2.Controls.Add(this.cbobulan);
			this.SidePanel2.Controls.Add(this.Label2);
			this.SidePanel2.Controls.Add(this.Label1);
			this.SidePanel2.Dock = System.Windows.Forms.DockStyle.Top;
			this.SidePanel2.Location = new System.Drawing.Point(478, 0);
			this.SidePanel2.Margin = new System.Windows.Forms.Padding(2);
			this.SidePanel2.Name = "SidePanel2";
			this.SidePanel2.Size = new System.Drawing.Size(767, 100);
			this.SidePanel2.TabIndex = 1;
			this.SidePanel2.Text = "SidePanel2";
			this.Button4.Location = new System.Drawing.Point(352, 62);
			this.Button4.Margin = new System.Windows.Forms.Padding(2);
			this.Button4.Name = "Button4";
			this.Button4.Size = new System.Drawing.Size(80, 26);
			this.Button4.TabIndex = 4;
			this.Button4.Text = "&LOAD";
			this.Button4.UseVisualStyleBackColor = true;
			this.txttahun.Location = new System.Drawing.Point(233, 67);
			this.txttahun.Margin = new System.Windows.Forms.Padding(2);
			this.txttahun.Name = "txttahun";
			this.txttahun.Size = new System.Drawing.Size(103, 22);
			this.txttahun.TabIndex = 3;
			this.cbobulan.FormattingEnabled = true;
			this.cbobulan.Items.AddRange(new object[] { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" });
			this.cbobulan.Location = new System.Drawing.Point(102, 67);
			this.cbobulan.Margin = new System.Windows.Forms.Padding(2);
			this.cbobulan.Name = "cbobulan";
			this.cbobulan.Size = new System.Drawing.Size(118, 24);
			this.cbobulan.TabIndex = 2;
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(20, 69);
			this.Label2.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(77, 17);
			this.Label2.TabIndex = 1;
			this.Label2.Text = "PERIODE: ";
			this.Label1.AutoSize = true;
			this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 13.875F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
			this.Label1.Location = new System.Drawing.Point(15, 15);
			this.Label1.Margin = new System.Windows.Forms.Padding(2, 0, 2, 0);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(253, 29);
			this.Label1.TabIndex = 0;
			this.Label1.Text = "EXPORT ACCOUNT";
			this.SidePanel3.Controls.Add(this.Button3);
			this.SidePanel3.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.SidePanel3.Location = new System.Drawing.Point(478, 484);
			this.SidePanel3.Margin = new System.Windows.Forms.Padding(2);
			this.SidePanel3.Name = "SidePanel3";
			this.SidePanel3.Size = new System.Drawing.Size(767, 72);
			this.SidePanel3.TabIndex = 2;
			this.SidePanel3.Text = "SidePanel3";
			this.Button3.Location = new System.Drawing.Point(451, 24);
			this.Button3.Margin = new System.Windows.Forms.Padding(2);
			this.Button3.Name = "Button3";
			this.Button3.Size = new System.Drawing.Size(195, 25);
			this.Button3.TabIndex = 2;
			this.Button3.Text = "KELUAR";
			this.Button3.UseVisualStyleBackColor = true;
			this.SidePanel4.Controls.Add(this.GridControl2);
			this.SidePanel4.Dock = System.Windows.Forms.DockStyle.Fill;
			this.SidePanel4.Location = new System.Drawing.Point(478, 100);
			this.SidePanel4.Margin = new System.Windows.Forms.Padding(2);
			this.SidePanel4.Name = "SidePanel4";
			this.SidePanel4.Size = new System.Drawing.Size(767, 384);
			this.SidePanel4.TabIndex = 3;
			this.SidePanel4.Text = "SidePanel4";
			this.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.GridControl2.EmbeddedNavigator.Margin = new System.Windows.Forms.Padding(2);
			this.GridControl2.Location = new System.Drawing.Point(0, 0);
			this.GridControl2.MainView = this.GridView2;
			this.GridControl2.Margin = new System.Windows.Forms.Padding(2);
			this.GridControl2.Name = "GridControl2";
			this.GridControl2.Size = new System.Drawing.Size(767, 384);
			this.GridControl2.TabIndex = 0;
			this.GridControl2.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.GridView2 });
			this.GridView2.DetailHeight = 224;
			this.GridView2.FixedLineWidth = 1;
			this.GridView2.GridControl = this.GridControl2;
			this.GridView2.Name = "GridView2";
			this.GridView2.OptionsView.ShowFooter = true;
			this.GridView2.OptionsView.ShowGroupPanel = false;
			base.AutoScaleDimensions = new System.Drawing.SizeF(8f, 16f);
			base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			base.ClientSize = new System.Drawing.Size(1245, 556);
			base.Controls.Add(this.SidePanel4);
			base.Controls.Add(this.SidePanel3);
			base.Controls.Add(this.SidePanel2);
			base.Controls.Add(this.SidePanel1);
			base.Margin = new System.Windows.Forms.Padding(2);
			base.Name = "FEXPORTJURNALTB";
			this.Text = "EXPORT JURNAL TB";
			this.SidePanel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.GridControl1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.GridView1)).EndInit();
			this.SidePanel2.ResumeLayout(false);
			this.SidePanel2.PerformLayout();
			this.SidePanel3.ResumeLayout(false);
			this.SidePanel4.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.GridControl2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.GridView2)).EndInit();
			base.ResumeLayout(false);
		}

		public void datarecord()
		{
			// Runs first so int_bulan matches the combo before it is put into the query.
			bulan();
			try
			{
				Koneksi.bukaDB();
				// Month and year are placed in the SQL text; for example "MAR" gives
				// month(tanggalfaktur) = '3'. A non-numeric year makes Conversions.ToInteger
				// throw, the catch shows the message, and the left grid keeps its previous data.
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select kodepi, date_format(tanggalfaktur,'%d %M %Y') as tanggal, objek  from vwtglexportjurnal where month(tanggalfaktur) = '" + int_bulan + "' and Year(tanggalfaktur) = '" + Conversions.ToString(Conversions.ToInteger(txttahun.Text)) + "' order by tanggalfaktur", Koneksi.konek);
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				GridControl1.DataSource = dataTable;
				GridView1.BestFitColumns();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
			// Runs even when loading failed, so any columns already in the view stay read-only.
			Read_only();
		}

		public void bulan()
		{
			try
			{
				// Text outside the twelve codes leaves int_bulan at its previous value, so the
				// query uses the last matched month, or 0, which matches no month.
				switch (cbobulan.Text)
				{
					case "JAN":
						int_bulan = 1;
						break;
					case "FEB":
						int_bulan = 2;
						break;
					case "MAR":
						int_bulan = 3;
						break;
					case "APR":
						int_bulan = 4;
						break;
					case "MAY":
						int_bulan = 5;
						break;
					case "JUN":
						int_bulan = 6;
						break;
					case "JUL":
						int_bulan = 7;
						break;
					case "AUG":
						int_bulan = 8;
						break;
					case "SEP":
						int_bulan = 9;
						break;
					case "OCT":
						int_bulan = 10;
						break;
					case "NOV":
						int_bulan = 11;
						break;
					case "DEC":
						int_bulan = 12;
						break;
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				MessageBox.Show("BULAN ERROR", "PERHATIAN", MessageBoxButtons.OK, MessageBoxIcon.Hand);
				ProjectData.ClearProjectError();
			}
		}

		public void Read_only()
		{

			// Turns off editing for every column that was generated from the data table; the grid
			// still allows focusing rows.
			for (int i = GridView1.Columns.Count - 1; i >= 0; i += -1)
			{
				GridView1.Columns[i].OptionsColumn.AllowEdit = false;
			}
		}

		private void FEXPORTJURNALTB_Load(object sender, EventArgs e)
		{
			// "MMM" with the invariant culture yields English abbreviations, uppercased to match
			// the combo items, for example March becomes "MAR".
			cbobulan.Text = Conversions.ToString(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture).ToUpperInvariant());
			txttahun.Text = Conversions.ToString(DateAndTime.Now.ToString("yyyy"));
			// Loads the headers first because the account query below reads the focused header
			// row.
			datarecord();
			try
			{
				Koneksi.bukaDB();
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select kodeakun, namaakun, judul, subjudul, normal, SALDOD, SALDOK from vwakunjurnalbfexport where kodeph = @kodeph", Koneksi.konek);
				// With no headers for the period there is no focused row and this line throws; the
				// catch reports it and the right grid is left unfilled.
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodeph", GridView1.GetFocusedDataRow()["kodepi"].ToString());
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				GridControl2.DataSource = dataTable;
				// These lookups only succeed after the fill has created the SALDOD and SALDOK
				// columns from the query result.
				GridView2.Columns["SALDOD"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOD"].DisplayFormat.FormatString = "N2";
				GridView2.Columns["SALDOK"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOK"].DisplayFormat.FormatString = "N2";
				GridView2.BestFitColumns();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
			// The null checks matter because the columns exist only if the account query above
			// succeeded; each total is the column sum shown with two decimals.
			GridView2.OptionsView.ShowFooter = true;
			if (GridView2.Columns["SALDOD"] != null)
			{
				GridView2.Columns["SALDOD"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SALDOD", "{0:n2}");
				GridView2.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "SALDOD", GridView2.Columns["SALDOD"], "{0:n2}");
			}
			if (GridView2.Columns["SALDOK"] != null)
			{
				GridView2.Columns["SALDOK"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SALDOK", "{0:n2}");
				GridView2.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "SALDOK", GridView2.Columns["SALDOK"], "{0:n2}");
			}
		}

		private void GridControl1_Click(object sender, EventArgs e)
		{
			// Refreshes the account grid for whichever header row is focused after the click.
			data_akun();
		}

		public void data_akun()
		{
			try
			{
				Koneksi.bukaDB();
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select kodeakun, namaakun, judul, subjudul, normal, SALDOD, SALDOK from vwakunjurnalbfexport where kodeph = @kodeph", Koneksi.konek);
				// Keyed on the focused row's kodepi; an empty header grid throws here and the
				// message box reports it.
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodeph", GridView1.GetFocusedDataRow()["kodepi"].ToString());
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				GridControl2.DataSource = dataTable;
				GridView2.Columns["SALDOD"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOD"].DisplayFormat.FormatString = "N2";
				GridView2.Columns["SALDOK"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOK"].DisplayFormat.FormatString = "N2";
				GridView2.BestFitColumns();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
		}

		private void Button4_Click(object sender, EventArgs e)
		{
			// Reloads headers for the period now in the controls, then reloads accounts for the
			// newly focused header.
			datarecord();
			try
			{
				Koneksi.bukaDB();
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select kodeakun, namaakun, judul, subjudul, normal, SALDOD, SALDOK from vwakunjurnalbfexport where kodeph = @kodeph", Koneksi.konek);
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@kodeph", GridView1.GetFocusedDataRow()["kodepi"].ToString());
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				GridControl2.DataSource = dataTable;
				GridView2.Columns["SALDOD"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOD"].DisplayFormat.FormatString = "N2";
				GridView2.Columns["SALDOK"].DisplayFormat.FormatType = FormatType.Numeric;
				GridView2.Columns["SALDOK"].DisplayFormat.FormatString = "N2";
				GridView2.BestFitColumns();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
		}

		private void Button3_Click(object sender, EventArgs e)
		{
			// Closes only after the user confirms with Yes.
			if (Interaction.MsgBox("Yakin Keluar Dari Export Akuntansi?", MsgBoxStyle.YesNo, "Konfirmasi") == MsgBoxResult.Yes)
			{
				Close();
			}
		}

		private void Button1_Click(object sender, EventArgs e)
		{
			// Walks every visible row of the header grid, from index 0 to RowCount - 1.
			int num = GridView1.RowCount - 1;
			for (int i = 0; i <= num; i += 1)
			{
				// The shared reader is closed before and after opening the connection, as the
				// shared connection is reused for the next command.
				Koneksi.sqlReader.Close();
				Koneksi.bukaDB();
				Koneksi.sqlReader.Close();
				Koneksi.sqlCommand = new MySqlCommand("select * from trjurnalheader where kodejurnal = @kodejurnal", Koneksi.sqlConnection);
				// The code read from each row is the value looked up in trjurnalheader.
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodejurnal", Convert.ToString(GridView1.GetRowCellValue(i, "kodejurnal")));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
				// The insert runs only when no existing header was found for this row's code.
				if (Koneksi.sqlReader.HasRows == false)
				{
					Koneksi.sqlReader.Close();
					try
					{
						// Copies every header of the selected period from vwtglexportjurnal, not
						// just row i, filling subject from objek with fixed text and zero d and k
						// amounts.
						Koneksi.sqlCommand = new MySqlCommand("insert into trjurnalheader(kodejurnal, tanggal, subjek, keterangan, d, k) select kodepi, tanggalfaktur, objek, 'IMPORT TRANSAKSI' ,0, 0 from vwtglexportjurnal where month(tanggalfaktur) = '" + int_bulan + "' and Year(tanggalfaktur) = '" + Conversions.ToString(Conversions.ToInteger(txttahun.Text)) + "'", Koneksi.sqlConnection);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						Exception ex2 = ex;
						Interaction.MsgBox(ex2.ToString());
						ProjectData.ClearProjectError();
					}
					// Closes the reader from the insert, or after a failed insert, before the next
					// row reuses the shared reader.
					Koneksi.sqlReader.Close();
				}
			}
		}
	}
}
