using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using TALDEDOR.My;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FHITUNGBUNGASIMPANANSUKARELA : XtraForm
	{
		private int int_bulan;

		private string kodeakunhutangbunga;

		private string kodeakunbebanbunga;

		private IContainer components;

		[AccessedThroughProperty("FlowLayoutPanel1")]
		private FlowLayoutPanel _FlowLayoutPanel1;

		[AccessedThroughProperty("FlowLayoutPanel2")]
		private FlowLayoutPanel _FlowLayoutPanel2;

		[AccessedThroughProperty("Panel1")]
		private Panel _Panel1;

		[AccessedThroughProperty("DateTimePicker1")]
		private DateTimePicker _DateTimePicker1;

		[AccessedThroughProperty("txtbunga")]
		private TextBox _txtbunga;

		[AccessedThroughProperty("txtsimpanan")]
		private TextBox _txtsimpanan;

		[AccessedThroughProperty("Label8")]
		private Label _Label8;

		[AccessedThroughProperty("Label7")]
		private Label _Label7;

		[AccessedThroughProperty("Label6")]
		private Label _Label6;

		[AccessedThroughProperty("Label4")]
		private Label _Label4;

		[AccessedThroughProperty("Label3")]
		private Label _Label3;

		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[AccessedThroughProperty("Panel2")]
		private Panel _Panel2;

		[AccessedThroughProperty("txtbulan")]
		private GridControl _txtbulan;

		[AccessedThroughProperty("GridView1")]
		private GridView _GridView1;

		[AccessedThroughProperty("Button1")]
		private Button _Button1;

		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		[AccessedThroughProperty("txttahun")]
		private TextBox _txttahun;

		[AccessedThroughProperty("Label12")]
		private Label _Label12;

		[AccessedThroughProperty("Label13")]
		private Label _Label13;

		[AccessedThroughProperty("Label10")]
		private Label _Label10;

		[AccessedThroughProperty("Label11")]
		private Label _Label11;

		[AccessedThroughProperty("ComboBox1")]
		private ComboBox _ComboBox1;

		[AccessedThroughProperty("txtkode")]
		private TextBox _txtkode;

		[AccessedThroughProperty("Label15")]
		private Label _Label15;

		[AccessedThroughProperty("Label14")]
		private Label _Label14;

		[AccessedThroughProperty("Label9")]
		private Label _Label9;

		internal virtual FlowLayoutPanel FlowLayoutPanel1
		{
			get
			{
				return _FlowLayoutPanel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FlowLayoutPanel1 = value;
			}
		}

		internal virtual FlowLayoutPanel FlowLayoutPanel2
		{
			get
			{
				return _FlowLayoutPanel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FlowLayoutPanel2 = value;
			}
		}

		internal virtual Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		internal virtual DateTimePicker DateTimePicker1
		{
			get
			{
				return _DateTimePicker1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = DateTimePicker1_ValueChanged;
				EventHandler eventHandler2 = DateTimePicker1_Leave;
				DateTimePicker dateTimePicker = _DateTimePicker1;
				if (dateTimePicker != null)
				{
					dateTimePicker.ValueChanged -= eventHandler;
					dateTimePicker.Leave -= eventHandler2;
				}
				_DateTimePicker1 = value;
				dateTimePicker = _DateTimePicker1;
				if (dateTimePicker != null)
				{
					dateTimePicker.ValueChanged += eventHandler;
					dateTimePicker.Leave += eventHandler2;
				}
			}
		}

		internal virtual TextBox txtbunga
		{
			get
			{
				return _txtbunga;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtbunga = value;
			}
		}

		internal virtual TextBox txtsimpanan
		{
			get
			{
				return _txtsimpanan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtsimpanan = value;
			}
		}

		internal virtual Label Label8
		{
			get
			{
				return _Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}

		internal virtual Label Label7
		{
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}

		internal virtual Label Label6
		{
			get
			{
				return _Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label6 = value;
			}
		}

		internal virtual Label Label4
		{
			get
			{
				return _Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label4 = value;
			}
		}

		internal virtual Label Label3
		{
			get
			{
				return _Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		internal virtual Label Label2
		{
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual Panel Panel2
		{
			get
			{
				return _Panel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel2 = value;
			}
		}

		internal virtual GridControl txtbulan
		{
			get
			{
				return _txtbulan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtbulan = value;
			}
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

		internal virtual Button Button1
		{
			get
			{
				return _Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = Button1_Click;
				Button button = _Button1;
				if (button != null)
				{
					button.Click -= eventHandler;
				}
				_Button1 = value;
				button = _Button1;
				if (button != null)
				{
					button.Click += eventHandler;
				}
			}
		}

		internal virtual Button Button2
		{
			get
			{
				return _Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = Button2_Click;
				Button button = _Button2;
				if (button != null)
				{
					button.Click -= eventHandler;
				}
				_Button2 = value;
				button = _Button2;
				if (button != null)
				{
					button.Click += eventHandler;
				}
			}
		}

		internal virtual TextBox txttahun
		{
			get
			{
				return _txttahun;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txttahun_TextChanged;
				TextBox textBox = _txttahun;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txttahun = value;
				textBox = _txttahun;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label12
		{
			get
			{
				return _Label12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label12 = value;
			}
		}

		internal virtual Label Label13
		{
			get
			{
				return _Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label13 = value;
			}
		}

		internal virtual Label Label10
		{
			get
			{
				return _Label10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label10 = value;
			}
		}

		internal virtual Label Label11
		{
			get
			{
				return _Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label11 = value;
			}
		}

		internal virtual ComboBox ComboBox1
		{
			get
			{
				return _ComboBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = ComboBox1_SelectedIndexChanged;
				ComboBox comboBox = _ComboBox1;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= eventHandler;
				}
				_ComboBox1 = value;
				comboBox = _ComboBox1;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtkode
		{
			get
			{
				return _txtkode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtkode = value;
			}
		}

		internal virtual Label Label15
		{
			get
			{
				return _Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label15 = value;
			}
		}

		internal virtual Label Label14
		{
			get
			{
				return _Label14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label14 = value;
			}
		}

		internal virtual Label Label9
		{
			get
			{
				return _Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		public FHITUNGBUNGASIMPANANSUKARELA()
		{
			base.Load += FHITUNGBUNGASIMPANANSUKARELA_Load;
			InitializeComponent();
		}

		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			this.FlowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
			this.Label9 = new System.Windows.Forms.Label();
			this.FlowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
			this.Button1 = new System.Windows.Forms.Button();
			this.Button2 = new System.Windows.Forms.Button();
			this.Panel1 = new System.Windows.Forms.Panel();
			this.txtkode = new System.Windows.Forms.TextBox();
			this.Label15 = new System.Windows.Forms.Label();
			this.Label14 = new System.Windows.Forms.Label();
			this.ComboBox1 = new System.Windows.Forms.ComboBox();
			this.txttahun = new System.Windows.Forms.TextBox();
			this.Label12 = new System.Windows.Forms.Label();
			this.Label13 = new System.Windows.Forms.Label();
			this.Label10 = new System.Windows.Forms.Label();
			this.Label11 = new System.Windows.Forms.Label();
			this.DateTimePicker1 = new System.Windows.Forms.DateTimePicker();
			this.txtbunga = new System.Windows.Forms.TextBox();
			this.txtsimpanan = new System.Windows.Forms.TextBox();
			this.Label8 = new System.Windows.Forms.Label();
			this.Label7 = new System.Windows.Forms.Label();
			this.Label6 = new System.Windows.Forms.Label();
			this.Label4 = new System.Windows.Forms.Label();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Panel2 = new System.Windows.Forms.Panel();
			this.txtbulan = new DevExpress.XtraGrid.GridControl();
			this.GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.FlowLayoutPanel1.SuspendLayout();
			this.FlowLayoutPanel2.SuspendLayout();
			this.Panel1.SuspendLayout();
			this.Panel2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.txtbulan).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.GridView1).BeginInit();
			this.SuspendLayout();
			this.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(255, 192, 255);
			this.FlowLayoutPanel1.Controls.Add(this.Label9);
			this.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top;
			this.FlowLayoutPanel1.Location = new System.Drawing.Point(0, 0);
			this.FlowLayoutPanel1.Name = "FlowLayoutPanel1";
			this.FlowLayoutPanel1.Size = new System.Drawing.Size(1358, 49);
			this.FlowLayoutPanel1.TabIndex = 0;
			this.Label9.AutoSize = true;
			this.Label9.Font = new System.Drawing.Font("Tahoma", 13.8f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
			this.Label9.Location = new System.Drawing.Point(3, 0);
			this.Label9.Name = "Label9";
			this.Label9.Size = new System.Drawing.Size(348, 29);
			this.Label9.TabIndex = 12;
			this.Label9.Text = "HITUNG BUNGA SIMPANAN";
			this.FlowLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(255, 192, 255);
			this.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
			this.FlowLayoutPanel2.Controls.Add(this.Button1);
			this.FlowLayoutPanel2.Controls.Add(this.Button2);
			this.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.FlowLayoutPanel2.Location = new System.Drawing.Point(0, 672);
			this.FlowLayoutPanel2.Name = "FlowLayoutPanel2";
			this.FlowLayoutPanel2.Size = new System.Drawing.Size(1358, 49);
			this.FlowLayoutPanel2.TabIndex = 1;
			this.Button1.Location = new System.Drawing.Point(2, 3);
			this.Button1.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.Button1.Name = "Button1";
			this.Button1.Size = new System.Drawing.Size(105, 41);
			this.Button1.TabIndex = 86;
			this.Button1.Text = "SIMPAN";
			this.Button1.UseVisualStyleBackColor = true;
			this.Button2.Location = new System.Drawing.Point(111, 3);
			this.Button2.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			this.Button2.Name = "Button2";
			this.Button2.Size = new System.Drawing.Size(105, 41);
			this.Button2.TabIndex = 87;
			this.Button2.Text = "KELUAR";
			this.Button2.UseVisualStyleBackColor = true;
			this.Panel1.Controls.Add(this.txtkode);
			this.Panel1.Controls.Add(this.Label15);
			this.Panel1.Controls.Add(this.Label14);
			this.Panel1.Controls.Add(this.ComboBox1);
			this.Panel1.Controls.Add(this.txttahun);
			this.Panel1.Controls.Add(this.Label12);
			this.Panel1.Controls.Add(this.Label13);
			this.Panel1.Controls.Add(this.Label10);
			this.Panel1.Controls.Add(this.Label11);
			this.Panel1.Controls.Add(this.DateTimePicker1);
			this.Panel1.Controls.Add(this.txtbunga);
			this.Panel1.Controls.Add(this.txtsimpanan);
			this.Panel1.Controls.Add(this.Label8);
			this.Panel1.Controls.Add(this.Label7);
			this.Panel1.Controls.Add(this.Label6);
			this.Panel1.Controls.Add(this.Label4);
			this.Panel1.Controls.Add(this.Label3);
			this.Panel1.Controls.Add(this.Label2);
			this.Panel1.Dock = System.Windows.Forms.DockStyle.Left;
			this.Panel1.Location = new System.Drawing.Point(0, 49);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new System.Drawing.Size(308, 623);
			this.Panel1.TabIndex = 2;
			this.txtkode.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.txtkode.Location = new System.Drawing.Point(157, 15);
			this.txtkode.Name = "txtkode";
			this.txtkode.Size = new System.Drawing.Size(145, 23);
			this.txtkode.TabIndex = 23;
			this.Label15.AutoSize = true;
			this.Label15.Location = new System.Drawing.Point(133, 19);
			this.Label15.Name = "Label15";
			this.Label15.Size = new System.Drawing.Size(18, 17);
			this.Label15.TabIndex = 22;
			this.Label15.Text = "::";
			this.Label14.AutoSize = true;
			this.Label14.Location = new System.Drawing.Point(13, 19);
			this.Label14.Name = "Label14";
			this.Label14.Size = new System.Drawing.Size(91, 17);
			this.Label14.TabIndex = 21;
			this.Label14.Text = "KODE BUNGA";
			this.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append;
			this.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
			this.ComboBox1.FormattingEnabled = true;
			this.ComboBox1.Items.AddRange(new object[12]
			{
				"JAN",
				"FEB",
				"MAR",
				"APR",
				"MAY",
				"JUN",
				"JUL",
				"AUG",
				"SEP",
				"OCT",
				"NOV",
				"DEC"
			});
			this.ComboBox1.Location = new System.Drawing.Point(157, 70);
			this.ComboBox1.Name = "ComboBox1";
			this.ComboBox1.Size = new System.Drawing.Size(75, 24);
			this.ComboBox1.TabIndex = 20;
			this.txttahun.Location = new System.Drawing.Point(157, 101);
			this.txttahun.Name = "txttahun";
			this.txttahun.Size = new System.Drawing.Size(145, 23);
			this.txttahun.TabIndex = 19;
			this.Label12.AutoSize = true;
			this.Label12.Location = new System.Drawing.Point(133, 104);
			this.Label12.Name = "Label12";
			this.Label12.Size = new System.Drawing.Size(18, 17);
			this.Label12.TabIndex = 17;
			this.Label12.Text = "::";
			this.Label13.AutoSize = true;
			this.Label13.Location = new System.Drawing.Point(12, 104);
			this.Label13.Name = "Label13";
			this.Label13.Size = new System.Drawing.Size(47, 17);
			this.Label13.TabIndex = 16;
			this.Label13.Text = "Tahun";
			this.Label10.AutoSize = true;
			this.Label10.Location = new System.Drawing.Point(133, 77);
			this.Label10.Name = "Label10";
			this.Label10.Size = new System.Drawing.Size(18, 17);
			this.Label10.TabIndex = 15;
			this.Label10.Text = "::";
			this.Label11.AutoSize = true;
			this.Label11.Location = new System.Drawing.Point(12, 77);
			this.Label11.Name = "Label11";
			this.Label11.Size = new System.Drawing.Size(41, 17);
			this.Label11.TabIndex = 14;
			this.Label11.Text = "Bulan";
			this.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.DateTimePicker1.Location = new System.Drawing.Point(157, 176);
			this.DateTimePicker1.Name = "DateTimePicker1";
			this.DateTimePicker1.Size = new System.Drawing.Size(145, 23);
			this.DateTimePicker1.TabIndex = 11;
			this.txtbunga.Enabled = false;
			this.txtbunga.Location = new System.Drawing.Point(157, 242);
			this.txtbunga.Name = "txtbunga";
			this.txtbunga.Size = new System.Drawing.Size(145, 23);
			this.txtbunga.TabIndex = 10;
			this.txtbunga.Text = "0";
			this.txtbunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtsimpanan.Enabled = false;
			this.txtsimpanan.Location = new System.Drawing.Point(157, 209);
			this.txtsimpanan.Name = "txtsimpanan";
			this.txtsimpanan.Size = new System.Drawing.Size(145, 23);
			this.txtsimpanan.TabIndex = 9;
			this.txtsimpanan.Text = "0";
			this.txtsimpanan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.Label8.AutoSize = true;
			this.Label8.Location = new System.Drawing.Point(135, 245);
			this.Label8.Name = "Label8";
			this.Label8.Size = new System.Drawing.Size(18, 17);
			this.Label8.TabIndex = 7;
			this.Label8.Text = "::";
			this.Label7.AutoSize = true;
			this.Label7.Location = new System.Drawing.Point(135, 212);
			this.Label7.Name = "Label7";
			this.Label7.Size = new System.Drawing.Size(18, 17);
			this.Label7.TabIndex = 6;
			this.Label7.Text = "::";
			this.Label6.AutoSize = true;
			this.Label6.Location = new System.Drawing.Point(133, 182);
			this.Label6.Name = "Label6";
			this.Label6.Size = new System.Drawing.Size(18, 17);
			this.Label6.TabIndex = 5;
			this.Label6.Text = "::";
			this.Label4.AutoSize = true;
			this.Label4.Location = new System.Drawing.Point(12, 245);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(96, 17);
			this.Label4.TabIndex = 3;
			this.Label4.Text = "BESAR BUNGA";
			this.Label3.AutoSize = true;
			this.Label3.Location = new System.Drawing.Point(12, 212);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(117, 17);
			this.Label3.TabIndex = 2;
			this.Label3.Text = "BESAR SIMPANAN";
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(12, 182);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(66, 17);
			this.Label2.TabIndex = 1;
			this.Label2.Text = "TANGGAL";
			this.Panel2.Controls.Add(this.txtbulan);
			this.Panel2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.Panel2.Location = new System.Drawing.Point(308, 49);
			this.Panel2.Name = "Panel2";
			this.Panel2.Size = new System.Drawing.Size(1050, 623);
			this.Panel2.TabIndex = 3;
			this.txtbulan.Dock = System.Windows.Forms.DockStyle.Fill;
			this.txtbulan.Location = new System.Drawing.Point(0, 0);
			this.txtbulan.MainView = this.GridView1;
			this.txtbulan.Name = "txtbulan";
			this.txtbulan.Size = new System.Drawing.Size(1050, 623);
			this.txtbulan.TabIndex = 0;
			this.txtbulan.UseEmbeddedNavigator = true;
			this.txtbulan.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[1]
			{
				this.GridView1
			});
			this.GridView1.GridControl = this.txtbulan;
			this.GridView1.Name = "GridView1";
			this.GridView1.OptionsCustomization.AllowGroup = false;
			this.GridView1.OptionsView.ShowGroupPanel = false;
			base.AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
			base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			base.ClientSize = new System.Drawing.Size(1358, 721);
			base.Controls.Add(this.Panel2);
			base.Controls.Add(this.Panel1);
			base.Controls.Add(this.FlowLayoutPanel2);
			base.Controls.Add(this.FlowLayoutPanel1);
			base.Margin = new System.Windows.Forms.Padding(2, 3, 2, 3);
			base.Name = "FHITUNGBUNGASIMPANANSUKARELA";
			base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "HITUNG BUNGA SIMPANAN SUKARELA";
			base.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.FlowLayoutPanel1.ResumeLayout(false);
			this.FlowLayoutPanel1.PerformLayout();
			this.FlowLayoutPanel2.ResumeLayout(false);
			this.Panel1.ResumeLayout(false);
			this.Panel1.PerformLayout();
			this.Panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)this.txtbulan).EndInit();
			((System.ComponentModel.ISupportInitialize)this.GridView1).EndInit();
			base.ResumeLayout(false);
		}

		public void datarecord()
		{
			bulan();
			try
			{
				Koneksi.bukaDB();
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter("select left(tanggal,4) as tahun, substring(tanggal, 6,2) as bulan, kodejenissimpanan, kodeanggota, namaanggota, (sum(totalsaldo)/30) as saldoratarata, sum(bunga) as bunga FROM vwbungametoderataratatabungan where MONTH(tanggal) = @bulan AND YEAR(tanggal) = @tahun group by left(tanggal,4), substring(tanggal, 6,2), kodejenissimpanan, kodeanggota, namaanggota", Koneksi.konek);
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@bulan", Conversions.ToString(int_bulan));
				mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@tahun", txttahun.Text);
				DataTable dataTable = new DataTable();
				mySqlDataAdapter.Fill(dataTable);
				txtbulan.DataSource = dataTable;
				GridView1.Columns[4].Width = 300;
				GridView1.Columns[5].DisplayFormat.FormatType = FormatType.Numeric;
				GridView1.Columns[5].DisplayFormat.FormatString = "N2";
				GridView1.Columns[6].DisplayFormat.FormatType = FormatType.Numeric;
				GridView1.Columns[6].DisplayFormat.FormatString = "N2";
				GridView1.Columns[0].OptionsColumn.AllowEdit = false;
				GridView1.Columns[1].OptionsColumn.AllowEdit = false;
				GridView1.Columns[2].OptionsColumn.AllowEdit = false;
				GridView1.Columns[3].OptionsColumn.AllowEdit = false;
				GridView1.Columns[4].OptionsColumn.AllowEdit = false;
				GridView1.Columns[5].OptionsColumn.AllowEdit = false;
				GridView1.Columns[6].OptionsColumn.AllowEdit = false;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.Message);
				ProjectData.ClearProjectError();
			}
		}

		public void kodeotomatis()
		{
			string bulan = Strings.Format(DateAndTime.Now, "MM");
			string tahun = Strings.Format(DateAndTime.Now, "yy");
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "Select * from trbungaheader where left(kodebunga, 8)= @prefix order by right(kodebunga, 6) asc";
			Koneksi.sqlCommand.Parameters.Clear();
			Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
				{
					txtkode.Text = Conversions.ToString(Koneksi.sqlReader["kodebunga"]);
				}
				txtkode.Text = Conversions.ToString(Conversion.Val(Strings.Right(txtkode.Text, 6)) + 1.0);
				if (Strings.Len(txtkode.Text) == 1)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + txtkode.Text;
				}
				else if (Strings.Len(txtkode.Text) == 2)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + txtkode.Text;
				}
				else if (Strings.Len(txtkode.Text) == 3)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "000" + txtkode.Text;
				}
				else if (Strings.Len(txtkode.Text) == 4)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "00" + txtkode.Text;
				}
				else if (Strings.Len(txtkode.Text) == 5)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "0" + txtkode.Text;
				}
				else if (Strings.Len(txtkode.Text) == 6)
				{
					txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + txtkode.Text;
				}
			}
			else
			{
				txtkode.Text = "IN" + tahun + bulan + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
			}
			Koneksi.sqlReader.Close();
		}

		public void bulan()
		{
			try
			{
				string text = ComboBox1.Text;
				switch (text)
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

		public void hitung()
		{
			txtsimpanan.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns[5].Summary[0].SummaryValue));
			txtbunga.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns[6].Summary[0].SummaryValue));
		}

		public void isiakunhitungbunga()
		{
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG BUNGA' and deskripsi = 'KODE AKUN HUTANG BUNGA'";
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
				{
					kodeakunhutangbunga = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
				}
			}
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG BUNGA' and deskripsi = 'KODE AKUN BEBAN BUNGA'";
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
				{
					kodeakunbebanbunga = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
				}
			}
			Koneksi.sqlReader.Close();
		}

		private void FHITUNGBUNGASIMPANANSUKARELA_Load(object sender, EventArgs e)
		{
			kodeotomatis();
			isiakunhitungbunga();
			ComboBox1.Text = Strings.UCase(DateAndTime.Now.ToString("MMM", System.Globalization.CultureInfo.InvariantCulture));
			txttahun.Text = Strings.Format(DateAndTime.Now, "yyyy");
			datarecord();
			GridView gridView = GridView1;
			gridView.OptionsView.ShowFooter = true;
			gridView.Columns[5].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "saldoratarata", "{0:n2}");
			gridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "saldoratarata", gridView.Columns[5], "{0:n2}");
			gridView.Columns[6].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "bunga", "{0:n2}");
			gridView.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "bunga", gridView.Columns[6], "{0:n2}");
		}

		private void ComboBox1_SelectedIndexChanged(object sender, EventArgs e)
		{
			datarecord();
		}

		private void txttahun_TextChanged(object sender, EventArgs e)
		{
			datarecord();
		}

		private void Button2_Click(object sender, EventArgs e)
		{
			if (Interaction.MsgBox("Yakin Ingin Keluar Dari Form Hitung Bunga?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
			{
				Close();
			}
		}

		private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
		{
		}

		private void Button1_Click(object sender, EventArgs e)
		{
			hitung();
			isiakunhitungbunga();
			Koneksi.bukaDB();
			Koneksi.sqlCommand = new MySqlCommand("Select * from trbungaheader where tahun = @tahun and bulan = @bulan", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@tahun", txttahun.Text);
			Koneksi.sqlCommand.Parameters.AddWithValue("@bulan", ComboBox1.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
			if (-Conversions.ToInteger(Koneksi.sqlReader.HasRows) == 0)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("insert into trbungaheader(kodebunga, tahun, bulan, kodeakunkeluar, kodeakunbeban, totalsaldo, totalbunga, tanggalcreated, tanggaledit) values(@kodebunga, @tahun, @bulan, @kodeakunkeluar, @kodeakunbeban, @totalsaldo, @totalbunga, @tanggalcreated, @tanggaledit)", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodebunga", txtkode.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tahun", txttahun.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@bulan", ComboBox1.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkeluar", kodeakunhutangbunga);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunbeban", kodeakunbebanbunga);
					Koneksi.sqlCommand.Parameters.AddWithValue("@totalsaldo", txtsimpanan.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@totalbunga", txtbunga.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					Interaction.MsgBox(ex2.ToString());
					ProjectData.ClearProjectError();
					return;
				}
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("delete from trbunga where kodebunga = @kodebunga", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodebunga", txtkode.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex3)
				{
					ProjectData.SetProjectError(ex3);
					Exception ex4 = ex3;
					Interaction.MsgBox(ex4.ToString());
					ProjectData.ClearProjectError();
				}
				Koneksi.sqlReader.Close();
				int num = checked(GridView1.RowCount - 1);
				for (int i = 0; i <= num; i = checked(i + 1))
				{
					try
					{
						Koneksi.sqlCommand = new MySqlCommand("insert into trbunga(kodebunga, tanggal, kodejenissimpanan, kodeanggota, jumlah, tanggaledit) values(@kodebunga, @tanggal, @kodejenissimpanan, @kodeanggota, @jumlah, @tanggaledit)", Koneksi.sqlConnection);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodebunga", txtkode.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodejenissimpanan", Conversions.ToString(GridView1.GetRowCellValue(i, "kodejenissimpanan")));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeanggota", Conversions.ToString(GridView1.GetRowCellValue(i, "kodeanggota")));
						Koneksi.sqlCommand.Parameters.AddWithValue("@jumlah", Conversions.ToString(GridView1.GetRowCellValue(i, "bunga")));
						Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex5)
					{
						ProjectData.SetProjectError(ex5);
						Exception ex6 = ex5;
						Interaction.MsgBox(ex6.ToString());
						ProjectData.ClearProjectError();
					}
					Koneksi.sqlReader.Close();
				}
				Koneksi.sqlReader.Close();
			}
			else
			{
				Koneksi.sqlReader.Close();
				Interaction.MsgBox("Data tidak bisa diedit, mohon request bagian teknis!", MsgBoxStyle.Critical);
			}
			MyProject.Forms.FLISTHITUNGBUNGA.data_record();
			Close();
		}
	}
}
