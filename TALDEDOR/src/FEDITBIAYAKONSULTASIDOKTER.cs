/*
 * Lets a user create or edit a doctor consultation record: a header (patient, doctor, cash
 * account, date, note) and a list of charged actions shown in ListView1. On Load the doctor,
 * patient and account lookups are filled from MySQL and the list columns are set up. Actions are
 * picked through the FLISTHARGATINDAKKAN form, then typed into the entry row; pressing Enter in
 * the PPN box appends the row to the list. Saving writes the header, replaces every detail row
 * inside a transaction, logs a history row in xyz, prints a receipt and refreshes
 * FLISTBIAYAKONSUL. Every query goes through the shared static Koneksi members (connection,
 * command, reader), so a reader must be closed before the next command runs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FEDITBIAYAKONSULTASIDOKTER : Form
	{
		/// <summary>
		/// Load is hooked before InitializeComponent. itemcool gets 101 slots because data_record
		/// fills it by column index and passes the whole array to each ListViewItem.
		/// </summary>
		public FEDITBIAYAKONSULTASIDOKTER()
		{
			Load += FEDITBIAYAKONSULTASIDOKTER_Load;
			itemcool = new string[101];
			InitializeComponent();
		}

		/// <summary>
		/// Disposes the designer component container when the form is disposed explicitly, then
		/// always lets the base Form release its own resources in the finally block.
		/// </summary>
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		/// <summary>
		/// Builds the layout. Controls are added to the form with ListView1 first and Panel1 last,
		/// and docking is applied in reverse order of addition. So Panel1 takes the full-width top,
		/// Panel3 the full-width bottom, Panel2 the left side, Panel4 the top of what remains,
		/// Panel5 its bottom, and ListView1 fills the centre.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			this.Panel1 = new Panel();
			this.Label1 = new Label();
			this.Panel3 = new Panel();
			this.Button1 = new Button();
			this.Button2 = new Button();
			this.Panel2 = new Panel();
			this.Label6 = new Label();
			this.LPAKUN = new LookUpEdit();
			this.Label3 = new Label();
			this.txtketerangan = new TextBox();
			this.Label2 = new Label();
			this.LPDOKTER = new LookUpEdit();
			this.Label9 = new Label();
			this.Label10 = new Label();
			this.txtkodekonsultasi = new TextBox();
			this.LPPASIEN = new LookUpEdit();
			this.dttanggal = new DateTimePicker();
			this.Label21 = new Label();
			this.Panel4 = new Panel();
			this.Label8 = new Label();
			this.txtppn = new TextBox();
			this.Label4 = new Label();
			this.Label15 = new Label();
			this.txtharga = new TextBox();
			this.Label5 = new Label();
			this.txttotal = new TextBox();
			this.Label7 = new Label();
			this.txtnmbarang = new TextBox();
			this.txtqty = new TextBox();
			this.Panel5 = new Panel();
			this.Label11 = new Label();
			this.lbltotal = new LabelControl();
			this.Label17 = new Label();
			this.lblpajak = new LabelControl();
			this.Label12 = new Label();
			this.lblsubtotal = new LabelControl();
			this.Label13 = new Label();
			this.Label14 = new Label();
			this.Label16 = new Label();
			this.Label18 = new Label();
			this.Label19 = new Label();
			this.txtbiaya = new TextBox();
			this.ListView1 = new ListView();
			this.Panel1.SuspendLayout();
			this.Panel3.SuspendLayout();
			this.Panel2.SuspendLayout();
			((ISupportInitialize)this.LPAKUN.Properties).BeginInit();
			((ISupportInitialize)this.LPDOKTER.Properties).BeginInit();
			((ISupportInitialize)this.LPPASIEN.Properties).BeginInit();
			this.Panel4.SuspendLayout();
			this.Panel5.SuspendLayout();
			base.SuspendLayout();
			this.Panel1.BackColor = Color.FromArgb(192, 192, 255);
			this.Panel1.Controls.Add(this.Label1);
			this.Panel1.Dock = DockStyle.Top;
			this.Panel1.Location = new Point(0, 0);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new Size(1953, 72);
			this.Panel1.TabIndex = 1;
			this.Label1.AutoSize = true;
			this.Label1.Font = new Font("Microsoft Sans Serif", 13.8f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label1.Location = new Point(19, 14);
			this.Label1.Name = "Label1";
			this.Label1.Size = new Size(562, 42);
			this.Label1.TabIndex = 0;
			this.Label1.Text = "BIAYA KONSULTASI DOKTER";
			this.Panel3.BackColor = Color.FromArgb(192, 192, 255);
			this.Panel3.Controls.Add(this.Button1);
			this.Panel3.Controls.Add(this.Button2);
			this.Panel3.Dock = DockStyle.Bottom;
			this.Panel3.Location = new Point(0, 789);
			this.Panel3.Margin = new Padding(5);
			this.Panel3.Name = "Panel3";
			this.Panel3.Size = new Size(1953, 97);
			this.Panel3.TabIndex = 2;
			this.Button1.Location = new Point(31, 9);
			this.Button1.Name = "Button1";
			this.Button1.Size = new Size(204, 70);
			this.Button1.TabIndex = 135;
			this.Button1.Text = "SIMPAN";
			this.Button1.UseVisualStyleBackColor = true;
			this.Button2.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Button2.Location = new Point(1785, 9);
			this.Button2.Name = "Button2";
			this.Button2.Size = new Size(149, 70);
			this.Button2.TabIndex = 136;
			this.Button2.Text = "KELUAR";
			this.Button2.UseVisualStyleBackColor = true;
			this.Panel2.Controls.Add(this.Label6);
			this.Panel2.Controls.Add(this.LPAKUN);
			this.Panel2.Controls.Add(this.Label3);
			this.Panel2.Controls.Add(this.txtketerangan);
			this.Panel2.Controls.Add(this.Label2);
			this.Panel2.Controls.Add(this.LPDOKTER);
			this.Panel2.Controls.Add(this.Label9);
			this.Panel2.Controls.Add(this.Label10);
			this.Panel2.Controls.Add(this.txtkodekonsultasi);
			this.Panel2.Controls.Add(this.LPPASIEN);
			this.Panel2.Controls.Add(this.dttanggal);
			this.Panel2.Controls.Add(this.Label21);
			this.Panel2.Dock = DockStyle.Left;
			this.Panel2.Location = new Point(0, 72);
			this.Panel2.Margin = new Padding(5);
			this.Panel2.Name = "Panel2";
			this.Panel2.Size = new Size(529, 717);
			this.Panel2.TabIndex = 165;
			this.Label6.AutoSize = true;
			this.Label6.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label6.Location = new Point(3, 187);
			this.Label6.Name = "Label6";
			this.Label6.Size = new Size(65, 29);
			this.Label6.TabIndex = 165;
			this.Label6.Text = "Akun";
			this.LPAKUN.Location = new Point(175, 183);
			this.LPAKUN.Name = "LPAKUN";
			this.LPAKUN.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.LPAKUN.Size = new Size(332, 40);
			this.LPAKUN.TabIndex = 166;
			this.Label3.AutoSize = true;
			this.Label3.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label3.Location = new Point(4, 301);
			this.Label3.Name = "Label3";
			this.Label3.Size = new Size(135, 29);
			this.Label3.TabIndex = 164;
			this.Label3.Text = "Keterangan";
			this.txtketerangan.Location = new Point(177, 289);
			this.txtketerangan.Multiline = true;
			this.txtketerangan.Name = "txtketerangan";
			this.txtketerangan.Size = new Size(329, 115);
			this.txtketerangan.TabIndex = 163;
			this.Label2.AutoSize = true;
			this.Label2.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label2.Location = new Point(5, 134);
			this.Label2.Name = "Label2";
			this.Label2.Size = new Size(84, 29);
			this.Label2.TabIndex = 161;
			this.Label2.Text = "Dokter";
			this.LPDOKTER.Location = new Point(177, 130);
			this.LPDOKTER.Name = "LPDOKTER";
			this.LPDOKTER.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.LPDOKTER.Size = new Size(332, 40);
			this.LPDOKTER.TabIndex = 162;
			this.Label9.AutoSize = true;
			this.Label9.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label9.Location = new Point(5, 31);
			this.Label9.Name = "Label9";
			this.Label9.Size = new Size(163, 29);
			this.Label9.TabIndex = 154;
			this.Label9.Text = "No. Konsultasi";
			this.Label10.AutoSize = true;
			this.Label10.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label10.Location = new Point(5, 81);
			this.Label10.Name = "Label10";
			this.Label10.Size = new Size(81, 29);
			this.Label10.TabIndex = 156;
			this.Label10.Text = "Pasien";
			this.txtkodekonsultasi.BackColor = Color.FromArgb(192, 255, 192);
			this.txtkodekonsultasi.Location = new Point(177, 32);
			this.txtkodekonsultasi.Name = "txtkodekonsultasi";
			this.txtkodekonsultasi.Size = new Size(329, 31);
			this.txtkodekonsultasi.TabIndex = 155;
			this.LPPASIEN.Location = new Point(177, 77);
			this.LPPASIEN.Name = "LPPASIEN";
			this.LPPASIEN.Properties.Buttons.AddRange(new EditorButton[]
			{
				new EditorButton(ButtonPredefines.Combo)
			});
			this.LPPASIEN.Size = new Size(332, 40);
			this.LPPASIEN.TabIndex = 157;
			this.dttanggal.Format = DateTimePickerFormat.Short;
			this.dttanggal.Location = new Point(177, 239);
			this.dttanggal.Margin = new Padding(3, 5, 3, 5);
			this.dttanggal.Name = "dttanggal";
			this.dttanggal.Size = new Size(329, 31);
			this.dttanggal.TabIndex = 160;
			this.Label21.AutoSize = true;
			this.Label21.Font = new Font("Tahoma", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.Label21.Location = new Point(4, 242);
			this.Label21.Name = "Label21";
			this.Label21.Size = new Size(97, 29);
			this.Label21.TabIndex = 158;
			this.Label21.Text = "Tanggal";
			this.Panel4.Controls.Add(this.Label8);
			this.Panel4.Controls.Add(this.txtppn);
			this.Panel4.Controls.Add(this.Label4);
			this.Panel4.Controls.Add(this.Label15);
			this.Panel4.Controls.Add(this.txtharga);
			this.Panel4.Controls.Add(this.Label5);
			this.Panel4.Controls.Add(this.txttotal);
			this.Panel4.Controls.Add(this.Label7);
			this.Panel4.Controls.Add(this.txtnmbarang);
			this.Panel4.Controls.Add(this.txtqty);
			this.Panel4.Dock = DockStyle.Top;
			this.Panel4.Location = new Point(529, 72);
			this.Panel4.Name = "Panel4";
			this.Panel4.Size = new Size(1424, 126);
			this.Panel4.TabIndex = 166;
			this.Label8.AutoSize = true;
			this.Label8.Location = new Point(784, 51);
			this.Label8.Name = "Label8";
			this.Label8.Size = new Size(55, 25);
			this.Label8.TabIndex = 204;
			this.Label8.Text = "PPN";
			this.txtppn.Location = new Point(789, 79);
			this.txtppn.Name = "txtppn";
			this.txtppn.Size = new Size(177, 31);
			this.txtppn.TabIndex = 203;
			this.txtppn.Text = "0";
			this.txtppn.TextAlign = HorizontalAlignment.Right;
			this.Label4.AutoSize = true;
			this.Label4.Location = new Point(8, 51);
			this.Label4.Name = "Label4";
			this.Label4.Size = new Size(112, 25);
			this.Label4.TabIndex = 195;
			this.Label4.Text = "Tindakkan";
			this.Label15.AutoSize = true;
			this.Label15.Location = new Point(601, 51);
			this.Label15.Name = "Label15";
			this.Label15.Size = new Size(66, 25);
			this.Label15.TabIndex = 202;
			this.Label15.Text = "Biaya";
			this.txtharga.Location = new Point(606, 79);
			this.txtharga.Name = "txtharga";
			this.txtharga.Size = new Size(177, 31);
			this.txtharga.TabIndex = 188;
			this.txtharga.Text = "0";
			this.txtharga.TextAlign = HorizontalAlignment.Right;
			this.Label5.AutoSize = true;
			this.Label5.Location = new Point(455, 51);
			this.Label5.Name = "Label5";
			this.Label5.Size = new Size(45, 25);
			this.Label5.TabIndex = 196;
			this.Label5.Text = "Qty";
			this.txttotal.Enabled = false;
			this.txttotal.Location = new Point(976, 79);
			this.txttotal.Name = "txttotal";
			this.txttotal.Size = new Size(177, 31);
			this.txttotal.TabIndex = 201;
			this.txttotal.Text = "0";
			this.txttotal.TextAlign = HorizontalAlignment.Right;
			this.Label7.AutoSize = true;
			this.Label7.Location = new Point(971, 51);
			this.Label7.Name = "Label7";
			this.Label7.Size = new Size(60, 25);
			this.Label7.TabIndex = 200;
			this.Label7.Text = "Total";
			this.txtnmbarang.Location = new Point(13, 79);
			this.txtnmbarang.Name = "txtnmbarang";
			this.txtnmbarang.Size = new Size(431, 31);
			this.txtnmbarang.TabIndex = 186;
			this.txtqty.Location = new Point(460, 79);
			this.txtqty.Name = "txtqty";
			this.txtqty.Size = new Size(136, 31);
			this.txtqty.TabIndex = 187;
			this.txtqty.Text = "1";
			this.txtqty.TextAlign = HorizontalAlignment.Right;
			this.Panel5.Controls.Add(this.Label11);
			this.Panel5.Controls.Add(this.lbltotal);
			this.Panel5.Controls.Add(this.Label17);
			this.Panel5.Controls.Add(this.lblpajak);
			this.Panel5.Controls.Add(this.Label12);
			this.Panel5.Controls.Add(this.lblsubtotal);
			this.Panel5.Controls.Add(this.Label13);
			this.Panel5.Controls.Add(this.Label14);
			this.Panel5.Controls.Add(this.Label16);
			this.Panel5.Controls.Add(this.Label18);
			this.Panel5.Controls.Add(this.Label19);
			this.Panel5.Controls.Add(this.txtbiaya);
			this.Panel5.Dock = DockStyle.Bottom;
			this.Panel5.Location = new Point(529, 617);
			this.Panel5.Name = "Panel5";
			this.Panel5.Size = new Size(1424, 172);
			this.Panel5.TabIndex = 167;
			this.Label11.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label11.AutoSize = true;
			this.Label11.Location = new Point(971, 17);
			this.Label11.Name = "Label11";
			this.Label11.Size = new Size(66, 25);
			this.Label11.TabIndex = 190;
			this.Label11.Text = "Biaya";
			this.lbltotal.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lbltotal.Appearance.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.lbltotal.Appearance.Options.UseFont = true;
			this.lbltotal.Appearance.Options.UseTextOptions = true;
			this.lbltotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lbltotal.AutoSizeMode = LabelAutoSizeMode.None;
			this.lbltotal.Location = new Point(1148, 128);
			this.lbltotal.Margin = new Padding(3, 5, 3, 5);
			this.lbltotal.Name = "lbltotal";
			this.lbltotal.Size = new Size(249, 38);
			this.lbltotal.TabIndex = 201;
			this.lbltotal.Text = "0";
			this.Label17.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label17.AutoSize = true;
			this.Label17.Location = new Point(1083, 53);
			this.Label17.Name = "Label17";
			this.Label17.Size = new Size(24, 25);
			this.Label17.TabIndex = 195;
			this.Label17.Text = "::";
			this.lblpajak.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lblpajak.Appearance.Options.UseTextOptions = true;
			this.lblpajak.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lblpajak.AutoSizeMode = LabelAutoSizeMode.None;
			this.lblpajak.Location = new Point(1148, 91);
			this.lblpajak.Margin = new Padding(3, 5, 3, 5);
			this.lblpajak.Name = "lblpajak";
			this.lblpajak.Size = new Size(246, 38);
			this.lblpajak.TabIndex = 200;
			this.lblpajak.Text = "0";
			this.Label12.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label12.AutoSize = true;
			this.Label12.Location = new Point(969, 53);
			this.Label12.Name = "Label12";
			this.Label12.Size = new Size(104, 25);
			this.Label12.TabIndex = 191;
			this.Label12.Text = "Sub Total";
			this.lblsubtotal.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.lblsubtotal.Appearance.Options.UseTextOptions = true;
			this.lblsubtotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			this.lblsubtotal.AutoSizeMode = LabelAutoSizeMode.None;
			this.lblsubtotal.Location = new Point(1148, 53);
			this.lblsubtotal.Margin = new Padding(3, 5, 3, 5);
			this.lblsubtotal.Name = "lblsubtotal";
			this.lblsubtotal.Size = new Size(246, 38);
			this.lblsubtotal.TabIndex = 199;
			this.lblsubtotal.Text = "0";
			this.Label13.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label13.AutoSize = true;
			this.Label13.Location = new Point(971, 92);
			this.Label13.Name = "Label13";
			this.Label13.Size = new Size(55, 25);
			this.Label13.TabIndex = 192;
			this.Label13.Text = "PPN";
			this.Label14.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label14.AutoSize = true;
			this.Label14.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label14.Location = new Point(967, 127);
			this.Label14.Name = "Label14";
			this.Label14.Size = new Size(99, 39);
			this.Label14.TabIndex = 193;
			this.Label14.Text = "Total";
			this.Label16.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label16.AutoSize = true;
			this.Label16.Location = new Point(1084, 17);
			this.Label16.Name = "Label16";
			this.Label16.Size = new Size(24, 25);
			this.Label16.TabIndex = 194;
			this.Label16.Text = "::";
			this.Label18.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label18.AutoSize = true;
			this.Label18.Location = new Point(1084, 92);
			this.Label18.Name = "Label18";
			this.Label18.Size = new Size(24, 25);
			this.Label18.TabIndex = 196;
			this.Label18.Text = "::";
			this.Label19.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.Label19.AutoSize = true;
			this.Label19.Font = new Font("Tahoma", 12f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.Label19.Location = new Point(1082, 128);
			this.Label19.Name = "Label19";
			this.Label19.Size = new Size(41, 39);
			this.Label19.TabIndex = 197;
			this.Label19.Text = "::";
			this.txtbiaya.Anchor = (AnchorStyles.Top | AnchorStyles.Right);
			this.txtbiaya.Location = new Point(1148, 13);
			this.txtbiaya.Name = "txtbiaya";
			this.txtbiaya.Size = new Size(246, 31);
			this.txtbiaya.TabIndex = 198;
			this.txtbiaya.Text = "0";
			this.txtbiaya.TextAlign = HorizontalAlignment.Right;
			this.ListView1.BackColor = Color.FromArgb(224, 224, 224);
			this.ListView1.Dock = DockStyle.Fill;
			this.ListView1.FullRowSelect = true;
			this.ListView1.HideSelection = false;
			this.ListView1.Location = new Point(529, 198);
			this.ListView1.Name = "ListView1";
			this.ListView1.Size = new Size(1424, 419);
			this.ListView1.TabIndex = 168;
			this.ListView1.UseCompatibleStateImageBehavior = false;
			base.AutoScaleDimensions = new SizeF(12f, 25f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new Size(1953, 886);
			base.Controls.Add(this.ListView1);
			base.Controls.Add(this.Panel5);
			base.Controls.Add(this.Panel4);
			base.Controls.Add(this.Panel2);
			base.Controls.Add(this.Panel3);
			base.Controls.Add(this.Panel1);
			base.Name = "FEDITBIAYAKONSULTASIDOKTER";
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "EDIT BIAYA KONSULTASI DOKTER";
			base.WindowState = FormWindowState.Maximized;
			this.Panel1.ResumeLayout(false);
			this.Panel1.PerformLayout();
			this.Panel3.ResumeLayout(false);
			this.Panel2.ResumeLayout(false);
			this.Panel2.PerformLayout();
			((ISupportInitialize)this.LPAKUN.Properties).EndInit();
			((ISupportInitialize)this.LPDOKTER.Properties).EndInit();
			((ISupportInitialize)this.LPPASIEN.Properties).EndInit();
			this.Panel4.ResumeLayout(false);
			this.Panel4.PerformLayout();
			this.Panel5.ResumeLayout(false);
			this.Panel5.PerformLayout();
			base.ResumeLayout(false);
		}

		internal virtual Panel Panel1
		{
			get
			{
				return this._Panel1;
			}
			// Synchronized makes each generated setter lock on the form instance while it swaps
			// the control.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel1 = value;
			}
		}

		internal virtual Label Label1
		{
			get
			{
				return this._Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label1 = value;
			}
		}

		internal virtual Panel Panel3
		{
			get
			{
				return this._Panel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel3 = value;
			}
		}

		internal virtual Button Button1
		{
			get
			{
				return this._Button1;
			}
			// Detaches Button1_Click from the old button before attaching it to the new one, so
			// reassigning the property moves the handler and never leaves it attached twice. The
			// other setters that wire events follow the same pattern.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler clickHandler = new EventHandler(this.Button1_Click);
				Button button = this._Button1;
				if (button != null)
				{
					button.Click -= clickHandler;
				}
				this._Button1 = value;
				button = this._Button1;
				if (button != null)
				{
					button.Click += clickHandler;
				}
			}
		}

		internal virtual Button Button2
		{
			get
			{
				return this._Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler clickHandler = new EventHandler(this.Button2_Click);
				Button button = this._Button2;
				if (button != null)
				{
					button.Click -= clickHandler;
				}
				this._Button2 = value;
				button = this._Button2;
				if (button != null)
				{
					button.Click += clickHandler;
				}
			}
		}

		internal virtual Panel Panel2
		{
			get
			{
				return this._Panel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel2 = value;
			}
		}

		internal virtual Label Label3
		{
			get
			{
				return this._Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label3 = value;
			}
		}

		internal virtual TextBox txtketerangan
		{
			get
			{
				return this._txtketerangan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtketerangan = value;
			}
		}

		internal virtual Label Label2
		{
			get
			{
				return this._Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label2 = value;
			}
		}

		internal virtual LookUpEdit LPDOKTER
		{
			get
			{
				return this._LPDOKTER;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._LPDOKTER = value;
			}
		}

		internal virtual Label Label9
		{
			get
			{
				return this._Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label9 = value;
			}
		}

		internal virtual Label Label10
		{
			get
			{
				return this._Label10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label10 = value;
			}
		}

		internal virtual TextBox txtkodekonsultasi
		{
			get
			{
				return this._txtkodekonsultasi;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtkodekonsultasi = value;
			}
		}

		internal virtual LookUpEdit LPPASIEN
		{
			get
			{
				return this._LPPASIEN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._LPPASIEN = value;
			}
		}

		internal virtual DateTimePicker dttanggal
		{
			get
			{
				return this._dttanggal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._dttanggal = value;
			}
		}

		internal virtual Label Label21
		{
			get
			{
				return this._Label21;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label21 = value;
			}
		}

		internal virtual Panel Panel4
		{
			get
			{
				return this._Panel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel4 = value;
			}
		}

		internal virtual Panel Panel5
		{
			get
			{
				return this._Panel5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Panel5 = value;
			}
		}

		internal virtual ListView ListView1
		{
			get
			{
				return this._ListView1;
			}
			// Keeps the selection-changed and double-click handlers attached to whichever ListView
			// is assigned. The double-click handler is how a saved line is taken back into the
			// entry fields for editing.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler selectedHandler = new EventHandler(this.ListView1_SelectedIndexChanged);
				EventHandler doubleClickHandler = new EventHandler(this.ListView1_DoubleClick);
				ListView listView = this._ListView1;
				if (listView != null)
				{
					listView.SelectedIndexChanged -= selectedHandler;
					listView.DoubleClick -= doubleClickHandler;
				}
				this._ListView1 = value;
				listView = this._ListView1;
				if (listView != null)
				{
					listView.SelectedIndexChanged += selectedHandler;
					listView.DoubleClick += doubleClickHandler;
				}
			}
		}

		internal virtual Label Label11
		{
			get
			{
				return this._Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label11 = value;
			}
		}

		internal virtual LabelControl lbltotal
		{
			get
			{
				return this._lbltotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lbltotal = value;
			}
		}

		internal virtual Label Label17
		{
			get
			{
				return this._Label17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label17 = value;
			}
		}

		internal virtual LabelControl lblpajak
		{
			get
			{
				return this._lblpajak;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblpajak = value;
			}
		}

		internal virtual Label Label12
		{
			get
			{
				return this._Label12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label12 = value;
			}
		}

		internal virtual LabelControl lblsubtotal
		{
			get
			{
				return this._lblsubtotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblsubtotal = value;
			}
		}

		internal virtual Label Label13
		{
			get
			{
				return this._Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label13 = value;
			}
		}

		internal virtual Label Label14
		{
			get
			{
				return this._Label14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label14 = value;
			}
		}

		internal virtual Label Label16
		{
			get
			{
				return this._Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label16 = value;
			}
		}

		internal virtual Label Label18
		{
			get
			{
				return this._Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label18 = value;
			}
		}

		internal virtual Label Label19
		{
			get
			{
				return this._Label19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label19 = value;
			}
		}

		internal virtual TextBox txtbiaya
		{
			get
			{
				return this._txtbiaya;
			}
			// Wires txtbiaya_TextChanged to the assigned box; txtbiaya is the input that total()
			// adds to PPN.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txtbiaya_TextChanged);
				TextBox textBox = this._txtbiaya;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				this._txtbiaya = value;
				textBox = this._txtbiaya;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label4
		{
			get
			{
				return this._Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label4 = value;
			}
		}

		internal virtual Label Label15
		{
			get
			{
				return this._Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label15 = value;
			}
		}

		internal virtual TextBox txtharga
		{
			get
			{
				return this._txtharga;
			}
			// Wires both handlers for txtharga. The KeyPress handler moves focus on to txtppn when
			// Enter is pressed.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txtharga_TextChanged);
				KeyPressEventHandler keyPressHandler = new KeyPressEventHandler(this.txtharga_KeyPress);
				TextBox textBox = this._txtharga;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
					textBox.KeyPress -= keyPressHandler;
				}
				this._txtharga = value;
				textBox = this._txtharga;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
					textBox.KeyPress += keyPressHandler;
				}
			}
		}

		internal virtual Label Label5
		{
			get
			{
				return this._Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label5 = value;
			}
		}

		internal virtual TextBox txttotal
		{
			get
			{
				return this._txttotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txttotal_TextChanged);
				TextBox textBox = this._txttotal;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
				}
				this._txttotal = value;
				textBox = this._txttotal;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label7
		{
			get
			{
				return this._Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label7 = value;
			}
		}

		internal virtual TextBox txtnmbarang
		{
			get
			{
				return this._txtnmbarang;
			}
			// Wires txtnmbarang's handlers. Its KeyPress on Enter opens the action price list
			// filtered by the typed text.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txtnmbarang_TextChanged);
				KeyPressEventHandler keyPressHandler = new KeyPressEventHandler(this.txtnmbarang_KeyPress);
				TextBox textBox = this._txtnmbarang;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
					textBox.KeyPress -= keyPressHandler;
				}
				this._txtnmbarang = value;
				textBox = this._txtnmbarang;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
					textBox.KeyPress += keyPressHandler;
				}
			}
		}

		internal virtual TextBox txtqty
		{
			get
			{
				return this._txtqty;
			}
			// Wires txtqty's handlers. Its KeyPress on Enter moves focus to txtharga, so Enter
			// steps through name, qty, price and PPN in that order.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txtqty_TextChanged);
				KeyPressEventHandler keyPressHandler = new KeyPressEventHandler(this.txtqty_KeyPress);
				TextBox textBox = this._txtqty;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
					textBox.KeyPress -= keyPressHandler;
				}
				this._txtqty = value;
				textBox = this._txtqty;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
					textBox.KeyPress += keyPressHandler;
				}
			}
		}

		internal virtual Label Label6
		{
			get
			{
				return this._Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label6 = value;
			}
		}

		internal virtual LookUpEdit LPAKUN
		{
			get
			{
				return this._LPAKUN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._LPAKUN = value;
			}
		}

		internal virtual Label Label8
		{
			get
			{
				return this._Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label8 = value;
			}
		}

		internal virtual TextBox txtppn
		{
			get
			{
				return this._txtppn;
			}
			// Wires txtppn's handlers. Enter in this box is the step that commits the entry row
			// into ListView1.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChangedHandler = new EventHandler(this.txtppn_TextChanged);
				KeyPressEventHandler keyPressHandler = new KeyPressEventHandler(this.txtppn_KeyPress);
				TextBox textBox = this._txtppn;
				if (textBox != null)
				{
					textBox.TextChanged -= textChangedHandler;
					textBox.KeyPress -= keyPressHandler;
				}
				this._txtppn = value;
				textBox = this._txtppn;
				if (textBox != null)
				{
					textBox.TextChanged += textChangedHandler;
					textBox.KeyPress += keyPressHandler;
				}
			}
		}

		/// <summary>
		/// Generates the next consultation code in txtkodekonsultasi. The code is "KD", a two-digit
		/// year, a two-digit month, the last two characters of Form1's divisi caption, and a
		/// six-digit counter. The prefix is therefore eight characters, which is why the query
		/// compares left(kodekonsultasi, 8).
		/// </summary>
		public void kodeotomatis()
		{
			string bulan = Strings.Format(DateAndTime.Now, "MM");
			string tahun = Strings.Format(DateAndTime.Now, "yy");
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.Parameters.Clear();
			// Sorting by the six-digit counter ascending makes the last row read the highest
			// counter for this prefix.
			Koneksi.sqlCommand.CommandText = "Select * from trkonsultasiheader where left(kodekonsultasi, 8)= @prefix order by right(kodekonsultasi, 6) asc";
			Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2));
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				// Each row overwrites the text box, so when the loop ends it holds the highest
				// existing code.
				while (Koneksi.sqlReader.Read())
				{
					this.txtkodekonsultasi.Text = Conversions.ToString(Koneksi.sqlReader["kodekonsultasi"]);
				}
				// Takes the last six characters as a number and adds one. For example, "...000041"
				// gives 41 + 1 = 42, which becomes the text "42".
				this.txtkodekonsultasi.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkodekonsultasi.Text, 6)) + 1.0);
				// The branch is chosen by digit count so that zeros pad the counter back to six
				// places. The text "42" has length 2, takes the "0000" branch and becomes prefix +
				// "000042".
				if (Strings.Len(this.txtkodekonsultasi.Text) == 1)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "00000" + this.txtkodekonsultasi.Text;
				}
				else if (Strings.Len(this.txtkodekonsultasi.Text) == 2)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "0000" + this.txtkodekonsultasi.Text;
				}
				else if (Strings.Len(this.txtkodekonsultasi.Text) == 3)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "000" + this.txtkodekonsultasi.Text;
				}
				else if (Strings.Len(this.txtkodekonsultasi.Text) == 4)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "00" + this.txtkodekonsultasi.Text;
				}
				else if (Strings.Len(this.txtkodekonsultasi.Text) == 5)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "0" + this.txtkodekonsultasi.Text;
				}
				else if (Strings.Len(this.txtkodekonsultasi.Text) == 6)
				{
					this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + this.txtkodekonsultasi.Text;
				}
			}
			else
			{
				// No code exists yet for this year, month and division, so numbering starts at
				// 000001.
				this.txtkodekonsultasi.Text = "KD" + tahun + bulan + Strings.Right(My.MyProject.Forms.Form1.divisi.Caption, 2) + "000001";
			}
			Koneksi.sqlReader.Close();
		}

		/// <summary>
		/// Loads every doctor ordered by name into LPDOKTER. Column 0 (kodedokter) is the value and
		/// column 1 (namadokter) is the displayed text and the auto-search column. If the query
		/// fails, the error is shown and the lookup is left as it was.
		/// </summary>
		public void isidokter()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodedokter, namadokter, spesialis from msdokter order by namadokter";
				using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
				return;
			}
			LookUpEdit lpdokter = this.LPDOKTER;
			// The data source is cleared first so the lookup rebinds to the new table instead of
			// keeping its old binding.
			lpdokter.Properties.DataSource = null;
			lpdokter.Properties.DataSource = dataTable;
			lpdokter.Properties.ValueMember = dataTable.Columns[0].ColumnName;
			lpdokter.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			RepositoryItemLookUpEdit properties = lpdokter.Properties;
			properties.AutoSearchColumnIndex = 1;
			properties.BestFitMode = BestFitMode.BestFitResizePopup;
			lpdokter.Properties.BestFit();
			Koneksi.sqlReader.Close();
			// Preselects the first row, which is the alphabetically first doctor because of the
			// ORDER BY.
			this.LPDOKTER.ItemIndex = 0;
		}

		/// <summary>
		/// Loads every patient ordered by name into LPPASIEN, the same way isidokter fills the
		/// doctor lookup. The code is the value and the name is displayed and searched; the birth
		/// and parent columns are carried along in the popup.
		/// </summary>
		public void isipasien()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "select kodepasien, namapasien, tempatlahir, tanggallahir, alamatpasien, namaorangtua from mspasien order by namapasien";
				using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
				return;
			}
			LookUpEdit lppasien = this.LPPASIEN;
			lppasien.Properties.DataSource = null;
			lppasien.Properties.DataSource = dataTable;
			lppasien.Properties.ValueMember = dataTable.Columns[0].ColumnName;
			lppasien.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			RepositoryItemLookUpEdit properties = lppasien.Properties;
			properties.AutoSearchColumnIndex = 1;
			properties.BestFitMode = BestFitMode.BestFitResizePopup;
			lppasien.Properties.BestFit();
			Koneksi.sqlReader.Close();
			this.LPPASIEN.ItemIndex = 0;
		}

		/// <summary>
		/// Creates the eight columns that every other method relies on by position: 0 action code,
		/// 1 action name, 2 qty, 3 price, 4 PPN, 5 total, 6 revenue account, 7 PPN account. It adds
		/// columns on each call, so it runs once from Load.
		/// </summary>
		public void list_view()
		{
			this.ListView1.View = System.Windows.Forms.View.Details;
			this.ListView1.GridLines = true;
			this.ListView1.Columns.Add("Kode", 50, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Tindakkan", 200, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Qty", 100, HorizontalAlignment.Center);
			this.ListView1.Columns.Add("Harga", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("PPN", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Total", 100, HorizontalAlignment.Right);
			this.ListView1.Columns.Add("Kode Akun Pendapatan", 100, HorizontalAlignment.Left);
			this.ListView1.Columns.Add("Kode Akun PPN", 100, HorizontalAlignment.Left);
		}

		/// <summary>
		/// Sets txttotal to txtbiaya plus txtppn, for example "50000" and "5000" give "55000".
		/// Conversions.ToDecimal throws if either box holds text that is not a number.
		/// </summary>
		public void total()
		{
			this.txttotal.Text = Conversions.ToString(Conversions.ToDecimal(this.txtbiaya.Text) + Conversions.ToDecimal(this.txtppn.Text));
		}

		/// <summary>
		/// Reloads ListView1 with the detail rows stored for the code currently in
		/// txtkodekonsultasi, then calls hitungsub. The SELECT lists its columns in the same order
		/// as list_view. MySQL format(x,0) returns the amounts as rounded text with thousands
		/// separators, for example 1500000 comes back as "1,500,000".
		/// </summary>
		public void data_record()
		{
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("select kodetindakkan, tindakkan, qty, format(biaya,0), format(ppn,0), format(total, 0), kodeakunpendapatan, kodeakunppn from trkonsultasidetail where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
				// The reader is opened and closed before the adapter Fill because the shared
				// connection can serve only one open reader at a time.
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
				Koneksi.ds = new DataSet();
				Koneksi.sqlReader.Close();
				Koneksi.sqlAdapter.Fill(Koneksi.ds, "trkonsultasidetail");
				this.ListView1.Items.Clear();
				int num = Koneksi.ds.Tables[0].Rows.Count - 1;
				// Each DataTable row is copied into itemcool by column index and becomes one
				// ListViewItem. Array slots past the query's eight columns are never written here.
				for (int i = 0; i <= num; i++)
				{
					int num2 = Koneksi.ds.Tables[0].Columns.Count - 1;
					for (int j = 0; j <= num2; j++)
					{
						this.itemcool[j] = Koneksi.ds.Tables[0].Rows[i][j].ToString();
					}
					ListViewItem value = new ListViewItem(this.itemcool);
					this.ListView1.Items.Add(value);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			// Runs after the try block, so hitungsub is called even when loading failed and the
			// list was left unchanged or partly filled.
			this.hitungsub();
		}

		/// <summary>
		/// Fills the three lookups and creates the list columns. The list contents and the
		/// consultation code are not set here.
		/// </summary>
		private void FEDITBIAYAKONSULTASIDOKTER_Load(object sender, EventArgs e)
		{
			this.isidokter();
			this.isipasien();
			this.list_view();
			this.isikodeakun();
		}

		private void txtnmbarang_TextChanged(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Loads the cash-account lookup LPAKUN. It keeps only codes starting with '11', with dlt =
		/// '0', and whose last two characters are not two spaces. Rows are ordered by code, and the
		/// first one is preselected. The code is the value and the name is shown.
		/// </summary>
		public void isikodeakun()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and left(kodeakun,2) = '11' and dlt = '0' order by kodeakun";
				using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
				return;
			}
			LookUpEdit lpakun = this.LPAKUN;
			lpakun.Properties.DataSource = null;
			lpakun.Properties.DataSource = dataTable;
			lpakun.Properties.ValueMember = dataTable.Columns[0].ColumnName;
			lpakun.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			RepositoryItemLookUpEdit properties = lpakun.Properties;
			properties.AutoSearchColumnIndex = 1;
			properties.BestFitMode = BestFitMode.BestFitResizePopup;
			lpakun.Properties.BestFit();
			this.LPAKUN.ItemIndex = 0;
		}

		/// <summary>
		/// Filters the price list form's grid by the typed action name. Single quotes are doubled
		/// so they stay inside the filter literal, and spaces become % so the words match in order
		/// with anything between them. For example, "cek darah" becomes [tindakkan] like
		/// '%cek%darah%'.
		/// </summary>
		public void cari_barang()
		{
			string text = this.txtnmbarang.Text.Replace("'", "''").Replace(" ", "%");
			My.MyProject.Forms.FLISTHARGATINDAKKAN.GridView1.ActiveFilterString = string.Concat(new string[]
			{
				"[tindakkan] like '%",
				text,
				"%' or [tindakkan] like '%",
				text,
				"%'"
			});
		}

		private void txtnmbarang_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Enter sets the shared Koneksi.transaksi flag to "TINDAKKAN" and applies the filter
			// before the list form is shown and focused.
			if (e.KeyChar == '\r')
			{
				Koneksi.transaksi = "TINDAKKAN";
				this.cari_barang();
				My.MyProject.Forms.FLISTHARGATINDAKKAN.Show();
				My.MyProject.Forms.FLISTHARGATINDAKKAN.Focus();
			}
		}

		private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtharga.Focus();
			}
		}

		private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == '\r')
			{
				this.txtppn.Focus();
			}
		}

		private void txtppn_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Enter commits the entry row. isitabel must run before bersihdetail because it reads
			// the fields that bersihdetail resets. Focus then returns to the name box for the next
			// line.
			if (e.KeyChar == '\r')
			{
				this.isitabel();
				this.bersihdetail();
				this.hitungsub();
				this.txtnmbarang.Focus();
			}
		}

		/// <summary>
		/// Appends one list row from the entry fields in list_view's column order. The code column
		/// comes from the shared Koneksi.kodetindakkan, and the account columns come from the
		/// public KODEAKUNPENDAPATAN and KODEAKUNPPN fields. Amounts are stored as the text typed,
		/// and Button1_Click later parses them as decimals.
		/// </summary>
		public void isitabel()
		{
			ListViewItem listViewItem = new ListViewItem();
			listViewItem.Text = Koneksi.kodetindakkan;
			listViewItem.SubItems.Add(this.txtnmbarang.Text);
			listViewItem.SubItems.Add(this.txtqty.Text);
			listViewItem.SubItems.Add(this.txtharga.Text);
			listViewItem.SubItems.Add(this.txtppn.Text);
			listViewItem.SubItems.Add(this.txttotal.Text);
			listViewItem.SubItems.Add(this.KODEAKUNPENDAPATAN);
			listViewItem.SubItems.Add(this.KODEAKUNPPN);
			this.ListView1.Items.Add(listViewItem);
		}

		private void ListView1_SelectedIndexChanged(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Resets the entry row to its starting values: empty name, qty 1, price, PPN and total 0,
		/// and empty account codes. It also clears the shared Koneksi.kodebarang.
		/// </summary>
		public void bersihdetail()
		{
			Koneksi.kodebarang = "";
			this.txtnmbarang.Text = "";
			this.txtqty.Text = Conversions.ToString(1);
			this.txtharga.Text = Conversions.ToString(0);
			this.txtppn.Text = Conversions.ToString(0);
			this.txttotal.Text = Conversions.ToString(0);
			this.KODEAKUNPENDAPATAN = "";
			this.KODEAKUNPPN = "";
		}

		private void Button2_Click(object sender, EventArgs e)
		{
			// Only a Yes answer closes the form; No leaves everything as it is.
			if (Interaction.MsgBox("Yakin Keluar Dari Aplikasi?", MsgBoxStyle.YesNo, "Keluar") == MsgBoxResult.Yes)
			{
				base.Close();
			}
		}

		/// <summary>
		/// Saves the record. If no header with this code exists, it inserts one and logs a "TAMBAH"
		/// history row; otherwise it updates the header and logs an "EDIT" row. Either way, the
		/// detail rows are deleted and rebuilt from ListView1 inside one transaction. Then it
		/// prints, refreshes FLISTBIAYAKONSUL and closes.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			Koneksi.bukaDB();
			Koneksi.sqlCommand = new MySqlCommand("Select * from trkonsultasiheader where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			// Read is called before HasRows is tested, and the reader is closed in both branches
			// before the next command is created.
			Koneksi.sqlReader.Read();
			if (!Koneksi.sqlReader.HasRows)
			{
				Koneksi.sqlReader.Close();
				try
				{
					// New-header path. The date is stored with its time, and both created and
					// edited dates are set to today. The lookups supply their selected codes
					// through GetColumnValue.
					Koneksi.sqlCommand = new MySqlCommand("insert into trkonsultasiheader(kodekonsultasi, tanggal, kodepasien, keterangan, kodedokter, tanggalcreated, tanggaledit, kodeakunkas) values(@kodekonsultasi, @tanggal, @kodepasien, @keterangan, @kodedokter, @tanggalcreated, @tanggaledit, @kodeakunkas)", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(this.dttanggal.Value, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepasien", this.LPPASIEN.GetColumnValue("kodepasien").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", this.txtketerangan.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodedokter", this.LPDOKTER.GetColumnValue("kodedokter").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalcreated", Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkas", this.LPAKUN.GetColumnValue("kodeakun").ToString());
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					// A failed header insert stops the save before anything else is written.
					return;
				}
				Koneksi.sqlReader.Close();
				// The header insert ran outside this transaction, so a rollback below undoes only
				// detail changes and leaves the header row in the table.
				var trans = Koneksi.sqlConnection.BeginTransaction();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("delete from trkonsultasidetail where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex3)
				{
					ProjectData.SetProjectError(ex3);
					Exception ex4 = ex3;
					Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}
				Koneksi.sqlReader.Close();
				int num = this.ListView1.Items.Count - 1;
				for (int i = 0; i <= num; i++)
				{
					// The reader from the previous command is closed at the top of each pass so
					// the next ExecuteReader can run on the shared connection.
					Koneksi.sqlReader.Close();
					try
					{
						Koneksi.sqlCommand = new MySqlCommand("insert into trkonsultasidetail(kodekonsultasi, tindakkan, qty, biaya, ppn, total, kodetindakkan, kodeakunpendapatan, kodeakunppn) values (@kodekonsultasi, @tindakkan, @qty, @biaya, @ppn, @total, @kodetindakkan, @kodeakunpendapatan, @kodeakunppn)", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@tindakkan", this.ListView1.Items[i].SubItems[1].Text);
						// Qty and amount cells go through ToDecimal and back to text. A cell that
						// does not parse throws, and the catch rolls back every detail change in
						// this save.
						Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[2].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[3].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@ppn", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[4].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[i].SubItems[5].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodetindakkan", this.ListView1.Items[i].SubItems[0].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpendapatan", this.ListView1.Items[i].SubItems[6].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunppn", this.ListView1.Items[i].SubItems[7].Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex5)
					{
						ProjectData.SetProjectError(ex5);
						Exception ex6 = ex5;
						Interaction.MsgBox(ex6.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}
					Koneksi.sqlReader.Close();
				}
				trans.Commit();
				this.tambahtrhistori();
				Koneksi.sqlReader.Close();
			}
			else
			{
				Koneksi.sqlReader.Close();
				try
				{
					// Existing-header path. The header is updated in place, and here the date is
					// written without a time part.
					Koneksi.sqlCommand = new MySqlCommand("update trkonsultasiheader set tanggal = @tanggal, kodepasien = @kodepasien, keterangan = @keterangan, kodedokter = @kodedokter, tanggaledit = @tanggaledit, kodeakunkas = @kodeakunkas where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(this.dttanggal.Value, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodepasien", this.LPPASIEN.GetColumnValue("kodepasien").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@keterangan", this.txtketerangan.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodedokter", this.LPDOKTER.GetColumnValue("kodedokter").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkas", this.LPAKUN.GetColumnValue("kodeakun").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex7)
				{
					ProjectData.SetProjectError(ex7);
					Exception ex8 = ex7;
					Interaction.MsgBox(ex8.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					return;
				}
				Koneksi.sqlReader.Close();
				// Reads the current edit count before the detail rewrite. edittrhistori reads it
				// again itself before logging.
				this.ambiledit();
				var trans = Koneksi.sqlConnection.BeginTransaction();
				try
				{
					// Deleting every stored detail first and re-inserting the whole list means
					// lines removed from ListView1 disappear from the database too.
					Koneksi.sqlCommand = new MySqlCommand("delete from trkonsultasidetail where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection, trans);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex9)
				{
					ProjectData.SetProjectError(ex9);
					Exception ex10 = ex9;
					Interaction.MsgBox(ex10.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					Koneksi.sqlReader.Close();
					trans.Rollback();
					return;
				}
				Koneksi.sqlReader.Close();
				int num2 = this.ListView1.Items.Count - 1;
				for (int j = 0; j <= num2; j++)
				{
					Koneksi.sqlReader.Close();
					try
					{
						Koneksi.sqlCommand = new MySqlCommand("insert into trkonsultasidetail(kodekonsultasi, tindakkan, qty, biaya, ppn, total, kodetindakkan, kodeakunpendapatan, kodeakunppn) values (@kodekonsultasi, @tindakkan, @qty, @biaya, @ppn, @total, @kodetindakkan, @kodeakunpendapatan, @kodeakunppn)", Koneksi.sqlConnection, trans);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@tindakkan", this.ListView1.Items[j].SubItems[1].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@qty", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[2].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@biaya", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[3].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@ppn", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[4].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToString(Conversions.ToDecimal(this.ListView1.Items[j].SubItems[5].Text)));
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodetindakkan", this.ListView1.Items[j].SubItems[0].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpendapatan", this.ListView1.Items[j].SubItems[6].Text);
						Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunppn", this.ListView1.Items[j].SubItems[7].Text);
						Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
						Koneksi.sqlReader.Read();
					}
					catch (Exception ex11)
					{
						ProjectData.SetProjectError(ex11);
						Exception ex12 = ex11;
						Interaction.MsgBox(ex12.ToString(), MsgBoxStyle.OkOnly, null);
						ProjectData.ClearProjectError();
						Koneksi.sqlReader.Close();
						trans.Rollback();
						return;
					}
					Koneksi.sqlReader.Close();
				}
				trans.Commit();
				this.edittrhistori();
			}
			Koneksi.sqlReader.Close();
			// Koneksi.kodeprint is set to the saved code before printing. The list form is
			// refreshed before this form closes.
			Koneksi.kodeprint = this.txtkodekonsultasi.Text;
			this.cetak_struk();
			My.MyProject.Forms.FLISTBIAYAKONSUL.data_record();
			base.Close();
		}

		/// <summary>
		/// Prints the receipt for the saved code. Company details are read from Perusahaan.ini, and
		/// the shared connection is replaced with a new unopened one before the report data is
		/// loaded.
		/// </summary>
		public void cetak_struk()
		{
			Koneksi.sr = File.OpenText(Koneksi.myPath + "Perusahaan.ini");
			// Reads four lines per pass: name, address, phone and email. If the file holds more
			// than one block of four, the last block wins.
			while (Koneksi.sr.Peek() != -1)
			{
				this.namaperusahaan = Koneksi.sr.ReadLine().Trim();
				this.alamatperusahaan = Koneksi.sr.ReadLine().Trim();
				this.telp = Koneksi.sr.ReadLine().Trim();
				this.email = Koneksi.sr.ReadLine().Trim();
			}
			Koneksi.sr.Close();
			Koneksi.sqlConnection.Close();
			// The new connection is built from the stored server, user, password and database
			// settings. The zero-datetime options let MySQL zero dates be read rather than failing
			// the conversion.
			Koneksi.sqlConnection = new MySqlConnection(string.Concat(new string[]
			{
				"SERVER = '",
				Koneksi.namaserver,
				"';USERID = '",
				Koneksi.userid,
				"'; PASSWORD = '",
				Koneksi.password,
				"';DATABASE = '",
				Koneksi.database,
				"'; Convert Zero Datetime = True; Allow Zero Datetime = True;"
			}));
			try
			{
				base.Cursor = Cursors.WaitCursor;
				this.loadstruk();
				BUKTI_KONSULTASI_DOKTER bukti_KONSULTASI_DOKTER = new BUKTI_KONSULTASI_DOKTER();
				PrinterSettings printerSettings = new PrinterSettings();
				// The report is bound to the table loadstruk left in dttable and sent to the
				// printer that a new PrinterSettings reports as the default.
				bukti_KONSULTASI_DOKTER.DataSource = this.dttable;
				bukti_KONSULTASI_DOKTER.DataMember = bukti_KONSULTASI_DOKTER.DataMember;
				bukti_KONSULTASI_DOKTER.PrinterName = printerSettings.PrinterName;
				bukti_KONSULTASI_DOKTER.namaperusahaan.Value = this.namaperusahaan;
				bukti_KONSULTASI_DOKTER.alamat.Value = this.alamatperusahaan;
				bukti_KONSULTASI_DOKTER.kasir.Value = My.MyProject.Forms.Form1.NAMA.Caption;
				// The company, address and cashier parameters are given values and hidden so the
				// report does not prompt for them.
				bukti_KONSULTASI_DOKTER.namaperusahaan.Visible = false;
				bukti_KONSULTASI_DOKTER.alamat.Visible = false;
				bukti_KONSULTASI_DOKTER.kasir.Visible = false;
				bukti_KONSULTASI_DOKTER.CreateDocument(true);
				bukti_KONSULTASI_DOKTER.Print("");
				base.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				// The cursor is reset on failure too, and only the exception's message is shown.
				base.Cursor = Cursors.Default;
				MessageBox.Show(ex2.Message);
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Fills dttable with this code's rows from the vwbukikonsultasi view. The adapter's Fill
		/// opens the closed connection left by cetak_struk and closes it again afterwards. The
		/// table reference stays in dttable after the using block ends.
		/// </summary>
		public void loadstruk()
		{
			using (DataSet dataSet = new DataSet())
			{
				MySqlCommand selectCommand = new MySqlCommand("select * from vwbukikonsultasi where kodekonsultasi = @kodekonsultasi", Koneksi.sqlConnection);
				selectCommand.Parameters.AddWithValue("@kodekonsultasi", this.txtkodekonsultasi.Text);
				new MySqlDataAdapter(selectCommand);
				MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(selectCommand);
				dataSet.Tables.Clear();
				mySqlDataAdapter.Fill(dataSet, "vwbukikonsultasi");
				this.dttable = null;
				this.dttable = dataSet.Tables["vwbukikonsultasi"];
			}
		}

		/// <summary>
		/// Logs the creation of this consultation in xyz with jumlahedit 0, the current user's code
		/// and name from Form1, and a timestamp. A failure is shown but not rethrown, so the save
		/// still goes on to printing.
		/// </summary>
		public void tambahtrhistori()
		{
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodekonsultasi.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@status", "TAMBAH KONSULTASI-" + this.txtkodekonsultasi.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
		}

		/// <summary>
		/// Logs an edit in xyz with the edit number one higher than the latest logged one. For
		/// example, a last row with jumlahedit 2 makes this row 3. The increment is checked, so an
		/// int overflow throws.
		/// </summary>
		public void edittrhistori()
		{
			this.ambiledit();
			Koneksi.editan = checked(Koneksi.editan + 1);
			Koneksi.sqlReader.Close();
			try
			{
				Koneksi.sqlCommand = new MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", Koneksi.sqlConnection);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodepengguna", My.MyProject.Forms.Form1.KODE.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@namapengguna", My.MyProject.Forms.Form1.NAMA.Caption);
				Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodekonsultasi.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@status", "EDIT KONSULTASI-" + this.txtkodekonsultasi.Text);
				Koneksi.sqlCommand.Parameters.AddWithValue("@jumlahedit", Conversions.ToString(new decimal(Koneksi.editan)));
				Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
				Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
				Koneksi.sqlReader.Read();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
			}
			Koneksi.sqlReader.Close();
		}

		/// <summary>
		/// Loads the newest jumlahedit for this code into the shared Koneksi.editan, or 0 when no
		/// history exists. It reuses the shared Koneksi.sqlCommand object, so its parameters are
		/// cleared first. The "yyyy-MM-dd HH:mm:ss" stamps written by the history methods sort in
		/// time order, so the first row by tanggal desc is the latest.
		/// </summary>
		public void ambiledit()
		{
			Koneksi.sqlReader.Close();
			Koneksi.bukaDB();
			Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
			Koneksi.sqlCommand.CommandType = CommandType.Text;
			Koneksi.sqlCommand.Parameters.Clear();
			Koneksi.editan = 0;
			Koneksi.sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1";
			Koneksi.sqlCommand.Parameters.AddWithValue("@kodetransaksi", this.txtkodekonsultasi.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			if (Koneksi.sqlReader.HasRows)
			{
				while (Koneksi.sqlReader.Read())
				{
					Koneksi.editan = Conversions.ToInteger(Koneksi.sqlReader["jumlahedit"]);
				}
			}
			Koneksi.sqlReader.Close();
		}

		/// <summary>
		/// Moves the selected row back into the entry fields and removes it from the list. After
		/// changes, Enter in PPN adds it again. Qty, PPN and total are parsed and rewritten as
		/// plain numbers, while price is copied as shown.
		/// </summary>
		private void ListView1_DoubleClick(object sender, EventArgs e)
		{
			Koneksi.kodetindakkan = this.ListView1.SelectedItems[0].SubItems[0].Text;
			this.txtnmbarang.Text = this.ListView1.SelectedItems[0].SubItems[1].Text;
			this.txtqty.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[2].Text));
			this.txtharga.Text = this.ListView1.SelectedItems[0].SubItems[3].Text;
			this.txtppn.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[4].Text));
			this.txttotal.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[5].Text));
			this.ListView1.SelectedItems[0].Remove();
			this.hitungsub();
		}

		/// <summary>
		/// Container disposed in Dispose; InitializeComponent never assigns it, so Dispose's null
		/// check skips it.
		/// </summary>
		private IContainer components;

		/// <summary>
		/// Backing fields for the control properties above. Code goes through the properties so
		/// that event handlers are rewired when a control is replaced.
		/// </summary>
		[AccessedThroughProperty("Panel1")]
		private Panel _Panel1;

		[AccessedThroughProperty("Label1")]
		private Label _Label1;

		[AccessedThroughProperty("Panel3")]
		private Panel _Panel3;

		[AccessedThroughProperty("Button1")]
		private Button _Button1;

		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		[AccessedThroughProperty("Panel2")]
		private Panel _Panel2;

		[AccessedThroughProperty("Label3")]
		private Label _Label3;

		[AccessedThroughProperty("txtketerangan")]
		private TextBox _txtketerangan;

		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[AccessedThroughProperty("LPDOKTER")]
		private LookUpEdit _LPDOKTER;

		[AccessedThroughProperty("Label9")]
		private Label _Label9;

		[AccessedThroughProperty("Label10")]
		private Label _Label10;

		[AccessedThroughProperty("txtkodekonsultasi")]
		private TextBox _txtkodekonsultasi;

		[AccessedThroughProperty("LPPASIEN")]
		private LookUpEdit _LPPASIEN;

		[AccessedThroughProperty("dttanggal")]
		private DateTimePicker _dttanggal;

		[AccessedThroughProperty("Label21")]
		private Label _Label21;

		[AccessedThroughProperty("Panel4")]
		private Panel _Panel4;

		[AccessedThroughProperty("Panel5")]
		private Panel _Panel5;

		[AccessedThroughProperty("ListView1")]
		private ListView _ListView1;

		[AccessedThroughProperty("Label11")]
		private Label _Label11;

		[AccessedThroughProperty("lbltotal")]
		private LabelControl _lbltotal;

		[AccessedThroughProperty("Label17")]
		private Label _Label17;

		[AccessedThroughProperty("lblpajak")]
		private LabelControl _lblpajak;

		[AccessedThroughProperty("Label12")]
		private Label _Label12;

		[AccessedThroughProperty("lblsubtotal")]
		private LabelControl _lblsubtotal;

		[AccessedThroughProperty("Label13")]
		private Label _Label13;

		[AccessedThroughProperty("Label14")]
		private Label _Label14;

		[AccessedThroughProperty("Label16")]
		private Label _Label16;

		[AccessedThroughProperty("Label18")]
		private Label _Label18;

		[AccessedThroughProperty("Label19")]
		private Label _Label19;

		[AccessedThroughProperty("txtbiaya")]
		private TextBox _txtbiaya;

		[AccessedThroughProperty("Label4")]
		private Label _Label4;

		[AccessedThroughProperty("Label15")]
		private Label _Label15;

		[AccessedThroughProperty("txtharga")]
		private TextBox _txtharga;

		[AccessedThroughProperty("Label5")]
		private Label _Label5;

		[AccessedThroughProperty("txttotal")]
		private TextBox _txttotal;

		[AccessedThroughProperty("Label7")]
		private Label _Label7;

		[AccessedThroughProperty("txtnmbarang")]
		private TextBox _txtnmbarang;

		[AccessedThroughProperty("txtqty")]
		private TextBox _txtqty;

		[AccessedThroughProperty("Label6")]
		private Label _Label6;

		[AccessedThroughProperty("LPAKUN")]
		private LookUpEdit _LPAKUN;

		[AccessedThroughProperty("Label8")]
		private Label _Label8;

		[AccessedThroughProperty("txtppn")]
		private TextBox _txtppn;

		private decimal totalbayar;

		public string kodeakun;

		public DateTime tanggal;

		public string supplier;

		public string status;

		/// <summary>
		/// Row buffer for data_record, sized in the constructor; one slot per query column is
		/// overwritten for each row.
		/// </summary>
		private string[] itemcool;

		/// <summary>
		/// Account codes for the entry row. isitabel copies them into list columns 6 and 7, and
		/// bersihdetail clears them to empty strings.
		/// </summary>
		public string KODEAKUNPENDAPATAN;

		public string KODEAKUNPPN;

		private decimal DPP;

		/// <summary>
		/// Company name and address come from Perusahaan.ini and are passed to the receipt
		/// parameters.
		/// </summary>
		private string namaperusahaan;

		private string alamatperusahaan;

		private string telp;

		private string email;

		/// <summary>
		/// Receipt rows loaded by loadstruk and used as the report's data source in cetak_struk.
		/// </summary>
		private DataTable dttable;
	}
}
