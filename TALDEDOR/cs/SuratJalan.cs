/*
 * Lays out a delivery note on the shared sales layout: a number, date and customer block in the
 * heading, four columns of code, name, quantity and unit with no sums, and two signature boxes at
 * the foot.
 */
namespace TALDEDOR
{
    /// <summary>The delivery note of an invoice (FEDITPENJUALAN.cetakSJ): the customer, the items and quantities of vwinvoices, and the signatures.</summary>
    public class SuratJalan : LAPORANPENJUALAN
    {
        /// <summary>
        /// This constructor chains only to the parameterless base one, so no company name line is
        /// added and DataSource stays unset until the caller gives it a table with these fields.
        /// </summary>
        public SuratJalan()
        {
            DisplayName = "SURAT JALAN";
            Teks(Kepala, 0f, 0f, 300f, "SURAT JALAN");
            Teks(Kepala, 0f, 20f, 100f, "No.");
            Teks(Kepala, 100f, 20f, 200f, "", "[kodesi]");
            Teks(Kepala, 0f, 40f, 100f, "Tanggal");
            Teks(Kepala, 100f, 40f, 200f, "", "[tanggalfaktur]", "{0:dd-MM-yyyy}");
            Teks(Kepala, 350f, 20f, 100f, "Kepada");
            Teks(Kepala, 450f, 20f, 250f, "", "[namapelanggan]");
            Teks(Kepala, 450f, 40f, 250f, "", "[alamat]");
            Teks(Kepala, 450f, 60f, 250f, "", "[telp]");
            Kolom("Kode", "kodebarang", 100f);
            Kolom("Nama Barang", "namabarang", 300f);
            // The "{0:n" format makes Teks right-align the quantity, while the text columns stay
            // left-aligned.
            Kolom("Qty", "qty", 80f, "{0:n0}");
            Kolom("Satuan", "satuan", 80f);
            Teks(Kaki, 0f, 20f, 200f, "Penerima,");
            Teks(Kaki, 400f, 20f, 200f, "Pengirim,");
            Teks(Kaki, 0f, 80f, 200f, "(..................)");
            Teks(Kaki, 400f, 80f, 200f, "(..................)");
        }
    }
}
