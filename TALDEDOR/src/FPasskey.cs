/*
 * Lets the user view and replace the stored passkey through TextBox1, which the designer masks
 * with a password character. On load, the passkey column of mspasskey is read into the box; the
 * confirm button writes the box's text back and closes the form. Both paths use the shared Koneksi
 * reader, command and connection, and close the reader before and after each query.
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
    public partial class FPasskey
    {
        public FPasskey()
        {
            Load += FPasskey_Load;
            InitializeComponent();
        }

        /// <summary>
        /// The UPDATE has no WHERE clause, so every row of mspasskey gets the text from TextBox1.
        /// Any error is shown in a message box, and the form still closes afterwards.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();

            try
            {
                Koneksi.sqlCommand = new MySqlCommand("update mspasskey set passkey = @passkey", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@passkey", TextBox1.Text);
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

        private void FPasskey_Load(object sender, EventArgs e)
        {
            Koneksi.sqlReader.Close();
            Koneksi.bukaDB();
            Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
            Koneksi.sqlCommand.CommandType = CommandType.Text;
            Koneksi.sqlCommand.CommandText = "select passkey from mspasskey";
            Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
            if (Koneksi.sqlReader.HasRows)
            {
                // With several rows, each pass overwrites the box, so the last row read is shown.
                // With no rows, the box keeps its empty designer default.
                while (Koneksi.sqlReader.Read())
                {
                    TextBox1.Text = Conversions.ToString(Koneksi.sqlReader["passkey"]);
                }
            }
            Koneksi.sqlReader.Close();
        }
    }
}
