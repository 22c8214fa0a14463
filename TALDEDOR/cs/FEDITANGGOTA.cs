/*
 * Edits one member row of msanggota. The Load handler fills the unit list from existing members,
 * kodeotomatis proposes the next code for a new member, and the save button writes the fields with
 * a single upsert keyed on the code box. A successful save refreshes FLISTANGGOTA through its
 * default instance and closes the form. A failed save shows the exception and leaves the form open
 * with its input.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace TALDEDOR
{
    /// <summary>Member editor (msanggota) of FLISTANGGOTA: TAMBAH calls kodeotomatis(), EDIT fills the fields from the focused row.</summary>
    public partial class FEDITANGGOTA : DevExpress.XtraEditors.XtraForm
    {
        public FEDITANGGOTA()
        {
            Load += FEDITANGGOTA_Load;
            InitializeComponent();
        }

        /// <summary>The next member code: A + five digits after the highest one.</summary>
        public void kodeotomatis()
        {
            // The LIKE pattern matches only codes made of A followed by exactly five characters;
            // on an empty table max returns NULL.
            DataTable dt = KoperasiHelper.Data("select max(KodeAnggota) from msanggota where KodeAnggota like 'A_____'");
            // Drops the A, reads the number and adds one: A00041 gives 41, then A00042. A NULL max
            // becomes an empty string, which Val reads as 0, so the first code is A00001.
            txtkodeanggota.Text = "A" + Strings.Format(Conversion.Val(Strings.Mid(Convert.ToString(dt.Rows[0][0]), 2)) + 1, "00000");
        }

        private void FEDITANGGOTA_Load(object sender, EventArgs e)
        {
            // Offers the unit names other members already carry, sorted and without blanks.
            foreach (DataRow row in KoperasiHelper.Data("select distinct UnitKerja from msanggota where UnitKerja <> '' order by UnitKerja").Rows)
                ComboBoxEdit1.Properties.Items.Add(row[0]);
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            if (txtnamaanggota.Text.Trim() == "")
            {
                Interaction.MsgBox("Nama Anggota Belum Diisi", MsgBoxStyle.Information, "Peringatan");
                return;
            }
            try
            {
                Koneksi.bukaDB();
                // One statement serves both TAMBAH and EDIT: a new code inserts a row with status
                // AKTIF, while an existing key updates the other columns and leaves status as it
                // was.
                Koneksi.sqlCommand = new MySqlCommand(
                    "insert into msanggota(KodeAnggota, info, NamaAnggota, UnitKerja, Alamat, Telp, NomorKtp, tanggalmasuk, status, tma) " +
                    "values(@kode, @info, @nama, @unitkerja, @alamat, @telp, @ktp, @tanggalmasuk, 'AKTIF', @tma) " +
                    "on duplicate key update info = @info, NamaAnggota = @nama, UnitKerja = @unitkerja, Alamat = @alamat, Telp = @telp, " +
                    "NomorKtp = @ktp, tanggalmasuk = @tanggalmasuk, tma = @tma", Koneksi.sqlConnection);
                Koneksi.sqlCommand.Parameters.AddWithValue("@kode", txtkodeanggota.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@info", txtnip.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@nama", txtnamaanggota.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@unitkerja", ComboBoxEdit1.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@alamat", txtalamat.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@telp", txttelp.Text);
                Koneksi.sqlCommand.Parameters.AddWithValue("@ktp", txtnoktp.Text);
                // Both dates are sent as yyyy-MM-dd text.
                Koneksi.sqlCommand.Parameters.AddWithValue("@tanggalmasuk", Strings.Format(DateTimePicker1.Value, "yyyy-MM-dd"));
                Koneksi.sqlCommand.Parameters.AddWithValue("@tma", Strings.Format(DateTimePicker2.Value, "yyyy-MM-dd"));
                Koneksi.sqlCommand.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                return;
            }
            My.MyProject.Forms.FLISTANGGOTA.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Anggota?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
