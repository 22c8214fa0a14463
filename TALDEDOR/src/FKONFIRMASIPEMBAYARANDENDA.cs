/*
 * Shows the detail rows of the fine payment focused in the FLISTPEMBAYARANDENDA grid and, on
 * confirmation, reverses that payment. Load builds the list columns and fills them from
 * trpembayarandendadetail. The Ya button sets each listed installment in trdendadetail back to
 * 'KREDIT', deletes the payment header and then its detail rows, closes the form and reloads the
 * list form. All database work shares the command, reader, adapter and dataset fields on Koneksi,
 * so each reader is closed before the next command runs on the same connection.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    [DesignerGenerated]
    public class FKONFIRMASIPEMBAYARANDENDA : DevExpress.XtraEditors.XtraForm
    {
        private System.ComponentModel.IContainer components;
        private Button _Button2;
        private Button _Button1;
        private Label _Label1;
        private ListView _ListView1;
        /// <summary>
        /// Reused row buffer for data_record; with the four selected columns, only slots 0 to 3 are
        /// written for each row.
        /// </summary>
        private string[] itemcool;

        /// <summary>
        /// Load is hooked here, so the list is built and filled when the form is first shown, not
        /// while it is constructed.
        /// </summary>
        public FKONFIRMASIPEMBAYARANDENDA()
        {
            Load += FKONFIRMASIPEMBAYARANDENDA_Load;
            itemcool = new string[101];
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            Button2 = new Button();
            Button1 = new Button();
            Label1 = new Label();
            ListView1 = new ListView();
            SuspendLayout();
            // 
            // Button2
            // 
            Button2.Location = new System.Drawing.Point(336, 219);
            Button2.Margin = new Padding(2, 3, 2, 3);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(109, 28);
            Button2.TabIndex = 19;
            Button2.Text = "Tidak";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Location = new System.Drawing.Point(20, 219);
            Button1.Margin = new Padding(2, 3, 2, 3);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(109, 28);
            Button1.TabIndex = 18;
            Button1.Text = "Ya";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(16, 6);
            Label1.Margin = new Padding(2, 0, 2, 0);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(352, 17);
            Label1.TabIndex = 17;
            Label1.Text = "Menghapus pembayaran ini akan berdampak pada nota;";
            // 
            // ListView1
            // 
            ListView1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            ListView1.Location = new System.Drawing.Point(20, 25);
            ListView1.Margin = new Padding(2, 3, 2, 3);
            ListView1.Name = "ListView1";
            ListView1.Size = new System.Drawing.Size(447, 175);
            ListView1.TabIndex = 16;
            ListView1.UseCompatibleStateImageBehavior = false;
            // 
            // FKONFIRMASIPEMBAYARANDENDA
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(7f, 16f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(482, 253);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Controls.Add(Label1);
            Controls.Add(ListView1);
            Name = "FKONFIRMASIPEMBAYARANDENDA";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "KONFIRMASI PEMBAYARAN DENDA";
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// The setter moves Button2_Click from the old button to the new one, so the assignment in
        /// InitializeComponent is what wires the Click handler.
        /// </summary>
        internal virtual Button Button2
        {
            get => _Button2;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler evt = Button2_Click;
                if (_Button2 != null)
                {
                    _Button2.Click -= evt;
                }
                _Button2 = value;
                if (_Button2 != null)
                {
                    _Button2.Click += evt;
                }
            }
        }

        internal virtual Button Button1
        {
            get => _Button1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler evt = Button1_Click;
                if (_Button1 != null)
                {
                    _Button1.Click -= evt;
                }
                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += evt;
                }
            }
        }

        internal virtual Label Label1
        {
            get => _Label1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set => _Label1 = value;
        }

        internal virtual ListView ListView1
        {
            get => _ListView1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set => _ListView1 = value;
        }

        /// <summary>
        /// Fills ListView1 with one item per detail row of the focused payment, in the column order
        /// Button1_Click reads back: payment code, fine code, installment number, amount. Any
        /// exception, including one from a missing focused row, is shown in a message box.
        /// </summary>
        public void data_record()
        {
            try
            {
                // MySQL FORMAT(denda,0) rounds the amount to whole units and returns text with
                // thousands separators, for example 15000.6 becomes 15,001, so the last column is
                // display text only.
                Koneksi.sqlCommand = new MySqlCommand("select kodepembayarandenda, kodedenda, angsuranke, format(denda,0) from trpembayarandendadetail where kodepembayarandenda = @kodepembayarandenda", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", ((DevExpress.XtraGrid.Views.Base.ColumnView)My.MyProject.Forms.FLISTPEMBAYARANDENDA.GridView1).GetFocusedDataRow()["kodepembayarandenda"].ToString());
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlAdapter = new MySqlDataAdapter(Koneksi.sqlCommand);
                Koneksi.ds = new System.Data.DataSet();
                // The reader must be closed before Fill, because the adapter runs the same command
                // on the shared connection and cannot do so while a reader is still open on it.
                Koneksi.sqlReader.Close();
                Koneksi.sqlAdapter.Fill(Koneksi.ds, "trpembayaranandendadetail");
                ListView1.Items.Clear();

                // The bound is inclusive. With 3 rows, num is 2 and rowIndex runs 0, 1, 2; with an
                // empty result it is -1, so nothing is added after the Clear.
                int num = checked(Koneksi.ds.Tables[0].Rows.Count - 1);
                for (int rowIndex = 0; rowIndex <= num; rowIndex = checked(rowIndex + 1))
                {
                    int num3 = checked(Koneksi.ds.Tables[0].Columns.Count - 1);
                    for (int i = 0; i <= num3; i = checked(i + 1))
                    {
                        itemcool[i] = Koneksi.ds.Tables[0].Rows[rowIndex][i].ToString();
                    }
                    var item = new ListViewItem(itemcool);
                    ListView1.Items.Add(item);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var exception = ex;
                Interaction.MsgBox(exception.ToString());
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Adds the four Details columns in the same order as data_record's select. Load calls this
        /// before data_record.
        /// </summary>
        public void list_view()
        {
            ListView1.View = View.Details;
            ListView1.GridLines = true;
            ListView1.Columns.Add("Kode Pembayaran  Denda", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Kode Denda", 100, HorizontalAlignment.Left);
            ListView1.Columns.Add("Ang Ke", 50, HorizontalAlignment.Left);
            ListView1.Columns.Add("Total", 100, HorizontalAlignment.Right);
        }

        private void FKONFIRMASIPEMBAYARANDENDA_Load(object sender, EventArgs e)
        {
            list_view();
            data_record();
        }

        /// <summary>
        /// Tidak button: closes only after a Yes answer and changes no data.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Apakah Anda Yakin Ingin Keluar Dari Aplikasi", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        /// <summary>
        /// Ya button: the order of the steps matters. The per-row updates find kodepeminjam through
        /// a subquery on trpembayarandenda, so they must run before that header row is deleted. The
        /// detail values come from ListView1 rather than the database, so deleting the detail rows
        /// last loses nothing that is still needed.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            int num = checked(ListView1.Items.Count - 1);
            for (int rowIndex = 0; rowIndex <= num; rowIndex = checked(rowIndex + 1))
            {
                // Frees the shared connection from the previous command's reader.
                Koneksi.sqlReader.Close();
                try
                {
                    // Marks the matching fine installment of the paying borrower back to 'KREDIT'.
                    // SubItems 0, 1 and 2 hold the payment code, the fine code and the installment
                    // number.
                    Koneksi.sqlCommand = new MySqlCommand("update trdendadetail set status = 'KREDIT' where kodedenda = @kodedenda and angsuranke = @angsuranke and kodepeminjam = (select kodepeminjam from trpembayarandenda where kodepembayarandenda = @kodepembayarandenda)", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", ListView1.Items[rowIndex].SubItems[0].Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodedenda", ListView1.Items[rowIndex].SubItems[1].Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@angsuranke", ListView1.Items[rowIndex].SubItems[2].Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception exception1)
                {
                    ProjectData.SetProjectError(exception1);
                    var exception2 = exception1;
                    Interaction.MsgBox(exception2.ToString());
                    ProjectData.ClearProjectError();
                    // A failed update stops before any delete, but updates already done for
                    // earlier rows stay applied.
                    return;
                }
                Koneksi.sqlReader.Close();
            }

            Koneksi.sqlReader.Close();
            try
            {
                Koneksi.sqlCommand = new MySqlCommand("delete from trpembayarandenda where kodepembayarandenda = @kodepembayarandenda", Koneksi.sqlConnection);
                // The payment code is read again from the grid's focused row at click time, the
                // same source data_record used at load.
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", ((DevExpress.XtraGrid.Views.Base.ColumnView)My.MyProject.Forms.FLISTPEMBAYARANDENDA.GridView1).GetFocusedDataRow()["kodepembayarandenda"]);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception exception3)
            {
                ProjectData.SetProjectError(exception3);
                var exception4 = exception3;
                Interaction.MsgBox(exception4.ToString());
                ProjectData.ClearProjectError();
                return;
            }
            Koneksi.sqlReader.Close();

            try
            {
                Koneksi.sqlCommand = new MySqlCommand("delete from trpembayarandendadetail where kodepembayarandenda = @kodepembayarandenda", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodepembayarandenda", ((DevExpress.XtraGrid.Views.Base.ColumnView)My.MyProject.Forms.FLISTPEMBAYARANDENDA.GridView1).GetFocusedDataRow()["kodepembayarandenda"]);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                Koneksi.sqlReader.Read();
            }
            catch (Exception exception5)
            {
                // A failure here is reported, but the form still closes and the list still
                // reloads.
                ProjectData.SetProjectError(exception5);
                var exception6 = exception5;
                Interaction.MsgBox(exception6.ToString());
                ProjectData.ClearProjectError();
            }
            Koneksi.sqlReader.Close();
            Close();
            // Reloads the list form so it no longer shows the deleted payment.
            My.MyProject.Forms.FLISTPEMBAYARANDENDA.data_record();
        }
    }
}
