/*
 * Edits a doctor in msdokter together with the doctor's weekly schedule in msjadwaldokter. The
 * schedule lives in ListView1 as text lines of day, start and end. isijadwal loads these lines,
 * the TAMBAH JADWAL button appends one from the day and time boxes, and a double-click takes one
 * back out into the boxes. Saving writes the doctor row, then replaces that code's schedule rows
 * with the list's lines, logs through KlinikHelper.Histori, refreshes FLISTDOKTER and closes.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>Doctor editor (msdokter) with the doctor's weekly schedule (msjadwaldokter: day, from, to).
    /// FLISTDOKTER opens it for a new doctor (default instance, kodeotomatis) or fills a new instance and calls isijadwal().</summary>
    public partial class FEDITDOKTER : XtraForm
    {
        public FEDITDOKTER()
        {
            Load += FEDITDOKTER_Load;
            InitializeComponent();
        }

        public void kodeotomatis()
        {
            // Fills the read-only code box with a fresh code built by KlinikHelper.KodeBaru over
            // msdokter's kodedokter column.
            txtkddokter.Text = KlinikHelper.KodeBaru("msdokter", "kodedokter", "DR", 3);
        }

        /// <summary>The saved schedule of the doctor in txtkddokter.</summary>
        public void isijadwal()
        {
            // Clearing first makes a second call reload the lines instead of doubling them;
            // txtkddokter must already hold the code.
            ListView1.Items.Clear();
            foreach (DataRow row in KlinikHelper.Tabel("select hari, jammulai, jamselesai from msjadwaldokter where kodedokter = @kode order by id", "@kode", txtkddokter.Text).Rows)
                ListView1.Items.Add(new ListViewItem(new[] { row[0].ToString(), row[1].ToString(), row[2].ToString() }));
        }

        private void FEDITDOKTER_Load(object sender, EventArgs e)
        {
            ListView1.Columns.Add("Hari", 150);
            ListView1.Columns.Add("Jam Mulai", 120);
            ListView1.Columns.Add("Jam Selesai", 120);
            foreach (DataRow row in KlinikHelper.Tabel("select distinct groupdokter from msdokter where groupdokter <> '' order by groupdokter").Rows)
                cbogroup.Items.Add(row[0].ToString());
            // Starts on the first day, SENIN, with a default slot of 08:00 to 12:00 today.
            cbohari.SelectedIndex = 0;
            dtmulai.Value = DateTime.Today.AddHours(8);
            dtselesai.Value = DateTime.Today.AddHours(12);
        }

        // TAMBAH JADWAL: the day and hours above become a schedule line.
        private void Button3_Click(object sender, EventArgs e)
        {
            // Times are kept as HH:mm text, and the save writes this same text to jammulai and
            // jamselesai.
            ListView1.Items.Add(new ListViewItem(new[] { cbohari.Text, Strings.Format(dtmulai.Value, "HH:mm"), Strings.Format(dtselesai.Value, "HH:mm") }));
        }

        // A double-clicked line goes back into the boxes to be changed and added again.
        private void ListView1_DoubleClick(object sender, EventArgs e)
        {
            if (ListView1.SelectedItems.Count == 0) return;
            ListViewItem item = ListView1.SelectedItems[0];
            cbohari.Text = item.SubItems[0].Text;
            // TimeSpan.Parse reads both 13:30 and 13:30:00 as 13 h 30 min, which is then added to
            // today's midnight.
            dtmulai.Value = DateTime.Today.Add(TimeSpan.Parse(item.SubItems[1].Text));
            dtselesai.Value = DateTime.Today.Add(TimeSpan.Parse(item.SubItems[2].Text));
            // Removing the line means that adding it again after changes leaves no old copy
            // behind.
            item.Remove();
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            if (txtnamadokter.Text.Trim() == "")
            {
                Interaction.MsgBox("Nama Dokter harus diisi!", MsgBoxStyle.Information, "Perhatian");
                return;
            }
            try
            {
                // A code not yet in msdokter means a new doctor, so the same button both inserts
                // and updates.
                bool baru = KlinikHelper.Tabel("select kodedokter from msdokter where kodedokter = @kode", "@kode", txtkddokter.Text).Rows.Count == 0;
                KlinikHelper.Jalankan(baru
                    ? "insert into msdokter (kodedokter, namadokter, spesialis, alamatdokter, wa1, wa2, aktif, groupdokter) values (@kode, @nama, @spesialis, @alamat, @wa1, @wa2, @aktif, @group)"
                    : "update msdokter set namadokter = @nama, spesialis = @spesialis, alamatdokter = @alamat, wa1 = @wa1, wa2 = @wa2, aktif = @aktif, groupdokter = @group where kodedokter = @kode",
                    "@kode", txtkddokter.Text, "@nama", txtnamadokter.Text, "@spesialis", txtspesialis.Text, "@alamat", txtalamatdokter.Text,
                    "@wa1", txtwa1.Text, "@wa2", txtwa2.Text, "@aktif", CheckBox1.Checked ? "Y" : "N", "@group", cbogroup.Text);
                // The schedule is replaced whole: every stored row of the code is deleted and each
                // list line is inserted again, so a line removed from the list also disappears
                // from the table.
                KlinikHelper.Jalankan("delete from msjadwaldokter where kodedokter = @kode", "@kode", txtkddokter.Text);
                foreach (ListViewItem item in ListView1.Items)
                    KlinikHelper.Jalankan("insert into msjadwaldokter (kodedokter, hari, jammulai, jamselesai) values (@kode, @hari, @mulai, @selesai)",
                        "@kode", txtkddokter.Text, "@hari", item.SubItems[0].Text, "@mulai", item.SubItems[1].Text, "@selesai", item.SubItems[2].Text);
                KlinikHelper.Histori(txtkddokter.Text, (baru ? "TAMBAH DOKTER-" : "EDIT DOKTER-") + txtnamadokter.Text);
            }
            catch (Exception ex)
            {
                // On any failure the form stays open with its input and the list is not refreshed.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                return;
            }
            TALDEDOR.My.MyProject.Forms.FLISTDOKTER.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Edit Dokter?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
