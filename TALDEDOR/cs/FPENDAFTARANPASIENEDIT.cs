/*
 * Adds or edits one visit registration. Load fills the patient and doctor lookups and sets today's
 * date and the current time. SIMPAN inserts the row when its number is not in trpendaftaran yet
 * and otherwise updates it, then logs the action, refreshes the list and closes. The number comes
 * from kodeotomatis or from whoever fills txtnopendaftaran before the form is shown.
 */
using System;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;

namespace TALDEDOR
{
    /// <summary>Patient visit registration (trpendaftaran): patient, doctor, date and time. A new visit is not yet arrived
    /// (tiba = 'N'), which is what the cashier's consultation lookup (FKASIR2.isikonsultasi) lists.
    /// FLISTPENDAFTARANPASIEN opens it (default instance) and refreshes on save.</summary>
    public partial class FPENDAFTARANPASIENEDIT : XtraForm
    {
        public FPENDAFTARANPASIENEDIT()
        {
            Load += FPENDAFTARANPASIENEDIT_Load;
            InitializeComponent();
        }

        public void kodeotomatis()
        {
            // The prefix is PD followed by the year's last two digits and the month's two digits,
            // so numbers made in different months never share a prefix.
            txtnopendaftaran.Text = KlinikHelper.KodeBaru("trpendaftaran", "idpendaftaran", "PD" + Strings.Format(DateAndTime.Now, "yyMM"), 4);
        }

        private void FPENDAFTARANPASIENEDIT_Load(object sender, EventArgs e)
        {
            KlinikHelper.IsiLookUp(lppasien, KlinikHelper.Tabel("select kodepasien, namapasien from mspasien order by namapasien"));
            KlinikHelper.IsiLookUp(lpdokter, KlinikHelper.Tabel("select kodedokter, namadokter from msdokter order by namadokter"));
            dttanggal.Value = DateTime.Today;
            dtjam.Value = DateTime.Now;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // Both lookups need a value before anything is saved; keterangan may stay empty.
            if (lppasien.EditValue == null || lpdokter.EditValue == null)
            {
                Interaction.MsgBox("Pasien dan Dokter harus dipilih!", MsgBoxStyle.Information, "Perhatian");
                return;
            }
            try
            {
                // Whether the number already exists decides between insert and update, so saving
                // the same form twice updates the row the first save inserted.
                bool baru = KlinikHelper.Tabel("select idpendaftaran from trpendaftaran where idpendaftaran = @id", "@id", txtnopendaftaran.Text).Rows.Count == 0;
                // Only a new row gets tiba = 'N'; an update leaves tiba as it is. The date goes
                // out as yyyy-MM-dd and the time as HH:mm, e.g. 09:05, without seconds.
                KlinikHelper.Jalankan(baru
                    ? "insert into trpendaftaran (idpendaftaran, tanggal, jam, kodepasien, kodedokter, keterangan, tiba) values (@id, @tanggal, @jam, @kodepasien, @kodedokter, @keterangan, 'N')"
                    : "update trpendaftaran set tanggal = @tanggal, jam = @jam, kodepasien = @kodepasien, kodedokter = @kodedokter, keterangan = @keterangan where idpendaftaran = @id",
                    "@id", txtnopendaftaran.Text, "@tanggal", Strings.Format(dttanggal.Value, "yyyy-MM-dd"), "@jam", Strings.Format(dtjam.Value, "HH:mm"),
                    "@kodepasien", Convert.ToString(lppasien.EditValue), "@kodedokter", Convert.ToString(lpdokter.EditValue), "@keterangan", txtketerangan.Text);
                // The history entry is written after the row. If the write or the history entry
                // throws, the message is shown and the form stays open with the list not
                // refreshed. The row may already be saved when only the history entry fails.
                KlinikHelper.Histori(txtnopendaftaran.Text, (baru ? "TAMBAH PENDAFTARAN PASIEN-" : "EDIT PENDAFTARAN PASIEN-") + lppasien.Text);
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                return;
            }
            // The list's default instance reloads so that the new or changed visit shows.
            TALDEDOR.My.MyProject.Forms.FLISTPENDAFTARANPASIEN.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Pendaftaran Pasien?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }

    /// <summary>The visit date picker: its Text takes the date text the list gives (DateTime.Parse), as on .NET;
    /// Mono's DateTimePicker would only take its own display format.</summary>
    internal class TanggalPicker : System.Windows.Forms.DateTimePicker
    {
        /// <summary>
        /// Reading Text is unchanged. Setting it parses with the current culture and throws on text
        /// that DateTime.Parse cannot read.
        /// </summary>
        public override string Text { get => base.Text; set => Value = DateTime.Parse(value); }
    }
}
