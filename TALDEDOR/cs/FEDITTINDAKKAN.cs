/*
 * Edits one treatment record: its code, name, fee and VAT, with the total kept as fee plus VAT,
 * and the income and VAT accounts chosen from the chart. Saving inserts or updates depending on
 * whether the code already exists, logs the change, refreshes the treatment list and closes.
 */
using System;
using DevExpress.XtraEditors;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR
{
    /// <summary>Treatment editor (mstindakkan): price, VAT and their income and VAT accounts. Opened by FLISTTINDAKKAN.</summary>
    public partial class FEDITTINDAKKAN : XtraForm
    {
        public FEDITTINDAKKAN()
        {
            // Load is wired before InitializeComponent, so the account lookups are filled when the
            // form first shows.
            Load += FEDITTINDAKKAN_Load;
            InitializeComponent();
        }

        public void kodeotomatis()
        {
            // New codes come from KlinikHelper.KodeBaru over mstindakkan.kodetindakkan with the
            // arguments TD and 3.
            txtkodetindakkan.Text = KlinikHelper.KodeBaru("mstindakkan", "kodetindakkan", "TD", 3);
        }

        private void FEDITTINDAKKAN_Load(object sender, EventArgs e)
        {
            // Income accounts are those whose code starts with 4 and VAT accounts those starting
            // with 2; deleted ones are left out.
            KlinikHelper.IsiLookUp(LookUpEdit1, KlinikHelper.Tabel("select kodeakun, namaakun from msakun where left(kodeakun, 1) = '4' and dlt = '0' order by kodeakun"));
            KlinikHelper.IsiLookUp(LookUpEdit2, KlinikHelper.Tabel("select kodeakun, namaakun from msakun where left(kodeakun, 1) = '2' and dlt = '0' order by kodeakun"));
        }

        private void hitungtotal()
        {
            // Text that is not numeric counts as 0 here, so a fee of 100000 with an empty VAT box
            // shows 100000.
            decimal biaya = Versioned.IsNumeric(txtbiaya.Text) ? Conversions.ToDecimal(txtbiaya.Text) : 0;
            decimal ppn = Versioned.IsNumeric(txtppn.Text) ? Conversions.ToDecimal(txtppn.Text) : 0;
            txttotal.Text = Conversions.ToString(biaya + ppn);
        }

        private void txtbiaya_TextChanged(object sender, EventArgs e) => hitungtotal();

        private void txtppn_TextChanged(object sender, EventArgs e) => hitungtotal();

        private void Button1_Click(object sender, EventArgs e)
        {
            if (txttindakkan.Text.Trim() == "" || LookUpEdit1.EditValue == null || LookUpEdit2.EditValue == null)
            {
                Interaction.MsgBox("Tindakkan, Akun Pendapatan dan Akun PPN harus diisi!", MsgBoxStyle.Information, "Perhatian");
                return;
            }
            try
            {
                // A code not yet in mstindakkan makes this an insert, otherwise an update of that
                // row.
                bool baru = KlinikHelper.Tabel("select kodetindakkan from mstindakkan where kodetindakkan = @kode", "@kode", txtkodetindakkan.Text).Rows.Count == 0;
                // The amounts are converted straight from the boxes, so a non-numeric fee or VAT
                // throws and lands in the catch instead of saving as 0.
                KlinikHelper.Jalankan(baru
                    ? "insert into mstindakkan (kodetindakkan, tindakkan, biaya, ppn, total, kodeakunpendapatan, kodeakunppn) values (@kode, @tindakkan, @biaya, @ppn, @total, @akunpendapatan, @akunppn)"
                    : "update mstindakkan set tindakkan = @tindakkan, biaya = @biaya, ppn = @ppn, total = @total, kodeakunpendapatan = @akunpendapatan, kodeakunppn = @akunppn where kodetindakkan = @kode",
                    "@kode", txtkodetindakkan.Text, "@tindakkan", txttindakkan.Text, "@biaya", Conversions.ToDecimal(txtbiaya.Text),
                    "@ppn", Conversions.ToDecimal(txtppn.Text), "@total", Conversions.ToDecimal(txttotal.Text),
                    "@akunpendapatan", Conversions.ToString(LookUpEdit1.EditValue), "@akunppn", Conversions.ToString(LookUpEdit2.EditValue));
                KlinikHelper.Histori(txtkodetindakkan.Text, (baru ? "TAMBAH TINDAKKAN-" : "EDIT TINDAKKAN-") + txttindakkan.Text);
            }
            catch (Exception ex)
            {
                // On failure the form stays open with its input, and the list is not refreshed.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly);
                return;
            }
            TALDEDOR.My.MyProject.Forms.FLISTTINDAKKAN.data_record();
            Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            if (Interaction.MsgBox("Yakin Ingin Keluar Dari Edit Tindakkan?", MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }
    }
}
