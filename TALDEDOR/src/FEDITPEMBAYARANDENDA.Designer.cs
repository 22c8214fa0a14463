using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using TALDEDOR.My;

namespace TALDEDOR
{
  [DesignerGenerated]
  public partial class FEDITPEMBAYARANDENDA : DevExpress.XtraEditors.XtraForm
  {
    private IContainer components;
    [AccessedThroughProperty("Panel1")]
    private Panel _Panel1;
    [AccessedThroughProperty("Panel2")]
    private Panel _Panel2;
    [AccessedThroughProperty("Panel3")]
    private Panel _Panel3;
    [AccessedThroughProperty("txtkode")]
    private TextBox _txtkode;
    [AccessedThroughProperty("Panel4")]
    private Panel _Panel4;
    [AccessedThroughProperty("Label1")]
    private Label _Label1;
    [AccessedThroughProperty("Button2")]
    private Button _Button2;
    [AccessedThroughProperty("Button1")]
    private Button _Button1;
    [AccessedThroughProperty("LookUpEdit2")]
    private DevExpress.XtraEditors.LookUpEdit _LookUpEdit2;
    [AccessedThroughProperty("txttotaldenda")]
    private TextBox _txttotaldenda;
    [AccessedThroughProperty("LookUpEdit1")]
    private DevExpress.XtraEditors.LookUpEdit _LookUpEdit1;
    [AccessedThroughProperty("DateTimePicker1")]
    private DateTimePicker _DateTimePicker1;
    [AccessedThroughProperty("Label9")]
    private Label _Label9;
    [AccessedThroughProperty("Label8")]
    private Label _Label8;
    [AccessedThroughProperty("Label7")]
    private Label _Label7;
    [AccessedThroughProperty("Label6")]
    private Label _Label6;
    [AccessedThroughProperty("Label2")]
    private Label _Label2;
    [AccessedThroughProperty("ListView1")]
    private ListView _ListView1;
    [AccessedThroughProperty("Panel5")]
    private Panel _Panel5;
    [AccessedThroughProperty("txtdenda")]
    private TextBox _txtdenda;
    [AccessedThroughProperty("Txtangsuranke")]
    private TextBox _Txtangsuranke;
    [AccessedThroughProperty("txtkodedenda")]
    private TextBox _txtkodedenda;
    [AccessedThroughProperty("Label5")]
    private Label _Label5;
    [AccessedThroughProperty("Label4")]
    private Label _Label4;
    [AccessedThroughProperty("Label3")]
    private Label _Label3;
    private string[] itemcool;
    private string kodeakunpiutang;

    public FEDITPEMBAYARANDENDA()
    {
      this.Load += new EventHandler(this.FEDITPEMBAYARANDENDA_Load);
      this.itemcool = new string[101];
      this.InitializeComponent();
    }

    [DebuggerNonUserCode]
    protected override void Dispose(bool disposing)
    {
      if (disposing && this.components != null)
        this.components.Dispose();
      base.Dispose(disposing);
    }

