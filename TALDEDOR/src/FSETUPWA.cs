/*
 * Loads and saves one settings row, ID 1 of msautowa, made up of three on/off flags plus header
 * and footer text. The flags are held in the string fields auto, nama and alamat as "1" or "0".
 * isinilai copies them from the checkboxes, and every checkbox change calls it, so the fields and
 * the boxes stay in step. On load, data reads the row into the fields and text boxes and then
 * ticks the boxes. Saving refreshes the fields, asks for confirmation and writes all five values
 * back through the shared Koneksi command.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data;
using MySql.Data.MySqlClient;
using System;
using System.Data;
using System.Windows.Forms;

namespace TALDEDOR
{
    public partial class FSETUPWA
    {
        /// <summary>
        /// These hold the values written to and read from the auto, nama and alamat columns. Only
        /// "1" counts as checked when data applies them, and they are null until data or isinilai
        /// first runs.
        /// </summary>
        private string auto;
        private string nama;
        private string alamat;

        public FSETUPWA()
        {
            Load += FSETUPWA_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Each flag becomes "1" when its box is checked and "0" otherwise. For example, with only
        /// chauto ticked the result is auto "1", nama "0", alamat "0".
        /// </summary>
        public void isinilai()
        {
            if (chauto.Checked == true)
            {
                auto = "1";
            }
            else
            {
                auto = "0";
            }

            if (chnama.Checked == true)
            {
                nama = "1";
            }
            else
            {
                nama = "0";
            }

            if (chalamat.Checked == true)
            {
                alamat = "1";
            }
            else
            {
                alamat = "0";
            }
        }

        /// <summary>
        /// Each of the three handlers recomputes all three flags, not only its own, so any single
        /// change leaves every field matching the boxes.
        /// </summary>
        private void chauto_CheckedChanged(object sender, EventArgs e)
        {
            isinilai();
        }

        private void chnama_CheckedChanged(object sender, EventArgs e)
        {
            isinilai();
        }

        private void chalamat_CheckedChanged(object sender, EventArgs e)
        {
            isinilai();
        }

        /// <summary>
        /// The flags are refreshed first so the saved values match the boxes even if nothing was
        /// toggled since load. Header and footer are stored exactly as typed, so a %0a entered by
        /// the user is saved as those three characters. On No, nothing is written and the form
        /// stays open.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            isinilai();
            if (Interaction.MsgBox("Ubah Setup Wa", MsgBoxStyle.YesNo | MsgBoxStyle.Question) == MsgBoxResult.Yes)
            {
                try
                {
                    Koneksi.sqlCommand = new MySqlCommand("update msautowa set auto = @auto, nama = @nama, alamat = @alamat, header = @header, footer = @footer where ID = 1", Koneksi.sqlConnection);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@auto", auto);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@nama", nama);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@alamat", alamat);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@header", TextBox1.Text);
                    Koneksi.sqlCommand.Parameters.AddWithValue("@footer", TextBox2.Text);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    Koneksi.sqlReader.Read();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    Interaction.MsgBox(ex2.ToString());
                    ProjectData.ClearProjectError();
                }

                Koneksi.sqlReader.Close();
                Close();
            }
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // The form is closed and disposed only after the user answers Yes.
            if (Interaction.MsgBox("Yakin Keluar Dari WA Pasien?", MsgBoxStyle.YesNo | MsgBoxStyle.Critical) == MsgBoxResult.Yes)
            {
                Close();
                Dispose();
            }
        }

        /// <summary>
        /// If there is no row for ID 1, the fields keep their earlier values, which are null on
        /// first load. In that case all three boxes end up unchecked and the text boxes stay empty.
        /// </summary>
        public void data()
        {
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select * from msautowa where ID = 1";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                while (Koneksi.sqlReader.Read())
                {
                    auto = Conversions.ToString(Koneksi.sqlReader["auto"]);
                    nama = Conversions.ToString(Koneksi.sqlReader["nama"]);
                    alamat = Conversions.ToString(Koneksi.sqlReader["alamat"]);
                    TextBox1.Text = Conversions.ToString(Koneksi.sqlReader["header"]);
                    TextBox2.Text = Conversions.ToString(Koneksi.sqlReader["footer"]);
                }
            }
            Koneksi.sqlReader.Close();
            // Ticking a box runs isinilai, which would overwrite the flags not yet applied.
            string a = auto, n = nama, al = alamat;

            // For example, take a stored row with auto "1", nama "1" and alamat "0". Ticking
            // chauto runs isinilai while chnama is still unchecked, which sets nama to "0".
            // Reading n instead of nama keeps the stored "1".
            if (a == "1")
            {
                chauto.Checked = true;
            }
            else
            {
                chauto.Checked = false;
            }

            if (n == "1")
            {
                chnama.Checked = true;
            }
            else
            {
                chnama.Checked = false;
            }

            if (al == "1")
            {
                chalamat.Checked = true;
            }
            else
            {
                chalamat.Checked = false;
            }
        }

        private void FSETUPWA_Load(object sender, EventArgs e)
        {
            data();
        }
    }
}
