/*
 * Edits one savings type in msjenissimpanan: code, name, minimum, lock flag, percentage and a
 * liability account. On load, isiakun fills the account lookup. kodeotomatis proposes the next
 * J-code from the highest code in the table. btnsimpan inserts the row when its code is absent,
 * updates it otherwise, refreshes the FLISTJENISSIMPANAN list and closes the form. All queries use
 * the shared Koneksi connection, command and reader fields. The shared reader has to be closed
 * before the next command runs, because a MySQL connection allows only one open reader at a time.
 */
using System;
using System.Data;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
	public partial class FLISTEDITJENISSIMPANAN
	{
		/// <summary>
		/// Holds "1" or "0" for the lock checkbox. cekkunci must set it before it is written to the
		/// database.
		/// </summary>
		private string kunci;

		/// <summary>
		/// Reads codes in descending text order, so the first row is the highest code as long as
		/// every code keeps the J-plus-five-digits form. It takes the last five characters as a
		/// number, adds one and pads the result back to five digits.
		/// </summary>
		public void kodeotomatis()
		{
			Koneksi.bukaDB();
			Koneksi.sqlCommand = new MySqlCommand("Select * from msjenissimpanan order by kodejenissimpanan desc", Koneksi.sqlConnection);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
			// An empty table gives the first code, J00001.
			if (!Koneksi.sqlReader.HasRows)
			{
				this.txtkodesupplier.Text = "J00001";
				Koneksi.sqlReader.Close();
			}
			if (!Koneksi.sqlReader.HasRows)
			{
				this.txtkodesupplier.Text = "J00001";
				Koneksi.sqlReader.Close();
				return;
			}
			// Example: top code "J00042" → Right 5 gives "00042" → Val gives 42 → 43 → "43". Its
			// length is 2, so the code becomes "J000" + "43" = "J00043".
			this.txtkodesupplier.Text = Conversions.ToString(Conversion.Val(Strings.Right(Koneksi.sqlReader["kodejenissimpanan"].ToString(), 5)) + 1.0);
			if (Strings.Len(this.txtkodesupplier.Text) == 1)
			{
				this.txtkodesupplier.Text = "J0000" + this.txtkodesupplier.Text;
			}
			else if (Strings.Len(this.txtkodesupplier.Text) == 2)
			{
				this.txtkodesupplier.Text = "J000" + this.txtkodesupplier.Text;
			}
			else if (Strings.Len(this.txtkodesupplier.Text) == 3)
			{
				this.txtkodesupplier.Text = "J00" + this.txtkodesupplier.Text;
			}
			else if (Strings.Len(this.txtkodesupplier.Text) == 4)
			{
				this.txtkodesupplier.Text = "J0" + this.txtkodesupplier.Text;
			}
			else if (Strings.Len(this.txtkodesupplier.Text) == 5)
			{
				// From 99999 on, the number has six digits and matches no branch, so it is used
				// without the J prefix.
				this.txtkodesupplier.Text = "J" + this.txtkodesupplier.Text;
			}
			Koneksi.sqlReader.Close();
		}

		public void cekkunci()
		{
			if (this.CheckBox1.Checked)
			{
				this.kunci = "1";
				return;
			}
			this.kunci = "0";
		}

		/// <summary>
		/// A lookup by code decides between insert and update. Errors in either path show the
		/// exception text and return with the form still open and the list not refreshed.
		/// </summary>
		private void btnsimpan_Click(object sender, EventArgs e)
		{
			this.cekkunci();
			Koneksi.bukaDB();
			Koneksi.sqlCommand = new MySqlCommand("Select * from msjenissimpanan where kodejenissimpanan = @kode", Koneksi.sqlConnection);
			Koneksi.sqlCommand.Parameters.AddWithValue("@kode", this.txtkodesupplier.Text);
			Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
			Koneksi.sqlReader.Read();
			if (!Koneksi.sqlReader.HasRows)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("insert into msjenissimpanan(kodejenissimpanan, jenissimpanan, minimal, kunci, persen, tanggaledit, kodeakunsimpan) values(@kode, @jenis, @minimal, @kunci, @persen, @tanggal, @akun)", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@kode", this.txtkodesupplier.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@jenis", this.txtnamasupplier.Text);
					// ToDecimal throws on an empty or non-numeric box. Being inside the try, that
					// ends in the error message box.
					Koneksi.sqlCommand.Parameters.AddWithValue("@minimal", Conversions.ToString(Conversions.ToDecimal(this.TextBox1.Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kunci", this.kunci);
					Koneksi.sqlCommand.Parameters.AddWithValue("@persen", Conversions.ToString(Conversions.ToDecimal(this.TextBox2.Text)));
					// The insert stores tanggaledit with date and time. The update below stores
					// only the date.
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd HH:mm:ss"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@akun", this.lookupakun.GetColumnValue("kodeakun").ToString());
					// The insert runs through ExecuteReader, which leaves the shared reader
					// pointing at a result with no rows.
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					return;
				}
			}
			// After an insert the shared reader has no rows, so this update branch runs only when
			// the earlier lookup found the code.
			if (Koneksi.sqlReader.HasRows)
			{
				Koneksi.sqlReader.Close();
				try
				{
					Koneksi.sqlCommand = new MySqlCommand("update msjenissimpanan set jenissimpanan = @jenis, minimal = @minimal, kunci = @kunci, tanggaledit = @tanggal, persen = @persen, kodeakunsimpan = @akun where kodejenissimpanan = @kode", Koneksi.sqlConnection);
					Koneksi.sqlCommand.Parameters.AddWithValue("@jenis", this.txtnamasupplier.Text);
					Koneksi.sqlCommand.Parameters.AddWithValue("@minimal", Conversions.ToString(Conversions.ToDecimal(this.TextBox1.Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@kunci", this.kunci);
					Koneksi.sqlCommand.Parameters.AddWithValue("@tanggal", Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
					Koneksi.sqlCommand.Parameters.AddWithValue("@persen", Conversions.ToString(Conversions.ToDecimal(this.TextBox2.Text)));
					Koneksi.sqlCommand.Parameters.AddWithValue("@akun", this.lookupakun.GetColumnValue("kodeakun").ToString());
					Koneksi.sqlCommand.Parameters.AddWithValue("@kode", this.txtkodesupplier.Text);
					Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
					Koneksi.sqlReader.Read();
				}
				catch (Exception ex4)
				{
					ProjectData.SetProjectError(ex4);
					Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly, null);
					ProjectData.ClearProjectError();
					return;
				}
			}
			Koneksi.sqlReader.Close();
			// The list form reloads its rows before this form closes, so the saved change shows at
			// once.
			My.MyProject.Forms.FLISTJENISSIMPANAN.data_record();
			base.Close();
		}

		/// <summary>
		/// Loads accounts whose code starts with '2' and whose last character is not a space into
		/// the lookup. The first column is the stored value and the second is the text shown.
		/// </summary>
		public void isiakun()
		{
			DataTable dataTable = new DataTable();
			try
			{
				Koneksi.bukaDB();
				Koneksi.ds = new DataSet();
				Koneksi.tabel = "Select kodeakun, namaakun from msakun where left(kodeakun, 1) = '2' and right(kodeakun,1) <> ' '";
				using (MySqlDataAdapter adapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
				{
					adapter.Fill(dataTable);
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
				ProjectData.ClearProjectError();
				return;
			}
			DevExpress.XtraEditors.LookUpEdit lookUpEdit = this.lookupakun;
			lookUpEdit.Properties.DataSource = null;
			lookUpEdit.Properties.DataSource = dataTable;
			lookUpEdit.Properties.ValueMember = dataTable.Columns[0].ColumnName;
			lookUpEdit.Properties.DisplayMember = dataTable.Columns[1].ColumnName;
			lookUpEdit.Properties.AutoSearchColumnIndex = 1;
			lookUpEdit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup;
			lookUpEdit.Properties.BestFit();
			Koneksi.sqlReader.Close();
			// Preselects the first account when none is chosen, so a save always has an account
			// code to read.
			if (this.lookupakun.ItemIndex < 0) this.lookupakun.ItemIndex = 0;
		}

		private void FLISTEDITJENISSIMPANAN_Load(object sender, EventArgs e)
		{
			this.isiakun();
		}

		/// <summary>
		/// Asks for confirmation before closing. Closing this way saves nothing.
		/// </summary>
		private void btnkeluar_Click(object sender, EventArgs e)
		{
			if (Interaction.MsgBox("Yakin Ingin Keluar Dari List Jenis Simpanan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
			{
				base.Close();
			}
		}
	}
}
