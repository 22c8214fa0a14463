/*
 * Builds the penalty form's layout: a title panel at the top, a save-and-exit button panel at the
 * bottom, a left panel with the code, date and total fields, and the grid filling the rest. Each
 * control sits behind a property over a private backing field. The setters for Button1, Button2,
 * TextBox2 and DateTimePicker1 detach their handlers from the old control and attach them to the
 * new one, so the assignments in InitializeComponent are what wire the events. Dispose releases
 * the component container along with the form.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TALDEDOR
{
	public partial class FPERHITUNGANDENDA
	{
		//Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			// Components are released only on an explicit dispose; the base class still handles
			// its own cleanup either way.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		//Required by the Windows Form Designer
		private IContainer components;

		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
            Panel1 = new Panel();
            Label1 = new Label();
            Panel2 = new Panel();
            Button2 = new Button();
            Button1 = new Button();
            Panel3 = new Panel();
            TextBox2 = new TextBox();
            DateTimePicker1 = new DateTimePicker();
            txtkode = new TextBox();
            Label10 = new Label();
            Label9 = new Label();
            Label7 = new Label();
            Label4 = new Label();
            Label3 = new Label();
            Label2 = new Label();
            Panel4 = new Panel();
            txtdenda = new DevExpress.XtraGrid.GridControl();
            GridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            Panel1.SuspendLayout();
            Panel2.SuspendLayout();
            Panel3.SuspendLayout();
            Panel4.SuspendLayout();
            ((ISupportInitialize)txtdenda).BeginInit();
            ((ISupportInitialize)GridView1).BeginInit();
            SuspendLayout();

            // Panel1
            Panel1.BackColor = Color.CornflowerBlue;
            Panel1.Controls.Add(Label1);
            Panel1.Dock = DockStyle.Top;
            Panel1.Location = new Point(0, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new Size(1358, 63);
            Panel1.TabIndex = 0;

            // Label1
            Label1.AutoSize = true;
            Label1.Font = new Font("Tahoma", 16.2f, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label1.ForeColor = Color.White;
            Label1.Location = new Point(12, 9);
            Label1.Name = "Label1";
            Label1.Size = new Size(474, 34);
            Label1.TabIndex = 2;
            Label1.Text = "DENDA KETERLAMBATAN BAYAR";

            // Panel2
            Panel2.BackColor = Color.CornflowerBlue;
            Panel2.Controls.Add(Button2);
            Panel2.Controls.Add(Button1);
            Panel2.Dock = DockStyle.Bottom;
            Panel2.Location = new Point(0, 658);
            Panel2.Name = "Panel2";
            Panel2.Size = new Size(1358, 63);
            Panel2.TabIndex = 1;

            // Button2
            Button2.Location = new Point(1214, 6);
            Button2.Name = "Button2";
            Button2.Size = new Size(119, 45);
            Button2.TabIndex = 5;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;

            // Button1
            Button1.Location = new Point(18, 6);
            Button1.Name = "Button1";
            Button1.Size = new Size(119, 45);
            Button1.TabIndex = 4;
            Button1.Text = "SIMPAN";
            Button1.UseVisualStyleBackColor = true;

            // Panel3
            Panel3.Controls.Add(TextBox2);
            Panel3.Controls.Add(DateTimePicker1);
            Panel3.Controls.Add(txtkode);
            Panel3.Controls.Add(Label10);
            Panel3.Controls.Add(Label9);
            Panel3.Controls.Add(Label7);
            Panel3.Controls.Add(Label4);
            Panel3.Controls.Add(Label3);
            Panel3.Controls.Add(Label2);
            Panel3.Dock = DockStyle.Left;
            Panel3.Location = new Point(0, 63);
            Panel3.Name = "Panel3";
            Panel3.Size = new Size(351, 595);
            Panel3.TabIndex = 2;

            // TextBox2
            TextBox2.Location = new Point(144, 112);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new Size(193, 23);
            TextBox2.TabIndex = 12;
            TextBox2.Text = "0";
            TextBox2.TextAlign = HorizontalAlignment.Right;

            // DateTimePicker1
            DateTimePicker1.Format = DateTimePickerFormat.Short;
            DateTimePicker1.Location = new Point(144, 61);
            DateTimePicker1.Name = "DateTimePicker1";
            DateTimePicker1.Size = new Size(193, 23);
            DateTimePicker1.TabIndex = 11;

            // txtkode
            txtkode.Location = new Point(144, 17);
            txtkode.Name = "txtkode";
            txtkode.Size = new Size(193, 23);
            txtkode.TabIndex = 10;

            // Label10
            Label10.AutoSize = true;
            Label10.Location = new Point(119, 66);
            Label10.Name = "Label10";
            Label10.Size = new Size(18, 17);
            Label10.TabIndex = 8;
            Label10.Text = "::";

            // Label9
            Label9.AutoSize = true;
            Label9.Location = new Point(119, 115);
            Label9.Name = "Label9";
            Label9.Size = new Size(18, 17);
            Label9.TabIndex = 7;
            Label9.Text = "::";

            // Label7
            Label7.AutoSize = true;
            Label7.Location = new Point(120, 20);
            Label7.Name = "Label7";
            Label7.Size = new Size(18, 17);
            Label7.TabIndex = 5;
            Label7.Text = "::";

            // Label4
            Label4.AutoSize = true;
            Label4.Location = new Point(18, 115);
            Label4.Name = "Label4";
            Label4.Size = new Size(82, 17);
            Label4.TabIndex = 2;
            Label4.Text = "Total Denda";

            // Label3
            Label3.AutoSize = true;
            Label3.Location = new Point(18, 66);
            Label3.Name = "Label3";
            Label3.Size = new Size(56, 17);
            Label3.TabIndex = 1;
            Label3.Text = "Tanggal";

            // Label2
            Label2.AutoSize = true;
            Label2.Location = new Point(18, 20);
            Label2.Name = "Label2";
            Label2.Size = new Size(83, 17);
            Label2.TabIndex = 0;
            Label2.Text = "Kode Denda";

            // Panel4
            Panel4.Controls.Add(txtdenda);
            Panel4.Dock = DockStyle.Fill;
            Panel4.Location = new Point(351, 63);
            Panel4.Name = "Panel4";
            Panel4.Size = new Size(1007, 595);
            Panel4.TabIndex = 3;

            // txtdenda
            txtdenda.Dock = DockStyle.Fill;
            txtdenda.Location = new Point(0, 0);
            txtdenda.MainView = GridView1;
            txtdenda.Name = "txtdenda";
            txtdenda.Size = new Size(1007, 595);
            txtdenda.TabIndex = 1;
            txtdenda.UseEmbeddedNavigator = true;
            txtdenda.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });

            // GridView1
            GridView1.GridControl = txtdenda;
            GridView1.Name = "GridView1";
            GridView1.OptionsCustomization.AllowGroup = false;
            GridView1.OptionsView.ShowGroupPanel = false;

            // FPERHITUNGANDENDA
            AutoScaleDimensions = new SizeF(7.0f, 16.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1358, 721);
            Controls.Add(Panel4);
            Controls.Add(Panel3);
            Controls.Add(Panel2);
            Controls.Add(Panel1);
            Name = "FPERHITUNGANDENDA";
            this.Text = "PERHITUNGAN DENDA";
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            Panel2.ResumeLayout(false);
            Panel3.ResumeLayout(false);
            Panel3.PerformLayout();
            Panel4.ResumeLayout(false);
            ((ISupportInitialize)txtdenda).EndInit();
            ((ISupportInitialize)GridView1).EndInit();
            ResumeLayout(false);
        }

        #region Properties

        /// <summary>
        /// Plain wrapper over its backing field; the Synchronized attribute locks the form instance
        /// while the setter runs.
        /// </summary>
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
		internal virtual Panel Panel3
		{
			get
			{
				return _Panel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel3 = value;
			}
		}
		internal virtual Panel Panel4
		{
			get
			{
				return _Panel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel4 = value;
			}
		}
		internal virtual Label Label1
		{
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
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
		/// <summary>
		/// txtdenda is the GridControl that datarecord binds to; GridView1 is its main view and
		/// holds the columns and summaries.
		/// </summary>
		internal virtual DevExpress.XtraGrid.GridControl txtdenda
		{
			get
			{
				return _txtdenda;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtdenda = value;
			}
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
		internal virtual Button Button2
		{
			get
			{
				return _Button2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The exit handler is removed from the old button before the new one is stored and
				// hooked, so reassigning Button2 never leaves Button2_Click attached twice; null
				// on either side is skipped.
				EventHandler val = Button2_Click;
				var obj = _Button2;
				if (obj != null)
				{
					obj.Click -= val;
				}

				_Button2 = value;
				obj = _Button2;
				if (obj != null)
				{
					obj.Click += val;
				}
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
				// Same pattern for the save button, keeping exactly one Button1_Click subscription
				// on the current Button1.
				EventHandler val = Button1_Click;
				var obj = _Button1;
				if (obj != null)
				{
					obj.Click -= val;
				}

				_Button1 = value;
				obj = _Button1;
				if (obj != null)
				{
					obj.Click += val;
				}
			}
		}

		internal virtual TextBox TextBox2
		{
			get
			{
				return _TextBox2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// TextBox2 holds the total set by hitung, so each such assignment raises
				// TextChanged and calls TextBox2_TextChanged.
				EventHandler val = TextBox2_TextChanged;
				var obj = _TextBox2;
				if (obj != null)
				{
					obj.TextChanged -= val;
				}

				_TextBox2 = value;
				obj = _TextBox2;
				if (obj != null)
				{
					obj.TextChanged += val;
				}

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
				// Both handlers move together: ValueChanged reloads the grid through
				// DateTimePicker1_ValueChanged, and Leave calls DateTimePicker1_Leave.
				EventHandler val = DateTimePicker1_ValueChanged;
				EventHandler val2 = DateTimePicker1_Leave;
				var obj = _DateTimePicker1;
				if (obj != null)
				{
					obj.ValueChanged -= val;
					obj.Leave -= val2;
				}

				_DateTimePicker1 = value;
				obj = _DateTimePicker1;
				if (obj != null)
				{
					obj.ValueChanged += val;
					obj.Leave += val2;
				}

			}
		}

		/// <summary>
		/// txtkode holds the code built by kodeotomatis, which Button1_Click uses as the key for
		/// the header and detail rows.
		/// </summary>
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
		#endregion

		#region Variables

		/// <summary>
		/// Backing fields for the properties above; InitializeComponent assigns through the
		/// properties, so the event-wiring setters run.
		/// </summary>
		private Panel _Panel1;
		private Panel _Panel2;
		private Panel _Panel3;
		private Panel _Panel4;
		private Label _Label1;
		private Label _Label4;
		private Label _Label3;
		private Label _Label2;
		private DevExpress.XtraGrid.GridControl _txtdenda;
		private DevExpress.XtraGrid.Views.Grid.GridView _GridView1;
		private Button _Button2;
		private Button _Button1;
		private TextBox _TextBox2;
		private DateTimePicker _DateTimePicker1;
		private TextBox _txtkode;
		private Label _Label10;
		private Label _Label9;
		private Label _Label7;
		#endregion
	}
}
