/*
 * Adds or edits one mspasien row. Load fills the doctor lookup. kodeotomatis or data() supplies
 * the code and doctor. SIMPAN chooses insert or update by whether the code exists, logs history,
 * refreshes FLISTPASIEN and closes. Any save error keeps the form open.
 */
using System;
using System.Data;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>Patient editor (mspasien). FLISTPASIEN opens it for a new patient (default instance, kodeotomatis) or
    /// fills a new instance from the list row and calls data() for the rest of the record.</summary>
    public partial class FEDITPASIEN : XtraForm
    {
        public FEDITPASIEN()
        {
            Load += FEDITPASIEN_Load;
            InitializeComponent();
        }

        public void kodeotomatis()
        {
            // The code box is read-only, so this generated code is the one saved.
            txtkodepasien.Text = KlinikHelper.KodeBaru("mspasien", "kodepasien", "PS", 4);
        }

        /// <summary>The patient's doctor, which the list row does not carry.</summary>
        public void data()
        {
            DataTable dt = KlinikHelper.Tabel("select kodedokter from mspasien where kodepasien = @kode", "@kode", txtkodepasien.Text);
            // If the code has no row, the lookup keeps its current value. txtkodepasien must be
            // set before this call.
            if (dt.Rows.Count > 0) lpdokter.EditValue = Conversions.ToString(dt.Rows[0][0]);
        }

        private void FEDITPASIEN_Load(object sender, EventArgs e)
        {
            // Fills the doctor list, ordered by name, on each Load.
            KlinikHelper.IsiLookUp(lpdokter, KlinikHelper.Tabel("select kodedokter, namadokter from msdokter order by namadokter"));
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // A name of only spaces counts as empty. No other field is checked.
            if (txtnamapasien.Text.Trim() == "")
            {
                Interaction.MsgBox("Nama Pasien harus diisi!", MsgBoxStyle.Information, "Perhatian");
                return;
            }
            try
            {
                // Whether to insert or update depends on the code's presence in the table, not on
                // how the form was opened.
                bool baru = KlinikHelper.Tabel("select kodepasien from mspasien where kodepasien = @kode", "@kode", txtkodepasien.Text).Rows.Count == 0;
                KlinikHelper.Jalankan(baru
                    ? "insert into mspasien (kodepasien, namapasien, tempatlahir, tanggallahir, jeniskelamin, alamatpasien, namaorangtua, wa1, wa2, kodedokter) values (@kode, @nama, @tempatlahir, @tanggallahir, @jeniskelamin, @alamat, @namaorangtua, @wa1, @wa2, @kodedokter)"
                    : "update mspasien set namapasien = @nama, tempatlahir = @tempatlahir, tanggallahir = @tanggallahir, jeniskelamin = @jeniskelamin, alamatpasien = @alamat, namaorangtua = @namaorangtua, wa1 = @wa1, wa2 = @wa2, kodedokter = @kodedokter where kodepasien = @kode",
                    "@kode", txtkodepasien.Text, "@nama", txtnamapasien.Text, "@tempatlahir", txttempatlahir.Text,
                    "@tanggallahir", Strings.Format(txttgllahir.Value, "yyyy-MM-dd"), "@jeniskelamin", ComboBox1.Text, "@alamat", txtalamat.Text,
                    "@namaorangtua", txtnamaorangtua.Text, "@wa1", txtwa1.Text, "@wa2", txtwa2.Text, "@kodedokter", Convert.ToString(lpdokter.EditValue));
                // The history text begins TAMBAH PASIEN- for an insert and EDIT PASIEN- for an
                // update, then the name.
                KlinikHelper.Histori(txtkodepasien.Text, (baru ? "TAMBAH PASIEN-" : "EDIT PASIEN-") + txtnamapasien.Text);
            }
            catch (Exception ex)
            {
                // On failure the list is not refreshed and the form stays open for another try.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                return;
            }
            TALDEDOR.My.MyProject.Forms.FLISTPASIEN.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // Closes only on Yes, and nothing is saved.
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Edit Pasien?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
