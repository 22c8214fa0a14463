using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
	[DesignerGenerated]
	public partial class FLISTEDITJENISSIMPANAN : DevExpress.XtraEditors.XtraForm
	{
		private IContainer components;

		[AccessedThroughProperty("btnkeluar")]
		private Button _btnkeluar;

		[AccessedThroughProperty("btnsimpan")]
		private Button _btnsimpan;

		[AccessedThroughProperty("txtnamasupplier")]
		private DevExpress.XtraEditors.TextEdit _txtnamasupplier;

		[AccessedThroughProperty("txtkodesupplier")]
		private DevExpress.XtraEditors.TextEdit _txtkodesupplier;

		[AccessedThroughProperty("Label8")]
		private Label _Label8;

		[AccessedThroughProperty("Label7")]
		private Label _Label7;

		[AccessedThroughProperty("Label1")]
		private Label _Label1;

		[AccessedThroughProperty("Label4")]
		private Label _Label4;

		[AccessedThroughProperty("Label3")]
		private Label _Label3;

		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[AccessedThroughProperty("TextBox1")]
		private TextBox _TextBox1;

		[AccessedThroughProperty("CheckBox1")]
		private CheckBox _CheckBox1;

		[AccessedThroughProperty("Label5")]
		private Label _Label5;

		[AccessedThroughProperty("Label6")]
		private Label _Label6;

		[AccessedThroughProperty("Label9")]
		private Label _Label9;

		[AccessedThroughProperty("TextBox2")]
		private TextBox _TextBox2;

		[AccessedThroughProperty("Label10")]
		private Label _Label10;

		[AccessedThroughProperty("lookupakun")]
		private DevExpress.XtraEditors.LookUpEdit _lookupakun;

		[AccessedThroughProperty("Label11")]
		private Label _Label11;

		[AccessedThroughProperty("Label12")]
		private Label _Label12;

		public FLISTEDITJENISSIMPANAN()
		{
			base.Load += this.FLISTEDITJENISSIMPANAN_Load;
			this.InitializeComponent();
		}

		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			this.btnkeluar = new Button();
			this.btnsimpan = new Button();
			this.txtnamasupplier = new DevExpress.XtraEditors.TextEdit();
			this.txtkodesupplier = new DevExpress.XtraEditors.TextEdit();
			this.Label8 = new Label();
			this.Label7 = new Label();
			this.Label1 = new Label();
			this.Label4 = new Label();
			this.Label3 = new Label();
			this.Label2 = new Label();
			this.TextBox1 = new TextBox();
			this.CheckBox1 = new CheckBox();
			this.Label5 = new Label();
			this.Label6 = new Label();
			this.Label9 = new Label();
			this.TextBox2 = new TextBox();
			this.Label10 = new Label();
			this.lookupakun = new DevExpress.XtraEditors.LookUpEdit();
			this.Label11 = new Label();
			this.Label12 = new Label();
			((ISupportInitialize)this.txtnamasupplier.Properties).BeginInit();
			((ISupportInitialize)this.txtkodesupplier.Properties).BeginInit();
			((ISupportInitialize)this.lookupakun.Properties).BeginInit();
			base.SuspendLayout();
			this.btnkeluar.Location = new Point(300, 332);
			this.btnkeluar.Margin = new Padding(2);
			this.btnkeluar.Name = "btnkeluar";
			this.btnkeluar.Size = new Size(89, 35);
			this.btnkeluar.TabIndex = 58;
			this.btnkeluar.Text = "Keluar";
			this.btnkeluar.UseVisualStyleBackColor = true;
			this.btnsimpan.Location = new Point(47, 332);
			this.btnsimpan.Margin = new Padding(2);
			this.btnsimpan.Name = "btnsimpan";
			this.btnsimpan.Size = new Size(89, 35);
			this.btnsimpan.TabIndex = 57;
			this.btnsimpan.Text = "Simpan";
			this.btnsimpan.UseVisualStyleBackColor = true;
			this.txtnamasupplier.Location = new Point(169, 81);
			this.txtnamasupplier.Margin = new Padding(2);
			this.txtnamasupplier.Name = "txtnamasupplier";
			this.txtnamasupplier.Size = new Size(220, 22);
			this.txtnamasupplier.TabIndex = 54;
			this.txtkodesupplier.Enabled = false;
			this.txtkodesupplier.Location = new Point(169, 36);
			this.txtkodesupplier.Margin = new Padding(2);
			this.txtkodesupplier.Name = "txtkodesupplier";
			this.txtkodesupplier.Properties.Appearance.BackColor = SystemColors.ActiveCaption;
			this.txtkodesupplier.Properties.Appearance.ForeColor = Color.White;
			this.txtkodesupplier.Properties.Appearance.Options.UseBackColor = true;
			this.txtkodesupplier.Properties.Appearance.Options.UseForeColor = true;
			this.txtkodesupplier.Size = new Size(220, 22);
			this.txtkodesupplier.TabIndex = 53;
			this.Label8.AutoSize = true;
			this.Label8.Location = new Point(150, 127);
			this.Label8.Margin = new Padding(2, 0, 2, 0);
			this.Label8.Name = "Label8";
			this.Label8.Size = new Size(18, 17);
			this.Label8.TabIndex = 51;
			this.Label8.Text = "::";
			this.Label7.AutoSize = true;
			this.Label7.Location = new Point(150, 83);
			this.Label7.Margin = new Padding(2, 0, 2, 0);
			this.Label7.Name = "Label7";
			this.Label7.Size = new Size(18, 17);
			this.Label7.TabIndex = 50;
			this.Label7.Text = "::";
			this.Label1.AutoSize = true;
			this.Label1.Location = new Point(150, 39);
			this.Label1.Margin = new Padding(2, 0, 2, 0);
			this.Label1.Name = "Label1";
			this.Label1.Size = new Size(18, 17);
			this.Label1.TabIndex = 49;
			this.Label1.Text = "::";
			this.Label4.AutoSize = true;
			this.Label4.Location = new Point(39, 127);
			this.Label4.Margin = new Padding(2, 0, 2, 0);
			this.Label4.Name = "Label4";
			this.Label4.Size = new Size(115, 17);
			this.Label4.TabIndex = 47;
			this.Label4.Text = "Minimal Simpanan";
			this.Label3.AutoSize = true;
			this.Label3.Location = new Point(50, 83);
			this.Label3.Margin = new Padding(2, 0, 2, 0);
			this.Label3.Name = "Label3";
			this.Label3.Size = new Size(101, 17);
			this.Label3.TabIndex = 46;
			this.Label3.Text = "Jenis Simpanan";
			this.Label2.AutoSize = true;
			this.Label2.Location = new Point(50, 39);
			this.Label2.Margin = new Padding(2, 0, 2, 0);
			this.Label2.Name = "Label2";
			this.Label2.Size = new Size(103, 17);
			this.Label2.TabIndex = 45;
			this.Label2.Text = "Kode Simpanan";
			this.TextBox1.Location = new Point(169, 125);
			this.TextBox1.Margin = new Padding(2, 3, 2, 3);
			this.TextBox1.Name = "TextBox1";
			this.TextBox1.Size = new Size(221, 23);
			this.TextBox1.TabIndex = 59;
			this.TextBox1.Text = "0";
			this.TextBox1.TextAlign = HorizontalAlignment.Right;
			this.CheckBox1.AutoSize = true;
			this.CheckBox1.Location = new Point(169, 10);
			this.CheckBox1.Margin = new Padding(2, 3, 2, 3);
			this.CheckBox1.Name = "CheckBox1";
			this.CheckBox1.Size = new Size(63, 21);
			this.CheckBox1.TabIndex = 60;
			this.CheckBox1.Text = "Kunci";
			this.CheckBox1.UseVisualStyleBackColor = true;
			this.Label5.AutoSize = true;
			this.Label5.Location = new Point(39, 285);
			this.Label5.Margin = new Padding(2, 0, 2, 0);
			this.Label5.Name = "Label5";
			this.Label5.Size = new Size(311, 17);
			this.Label5.TabIndex = 61;
			this.Label5.Text = "*) Jenis Simpanan Yang dikunci tidak dapat ditarik";
			this.Label6.AutoSize = true;
			this.Label6.Location = new Point(150, 168);
			this.Label6.Margin = new Padding(2, 0, 2, 0);
			this.Label6.Name = "Label6";
			this.Label6.Size = new Size(18, 17);
			this.Label6.TabIndex = 63;
			this.Label6.Text = "::";
			this.Label9.AutoSize = true;
			this.Label9.Location = new Point(44, 168);
			this.Label9.Margin = new Padding(2, 0, 2, 0);
			this.Label9.Name = "Label9";
			this.Label9.Size = new Size(113, 17);
			this.Label9.TabIndex = 62;
			this.Label9.Text = "Suku Bunga / Bln";
			this.TextBox2.Location = new Point(169, 166);
			this.TextBox2.Margin = new Padding(2, 3, 2, 3);
			this.TextBox2.MaxLength = 5;
			this.TextBox2.Name = "TextBox2";
			this.TextBox2.Size = new Size(74, 23);
			this.TextBox2.TabIndex = 64;
			this.TextBox2.Text = "0";
			this.TextBox2.TextAlign = HorizontalAlignment.Right;
			this.Label10.AutoSize = true;
			this.Label10.Location = new Point(246, 168);
			this.Label10.Margin = new Padding(2, 0, 2, 0);
			this.Label10.Name = "Label10";
			this.Label10.Size = new Size(22, 17);
			this.Label10.TabIndex = 65;
			this.Label10.Text = "%";
			this.lookupakun.Location = new Point(169, 207);
			this.lookupakun.Margin = new Padding(2, 3, 2, 3);
			this.lookupakun.Name = "lookupakun";
			this.lookupakun.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[]
			{
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
			});
			this.lookupakun.Size = new Size(220, 22);
			this.lookupakun.TabIndex = 66;
			this.Label11.AutoSize = true;
			this.Label11.Location = new Point(150, 210);
			this.Label11.Margin = new Padding(2, 0, 2, 0);
			this.Label11.Name = "Label11";
			this.Label11.Size = new Size(18, 17);
			this.Label11.TabIndex = 68;
			this.Label11.Text = "::";
			this.Label12.AutoSize = true;
			this.Label12.Location = new Point(20, 213);
			this.Label12.Margin = new Padding(2, 0, 2, 0);
			this.Label12.Name = "Label12";
			this.Label12.Size = new Size(140, 17);
			this.Label12.TabIndex = 67;
			this.Label12.Text = "Simpan Dengan Akun";
			base.AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new Size(450, 385);
			base.Controls.Add(this.Label11);
			base.Controls.Add(this.Label12);
			base.Controls.Add(this.lookupakun);
			base.Controls.Add(this.Label10);
			base.Controls.Add(this.TextBox2);
			base.Controls.Add(this.Label6);
			base.Controls.Add(this.Label9);
			base.Controls.Add(this.Label5);
			base.Controls.Add(this.CheckBox1);
			base.Controls.Add(this.TextBox1);
			base.Controls.Add(this.btnkeluar);
			base.Controls.Add(this.btnsimpan);
			base.Controls.Add(this.txtnamasupplier);
			base.Controls.Add(this.txtkodesupplier);
			base.Controls.Add(this.Label8);
			base.Controls.Add(this.Label7);
			base.Controls.Add(this.Label1);
			base.Controls.Add(this.Label4);
			base.Controls.Add(this.Label3);
			base.Controls.Add(this.Label2);
			base.Margin = new Padding(2, 3, 2, 3);
			base.Name = "FLISTEDITJENISSIMPANAN";
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "EDIT JENIS SIMPANAN";
			((ISupportInitialize)this.txtnamasupplier.Properties).EndInit();
			((ISupportInitialize)this.txtkodesupplier.Properties).EndInit();
			((ISupportInitialize)this.lookupakun.Properties).EndInit();
			base.ResumeLayout(false);
			base.PerformLayout();
		}

		internal virtual Button btnkeluar
		{
			[DebuggerNonUserCode]
			get
			{
				return this._btnkeluar;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.btnkeluar_Click);
				Button btnkeluar = this._btnkeluar;
				if (btnkeluar != null)
				{
					btnkeluar.Click -= value2;
				}
				this._btnkeluar = value;
				btnkeluar = this._btnkeluar;
				if (btnkeluar != null)
				{
					btnkeluar.Click += value2;
				}
			}
		}

		internal virtual Button btnsimpan
		{
			[DebuggerNonUserCode]
			get
			{
				return this._btnsimpan;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.btnsimpan_Click);
				Button btnsimpan = this._btnsimpan;
				if (btnsimpan != null)
				{
					btnsimpan.Click -= value2;
				}
				this._btnsimpan = value;
				btnsimpan = this._btnsimpan;
				if (btnsimpan != null)
				{
					btnsimpan.Click += value2;
				}
			}
		}

		internal virtual DevExpress.XtraEditors.TextEdit txtnamasupplier
		{
			[DebuggerNonUserCode]
			get
			{
				return this._txtnamasupplier;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtnamasupplier = value;
			}
		}

		internal virtual DevExpress.XtraEditors.TextEdit txtkodesupplier
		{
			[DebuggerNonUserCode]
			get
			{
				return this._txtkodesupplier;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtkodesupplier = value;
			}
		}

		internal virtual Label Label8
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label8;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label8 = value;
			}
		}

		internal virtual Label Label7
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label7;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label7 = value;
			}
		}

		internal virtual Label Label1
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label1 = value;
			}
		}

		internal virtual Label Label4
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label4;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label4 = value;
			}
		}

		internal virtual Label Label3
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label3;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label3 = value;
			}
		}

		internal virtual Label Label2
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label2;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label2 = value;
			}
		}

		internal virtual TextBox TextBox1
		{
			[DebuggerNonUserCode]
			get
			{
				return this._TextBox1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.TextBox1_TextChanged);
				TextBox textBox = this._TextBox1;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._TextBox1 = value;
				textBox = this._TextBox1;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual CheckBox CheckBox1
		{
			[DebuggerNonUserCode]
			get
			{
				return this._CheckBox1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._CheckBox1 = value;
			}
		}

		internal virtual Label Label5
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label5;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label5 = value;
			}
		}

		internal virtual Label Label6
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label6;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label6 = value;
			}
		}

		internal virtual Label Label9
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label9;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label9 = value;
			}
		}

		internal virtual TextBox TextBox2
		{
			[DebuggerNonUserCode]
			get
			{
				return this._TextBox2;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TextBox2 = value;
			}
		}

		internal virtual Label Label10
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label10;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label10 = value;
			}
		}

		internal virtual DevExpress.XtraEditors.LookUpEdit lookupakun
		{
			[DebuggerNonUserCode]
			get
			{
				return this._lookupakun;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lookupakun = value;
			}
		}

		internal virtual Label Label11
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label11;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label11 = value;
			}
		}

		internal virtual Label Label12
		{
			[DebuggerNonUserCode]
			get
			{
				return this._Label12;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label12 = value;
			}
		}
	}
}