    [DebuggerStepThrough]
    private void InitializeComponent()
    {
      this.Panel1 = new Panel();
      this.Label1 = new Label();
      this.Panel2 = new Panel();
      this.Button2 = new Button();
      this.Button1 = new Button();
      this.Panel3 = new Panel();
      this.LookUpEdit2 = new DevExpress.XtraEditors.LookUpEdit();
      this.txttotaldenda = new TextBox();
      this.LookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
      this.DateTimePicker1 = new DateTimePicker();
      this.Label9 = new Label();
      this.Label8 = new Label();
      this.Label7 = new Label();
      this.Label6 = new Label();
      this.Label2 = new Label();
      this.txtkode = new TextBox();
      this.Panel4 = new Panel();
      this.ListView1 = new ListView();
      this.Panel5 = new Panel();
      this.txtdenda = new TextBox();
      this.Txtangsuranke = new TextBox();
      this.txtkodedenda = new TextBox();
      this.Label5 = new Label();
      this.Label4 = new Label();
      this.Label3 = new Label();
      this.Panel1.SuspendLayout();
      this.Panel2.SuspendLayout();
      this.Panel3.SuspendLayout();
      this.LookUpEdit2.Properties.BeginInit();
      this.LookUpEdit1.Properties.BeginInit();
      this.Panel4.SuspendLayout();
      this.Panel5.SuspendLayout();
      this.SuspendLayout();
      this.Panel1.BackColor = Color.CornflowerBlue;
      this.Panel1.Controls.Add((Control) this.Label1);
      this.Panel1.Dock = DockStyle.Top;
      this.Panel1.Location = new Point(0, 0);
      this.Panel1.Name = "Panel1";
      this.Panel1.Size = new Size(1358, 56);
      this.Panel1.TabIndex = 0;
      this.Label1.AutoSize = true;
      this.Label1.Font = new Font("Tahoma", 16.2f, FontStyle.Bold, GraphicsUnit.Point, (byte) 0);
      this.Label1.ForeColor = Color.White;
      this.Label1.Location = new Point(12, 9);
      this.Label1.Name = "Label1";
      this.Label1.Size = new Size(320, 34);
      this.Label1.TabIndex = 3;
      this.Label1.Text = "PEMBAYARAN DENDA";
      this.Panel2.BackColor = Color.CornflowerBlue;
      this.Panel2.Controls.Add((Control) this.Button2);
      this.Panel2.Controls.Add((Control) this.Button1);
      this.Panel2.Dock = DockStyle.Bottom;
      this.Panel2.Location = new Point(0, 665);
      this.Panel2.Name = "Panel2";
      this.Panel2.Size = new Size(1358, 56);
      this.Panel2.TabIndex = 1;
      this.Button2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
      this.Button2.Location = new Point(1234, 6);
      this.Button2.Name = "Button2";
      this.Button2.Size = new Size(112, 38);
      this.Button2.TabIndex = 18;
      this.Button2.Text = "KELUAR";
      this.Button2.UseVisualStyleBackColor = true;
      this.Button1.Location = new Point(20, 6);
      this.Button1.Name = "Button1";
      this.Button1.Size = new Size(112, 38);
      this.Button1.TabIndex = 17;
      this.Button1.Text = "SIMPAN";
      this.Button1.UseVisualStyleBackColor = true;
      this.Panel3.Controls.Add((Control) this.LookUpEdit2);
      this.Panel3.Controls.Add((Control) this.txttotaldenda);
      this.Panel3.Controls.Add((Control) this.LookUpEdit1);
      this.Panel3.Controls.Add((Control) this.DateTimePicker1);
      this.Panel3.Controls.Add((Control) this.Label9);
      this.Panel3.Controls.Add((Control) this.Label8);
      this.Panel3.Controls.Add((Control) this.Label7);
      this.Panel3.Controls.Add((Control) this.Label6);
      this.Panel3.Controls.Add((Control) this.Label2);
      this.Panel3.Controls.Add((Control) this.txtkode);
      this.Panel3.Dock = DockStyle.Left;
      this.Panel3.Location = new Point(0, 56);
      this.Panel3.Name = "Panel3";
      this.Panel3.Size = new Size(354, 609);
      this.Panel3.TabIndex = 2;
      this.LookUpEdit2.Location = new Point(169, 172);
      this.LookUpEdit2.Name = "LookUpEdit2";
      this.LookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]{ new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
      this.LookUpEdit2.Size = new Size(179, 22);
      this.LookUpEdit2.TabIndex = 16;
      this.txttotaldenda.Location = new Point(169, 132);
      this.txttotaldenda.Name = "txttotaldenda";
      this.txttotaldenda.Size = new Size(179, 23);
      this.txttotaldenda.TabIndex = 15;
      this.txttotaldenda.Text = "0";
      this.txttotaldenda.TextAlign = HorizontalAlignment.Right;
      this.LookUpEdit1.Location = new Point(169, 92);
      this.LookUpEdit1.Name = "LookUpEdit1";
      this.LookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[1]{ new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
      this.LookUpEdit1.Size = new Size(179, 22);
      this.LookUpEdit1.TabIndex = 14;
      this.DateTimePicker1.Format = DateTimePickerFormat.Short;
      this.DateTimePicker1.Location = new Point(169, 52);
      this.DateTimePicker1.Name = "DateTimePicker1";
      this.DateTimePicker1.Size = new Size(179, 23);
      this.DateTimePicker1.TabIndex = 13;
      this.Label9.AutoSize = true;
      this.Label9.Location = new Point(12, 55);
      this.Label9.Name = "Label9";
      this.Label9.Size = new Size(56, 17);
      this.Label9.TabIndex = 12;
      this.Label9.Text = "Tanggal";
      this.Label8.AutoSize = true;
      this.Label8.Location = new Point(15, 95);
      this.Label8.Name = "Label8";
      this.Label8.Size = new Size(68, 17);
      this.Label8.TabIndex = 11;
      this.Label8.Text = "Peminjam";
      this.Label7.AutoSize = true;
      this.Label7.Location = new Point(15, 138);
      this.Label7.Name = "Label7";
      this.Label7.Size = new Size(80, 17);
      this.Label7.TabIndex = 10;
      this.Label7.Text = "Total denda";
      this.Label6.AutoSize = true;
      this.Label6.Location = new Point(15, 175);
      this.Label6.Name = "Label6";
      this.Label6.Size = new Size(74, 17);
      this.Label6.TabIndex = 9;
      this.Label6.Text = "Kode Akun";
      this.Label2.AutoSize = true;
      this.Label2.Location = new Point(12, 22);
      this.Label2.Name = "Label2";
      this.Label2.Size = new Size(120, 17);
      this.Label2.TabIndex = 5;
      this.Label2.Text = "Kode Pembayaran";
      this.txtkode.BackColor = Color.FromArgb(byte.MaxValue, byte.MaxValue, 192);
      this.txtkode.Location = new Point(169, 19);
      this.txtkode.Name = "txtkode";
      this.txtkode.Size = new Size(179, 23);
      this.txtkode.TabIndex = 4;
      this.Panel4.Controls.Add((Control) this.ListView1);
      this.Panel4.Controls.Add((Control) this.Panel5);
      this.Panel4.Dock = DockStyle.Fill;
      this.Panel4.Location = new Point(354, 56);
      this.Panel4.Name = "Panel4";
      this.Panel4.Size = new Size(1004, 609);
      this.Panel4.TabIndex = 3;
      this.ListView1.BackColor = Color.Silver;
      this.ListView1.Dock = DockStyle.Fill;
      this.ListView1.FullRowSelect = true;
      this.ListView1.Location = new Point(0, 72);
      this.ListView1.Name = "ListView1";
      this.ListView1.Size = new Size(1004, 537);
      this.ListView1.TabIndex = 1;
      this.ListView1.UseCompatibleStateImageBehavior = false;
      this.Panel5.Controls.Add((Control) this.txtdenda);
      this.Panel5.Controls.Add((Control) this.Txtangsuranke);
      this.Panel5.Controls.Add((Control) this.txtkodedenda);
      this.Panel5.Controls.Add((Control) this.Label5);
      this.Panel5.Controls.Add((Control) this.Label4);
      this.Panel5.Controls.Add((Control) this.Label3);
      this.Panel5.Dock = DockStyle.Top;
      this.Panel5.Location = new Point(0, 0);
      this.Panel5.Name = "Panel5";
      this.Panel5.Size = new Size(1004, 72);
      this.Panel5.TabIndex = 0;
      this.txtdenda.Location = new Point(535, 39);
      this.txtdenda.Name = "txtdenda";
      this.txtdenda.Size = new Size(235, 23);
      this.txtdenda.TabIndex = 23;
      this.txtdenda.Text = "0";
      this.txtdenda.TextAlign = HorizontalAlignment.Right;
      this.Txtangsuranke.Location = new Point(265, 39);
      this.Txtangsuranke.Name = "Txtangsuranke";
      this.Txtangsuranke.Size = new Size(254, 23);
      this.Txtangsuranke.TabIndex = 22;
      this.txtkodedenda.Location = new Point(6, 39);
      this.txtkodedenda.Name = "txtkodedenda";
      this.txtkodedenda.Size = new Size(235, 23);
      this.txtkodedenda.TabIndex = 4;
      this.Label5.AutoSize = true;
      this.Label5.Location = new Point(532, 19);
      this.Label5.Name = "Label5";
      this.Label5.Size = new Size(48, 17);
      this.Label5.TabIndex = 21;
      this.Label5.Text = "Denda";
      this.Label4.AutoSize = true;
      this.Label4.Location = new Point(262, 19);
      this.Label4.Name = "Label4";
      this.Label4.Size = new Size(85, 17);
      this.Label4.TabIndex = 20;
      this.Label4.Text = "Angsuran Ke";
      this.Label3.AutoSize = true;
      this.Label3.Location = new Point(6, 19);
      this.Label3.Name = "Label3";
      this.Label3.Size = new Size(83, 17);
      this.Label3.TabIndex = 19;
      this.Label3.Text = "Kode Denda";
      this.AutoScaleDimensions = new SizeF(7f, 16f);
      this.AutoScaleMode = AutoScaleMode.Font;
      this.ClientSize = new Size(1358, 721);
      this.Controls.Add((Control) this.Panel4);
      this.Controls.Add((Control) this.Panel3);
      this.Controls.Add((Control) this.Panel2);
      this.Controls.Add((Control) this.Panel1);
      this.Name = nameof (FEDITPEMBAYARANDENDA);
      this.StartPosition = FormStartPosition.CenterScreen;
      this.Text = "EDIT PEMBAYARAN DENDA";
      this.Panel1.ResumeLayout(false);
      this.Panel1.PerformLayout();
      this.Panel2.ResumeLayout(false);
      this.Panel3.ResumeLayout(false);
      this.Panel3.PerformLayout();
      this.LookUpEdit2.Properties.EndInit();
      this.LookUpEdit1.Properties.EndInit();
      this.Panel4.ResumeLayout(false);
      this.Panel5.ResumeLayout(false);
      this.Panel5.PerformLayout();
      this.ResumeLayout(false);
    }

    internal virtual Panel Panel1
    {
      get
      {
        return this._Panel1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._Panel1 = value;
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

    internal virtual TextBox txtkode
    {
      get
      {
        return this._txtkode;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._txtkode = value;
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

    internal virtual Button Button2
    {
      get
      {
        return this._Button2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.Button2_Click);
        Button button2 = this._Button2;
        if (button2 != null)
          button2.Click -= eventHandler;
        this._Button2 = value;
        Button button2_1 = this._Button2;
        if (button2_1 == null)
          return;
        button2_1.Click += eventHandler;
      }
    }

    internal virtual Button Button1
    {
      get
      {
        return this._Button1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.Button1_Click);
        Button button1 = this._Button1;
        if (button1 != null)
          button1.Click -= eventHandler;
        this._Button1 = value;
        Button button1_1 = this._Button1;
        if (button1_1 == null)
          return;
        button1_1.Click += eventHandler;
      }
    }

    internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEdit2
    {
      get
      {
        return this._LookUpEdit2;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._LookUpEdit2 = value;
      }
    }

    internal virtual TextBox txttotaldenda
    {
      get
      {
        return this._txttotaldenda;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.txttotaldenda_TextChanged);
        TextBox txttotaldenda = this._txttotaldenda;
        if (txttotaldenda != null)
          txttotaldenda.TextChanged -= eventHandler;
        this._txttotaldenda = value;
        TextBox txttotaldenda1 = this._txttotaldenda;
        if (txttotaldenda1 == null)
          return;
        txttotaldenda1.TextChanged += eventHandler;
      }
    }

    internal virtual DevExpress.XtraEditors.LookUpEdit LookUpEdit1
    {
      get
      {
        return this._LookUpEdit1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.LookUpEdit1_EditValueChanged);
        DevExpress.XtraEditors.LookUpEdit lookUpEdit1 = this._LookUpEdit1;
        if (lookUpEdit1 != null)
          lookUpEdit1.EditValueChanged -= eventHandler;
        this._LookUpEdit1 = value;
        DevExpress.XtraEditors.LookUpEdit lookUpEdit1_1 = this._LookUpEdit1;
        if (lookUpEdit1_1 == null)
          return;
        lookUpEdit1_1.EditValueChanged += eventHandler;
      }
    }

    internal virtual DateTimePicker DateTimePicker1
    {
      get
      {
        return this._DateTimePicker1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler1 = new EventHandler(this.DateTimePicker1_ValueChanged);
        EventHandler eventHandler2 = new EventHandler(this.DateTimePicker1_Leave);
        DateTimePicker dateTimePicker1 = this._DateTimePicker1;
        if (dateTimePicker1 != null)
        {
          dateTimePicker1.ValueChanged -= eventHandler1;
          dateTimePicker1.Leave -= eventHandler2;
        }
        this._DateTimePicker1 = value;
        DateTimePicker dateTimePicker2 = this._DateTimePicker1;
        if (dateTimePicker2 == null)
          return;
        dateTimePicker2.ValueChanged += eventHandler1;
        dateTimePicker2.Leave += eventHandler2;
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

    internal virtual ListView ListView1
    {
      get
      {
        return this._ListView1;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.ListView1_DoubleClick);
        ListView listView1 = this._ListView1;
        if (listView1 != null)
          listView1.DoubleClick -= eventHandler;
        this._ListView1 = value;
        ListView listView1_1 = this._ListView1;
        if (listView1_1 == null)
          return;
        listView1_1.DoubleClick += eventHandler;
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

    internal virtual TextBox txtdenda
    {
      get
      {
        return this._txtdenda;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        EventHandler eventHandler = new EventHandler(this.txtdenda_TextChanged);
        TextBox txtdenda = this._txtdenda;
        if (txtdenda != null)
          txtdenda.TextChanged -= eventHandler;
        this._txtdenda = value;
        TextBox txtdenda1 = this._txtdenda;
        if (txtdenda1 == null)
          return;
        txtdenda1.TextChanged += eventHandler;
      }
    }

    internal virtual TextBox Txtangsuranke
    {
      get
      {
        return this._Txtangsuranke;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._Txtangsuranke = value;
      }
    }

    internal virtual TextBox txtkodedenda
    {
      get
      {
        return this._txtkodedenda;
      }
      [MethodImpl(MethodImplOptions.Synchronized)]
      set
      {
        this._txtkodedenda = value;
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

    public void datarecord()
    {
      try
      {
        Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("select kodedenda, angsuranke, format(tunggakanpokok,0), format(tunggakanbunga,0), format(totaltunggakan,0), format(denda,0) from trdendadetail where kodepeminjam = @kodepeminjam and status = 'KREDIT'", Koneksi.sqlConnection);
        Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", this.LookUpEdit1.GetColumnValue("kodepeminjam").ToString());
        Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
        Koneksi.sqlAdapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.sqlCommand);
        Koneksi.ds = new DataSet();
        Koneksi.sqlReader.Close();
        ((System.Data.Common.DbDataAdapter) Koneksi.sqlAdapter).Fill(Koneksi.ds, "trdendadetail");
        this.ListView1.Items.Clear();
        int num1 = checked (Koneksi.ds.Tables[0].Rows.Count - 1);
        int index1 = 0;
        while (index1 <= num1)
        {
          int num2 = checked (Koneksi.ds.Tables[0].Columns.Count - 1);
          int index2 = 0;
          while (index2 <= num2)
          {
            this.itemcool[index2] = Koneksi.ds.Tables[0].Rows[index1][index2].ToString();
            checked { ++index2; }
          }
          this.ListView1.Items.Add(new ListViewItem(this.itemcool));
          checked { ++index1; }
        }
      }
      catch (Exception ex)
      {
        ProjectData.SetProjectError(ex);
        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
        ProjectData.ClearProjectError();
      }
      int num3 = checked (this.ListView1.Items.Count - 1);
      int index3 = 0;
      while (index3 <= num3)
      {
        this.ListView1.Items[index3].Checked = true;
        checked { ++index3; }
      }
      this.hitungsub();
    }

    public void kodeotomatis()
    {
      string str1 = Strings.Format(DateAndTime.Now, "MM");
      string str2 = Strings.Format(DateAndTime.Now, "yy");
      Koneksi.bukaDB();
      Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
      Koneksi.sqlCommand.CommandType = CommandType.Text;
      Koneksi.sqlCommand.CommandText = "Select * from trpembayarandenda where left(kodepembayarandenda, 8)= @prefix order by right(kodepembayarandenda, 6) asc";
      Koneksi.sqlCommand.Parameters.Clear();
      Koneksi.sqlCommand.Parameters.AddWithValue("@prefix", "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2));
      Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
      if (Koneksi.sqlReader.HasRows)
      {
        while (Koneksi.sqlReader.Read())
          this.txtkode.Text = Conversions.ToString(Koneksi.sqlReader["kodepembayarandenda"]);
        this.txtkode.Text = Conversions.ToString(Conversion.Val(Strings.Right(this.txtkode.Text, 6)) + 1.0);
        if (Strings.Len(this.txtkode.Text) == 1)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + this.txtkode.Text;
        else if (Strings.Len(this.txtkode.Text) == 2)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + this.txtkode.Text;
        else if (Strings.Len(this.txtkode.Text) == 3)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "000" + this.txtkode.Text;
        else if (Strings.Len(this.txtkode.Text) == 4)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "00" + this.txtkode.Text;
        else if (Strings.Len(this.txtkode.Text) == 5)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "0" + this.txtkode.Text;
        else if (Strings.Len(this.txtkode.Text) == 6)
          this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + this.txtkode.Text;
      }
      else
        this.txtkode.Text = "DN" + str2 + str1 + Strings.Right(MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
      Koneksi.sqlReader.Close();
    }

    public void isipeminjam()
    {
      DataTable dataTable = new DataTable();
      try
      {
        Koneksi.bukaDB();
        Koneksi.ds = new DataSet();
        Koneksi.tabel = "Select kodepeminjam, namapeminjam, alamat from mspeminjam";
        using (MySql.Data.MySqlClient.MySqlDataAdapter mySqlDataAdapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
          ((System.Data.Common.DbDataAdapter) mySqlDataAdapter).Fill(dataTable);
      }
      catch (Exception ex)
      {
        ProjectData.SetProjectError(ex);
        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
        ProjectData.ClearProjectError();
      }
      DevExpress.XtraEditors.LookUpEdit lookUpEdit1 = this.LookUpEdit1;
      lookUpEdit1.Properties.DataSource = null;
      lookUpEdit1.Properties.DataSource = dataTable;
      lookUpEdit1.Properties.ValueMember = dataTable.Columns[0].ColumnName;
      lookUpEdit1.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
      lookUpEdit1.Properties.AutoSearchColumnIndex = 1;
      lookUpEdit1.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
      lookUpEdit1.Properties.BestFit();
      Koneksi.sqlReader.Close();
      this.LookUpEdit1.ItemIndex = 0;
    }

    public void isiakun()
    {
      DataTable dataTable = new DataTable();
      try
      {
        Koneksi.bukaDB();
        Koneksi.ds = new DataSet();
        Koneksi.tabel = "Select kodeakun, namaakun from msakun where right(kodeakun,1) <> ' '";
        using (MySql.Data.MySqlClient.MySqlDataAdapter mySqlDataAdapter = new MySql.Data.MySqlClient.MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
          ((System.Data.Common.DbDataAdapter) mySqlDataAdapter).Fill(dataTable);
      }
      catch (Exception ex)
      {
        ProjectData.SetProjectError(ex);
        Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
        ProjectData.ClearProjectError();
      }
      DevExpress.XtraEditors.LookUpEdit lookUpEdit2 = this.LookUpEdit2;
      lookUpEdit2.Properties.DataSource = null;
      lookUpEdit2.Properties.DataSource = dataTable;
      lookUpEdit2.Properties.ValueMember = dataTable.Columns[0].ColumnName;
      lookUpEdit2.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
      lookUpEdit2.Properties.AutoSearchColumnIndex = 1;
      lookUpEdit2.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
      lookUpEdit2.Properties.BestFit();
      Koneksi.sqlReader.Close();
      this.LookUpEdit2.ItemIndex = 0;
    }

    public void isiakunpiutang()
    {
      Koneksi.sqlReader.Close();
      Koneksi.bukaDB();
      Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
      Koneksi.sqlCommand.CommandType = CommandType.Text;
      Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PEMBAYARAN DENDA' and deskripsi = 'KODE AKUN PIUTANG'";
      Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
      if (Koneksi.sqlReader.HasRows)
      {
        while (Koneksi.sqlReader.Read())
          this.kodeakunpiutang = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
      }
      Koneksi.sqlReader.Close();
    }

    public void list_view()
    {
      this.ListView1.View = View.Details;
      this.ListView1.GridLines = true;
      this.ListView1.Columns.Add("Kode Angsuran", 100, HorizontalAlignment.Left);
      this.ListView1.Columns.Add("Angsuran Ke", 100, HorizontalAlignment.Left);
      this.ListView1.Columns.Add("Tunggakan Pokok", 100, HorizontalAlignment.Right);
      this.ListView1.Columns.Add("Tunggakan Bunga", 100, HorizontalAlignment.Right);
      this.ListView1.Columns.Add("Total Tunggakan", 100, HorizontalAlignment.Right);
      this.ListView1.Columns.Add("Denda", 100, HorizontalAlignment.Right);
    }

    private void FEDITPEMBAYARANDENDA_Load(object sender, EventArgs e)
    {
      this.kodeotomatis();
      this.isiakun();
      this.isipeminjam();
      this.list_view();
    }

    private void Button2_Click(object sender, EventArgs e)
    {
      if (Interaction.MsgBox("Apakah anda ingin keluar dari aplikasi?", MsgBoxStyle.YesNo, "EXIT") != MsgBoxResult.Yes)
        return;
      this.Close();
    }

    private void LookUpEdit1_EditValueChanged(object sender, EventArgs e)
    {
      this.datarecord();
    }

    private void Button1_Click(object sender, EventArgs e)
    {
      this.isiakunpiutang();
      Koneksi.sqlReader.Close();
      Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("Select * from trpembayarandenda where kodepembayarandenda = @kodepembayarandenda", Koneksi.sqlConnection);
      Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", this.txtkode.Text);
      Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
      Koneksi.sqlReader.Read();
      if ((Koneksi.sqlReader.HasRows ? 1 : 0) == 0)
      {
        Koneksi.sqlReader.Close();
        try
        {
          Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trpembayarandenda(kodepembayarandenda, tanggal, kodepeminjam, total, kodeakunkas, kodeakunpiutang, tanggaledit) values(@kodepembayarandenda, @tanggal, @kodepeminjam, @total, @kodeakunkas, @kodeakunpiutang, @tanggaledit)", Koneksi.sqlConnection);
          Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", this.txtkode.Text);
          Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(this.DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"));
          Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", this.LookUpEdit1.GetColumnValue("kodepeminjam").ToString());
          Koneksi.sqlCommand.Parameters.AddWithValue("@total", Conversions.ToDecimal(this.txttotaldenda.Text));
          Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunkas", this.LookUpEdit2.GetColumnValue("kodeakun").ToString());
          Koneksi.sqlCommand.Parameters.AddWithValue("@kodeakunpiutang", this.kodeakunpiutang);
          Koneksi.sqlCommand.Parameters.AddWithValue("@tanggaledit", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
          Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
          Koneksi.sqlReader.Read();
        }
        catch (Exception ex)
        {
          ProjectData.SetProjectError(ex);
          Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
          ProjectData.ClearProjectError();
          return;
        }
        Koneksi.sqlReader.Close();
        try
        {
          Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("delete from trpembayarandendadetail where kodepembayarandenda = @kodepembayarandenda", Koneksi.sqlConnection);
          Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", this.txtkode.Text);
          Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
          Koneksi.sqlReader.Read();
        }
        catch (Exception ex)
        {
          ProjectData.SetProjectError(ex);
          Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
          ProjectData.ClearProjectError();
        }
        Koneksi.sqlReader.Close();
        int num1 = checked (this.ListView1.Items.Count - 1);
        bool[] gagal = new bool[this.ListView1.Items.Count];
        int index1 = 0;
        while (index1 <= num1)
        {
          try
          {
            Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("insert into trpembayarandendadetail(kodepembayarandenda, kodedenda,angsuranke, denda) values (@kodepembayarandenda, @kodedenda, @angsuranke, @denda)", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", this.txtkode.Text);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodedenda", this.ListView1.Items[index1].SubItems[0].Text);
            Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", this.ListView1.Items[index1].SubItems[1].Text);
            Koneksi.sqlCommand.Parameters.AddWithValue("@denda", Conversions.ToDecimal(this.ListView1.Items[index1].SubItems[5].Text));
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
          }
          catch (Exception ex)
          {
            ProjectData.SetProjectError(ex);
            gagal[index1] = true;
            Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
          }
          Koneksi.sqlReader.Close();
          checked { ++index1; }
        }
        Koneksi.sqlReader.Close();
        int num3 = checked (this.ListView1.Items.Count - 1);
        int index2 = 0;
        while (index2 <= num3)
        {
          if (!gagal[index2])
          try
          {
            Koneksi.sqlCommand = new MySql.Data.MySqlClient.MySqlCommand("update trdendadetail set status = 'LUNAS' where kodedenda = @kodedenda and angsuranke = @angsuranke and kodepeminjam = @kodepeminjam", Koneksi.sqlConnection);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodedenda", this.ListView1.Items[index2].SubItems[0].Text);
            Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", this.ListView1.Items[index2].SubItems[1].Text);
            Koneksi.sqlCommand.Parameters.AddWithValue("@kodepeminjam", this.LookUpEdit1.GetColumnValue("kodepeminjam").ToString());
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            Koneksi.sqlReader.Read();
          }
          catch (Exception ex)
          {
            ProjectData.SetProjectError(ex);
            Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly);
            ProjectData.ClearProjectError();
          }
          Koneksi.sqlReader.Close();
          checked { ++index2; }
        }
        Koneksi.sqlReader.Close();
      }
      else
        Interaction.MsgBox("Data tidak bisa diedit, mohon request bagian teknis!", MsgBoxStyle.Critical);
      this.Close();
      MyProject.Forms.FLISTPEMBAYARANDENDA.data_record();
    }

    private void ListView1_DoubleClick(object sender, EventArgs e)
    {
      this.txtkodedenda.Text = this.ListView1.SelectedItems[0].SubItems[0].Text;
      this.Txtangsuranke.Text = this.ListView1.SelectedItems[0].SubItems[1].Text;
      this.txtdenda.Text = Conversions.ToString(Conversions.ToDecimal(this.ListView1.SelectedItems[0].SubItems[5].Text));
      this.ListView1.SelectedItems[0].Remove();
      this.hitungsub();
    }

    private void DateTimePicker1_ValueChanged(object sender, EventArgs e)
    {
    }
  }
}
