/*
 * Builds the invoice layout once, in the constructor. Five hidden parameters are registered for
 * the caller to fill, and heading texts are placed on Kepala. Item columns and the charge and
 * total rows are added through the inherited helpers, and the npwp parameter is printed in Kaki.
 */
using DevExpress.XtraReports.Parameters;

namespace TALDEDOR
{
    /// <summary>
    /// The sales invoice (FEDITPENJUALAN.cetakIN): the lines of vwinvoices for one invoice under the company's name,
    /// address and phone (parameters), the customer and the dates, the sums, the charge and total, and the footnote
    /// (cetakIN passes footnote.ini in npwp).
    /// </summary>
    public class INVOICE : LAPORANPENJUALAN
    {
        /// <summary>
        /// These are public so the caller can set each Value before printing. Visible = false keeps
        /// them out of the preview's parameter prompt.
        /// </summary>
        public readonly Parameter namaperusahaan = new Parameter { Name = "namaperusahaan", Visible = false };
        public readonly Parameter alamat = new Parameter { Name = "alamat", Visible = false };
        public readonly Parameter telp = new Parameter { Name = "telp", Visible = false };
        public readonly Parameter npwp = new Parameter { Name = "npwp", Visible = false };
        public readonly Parameter footnote = new Parameter { Name = "footnote", Visible = false };

        public INVOICE()
        {
            DisplayName = "INVOICE";
            // Registering the parameters lets the [Parameters].[...] expressions below resolve.
            Parameters.AddRange(new[] { namaperusahaan, alamat, telp, npwp, footnote });
            Teks(Kepala, 0f, 0f, 400f, "", "[Parameters].[namaperusahaan]");
            Teks(Kepala, 0f, 20f, 400f, "", "[Parameters].[alamat]");
            Teks(Kepala, 0f, 40f, 400f, "", "[Parameters].[telp]");
            Teks(Kepala, 450f, 0f, 250f, "FAKTUR PENJUALAN");
            Teks(Kepala, 450f, 20f, 100f, "No.");
            Teks(Kepala, 550f, 20f, 150f, "", "[kodesi]");
            Teks(Kepala, 450f, 40f, 100f, "Tanggal");
            Teks(Kepala, 550f, 40f, 150f, "", "[tanggalfaktur]", "{0:dd-MM-yyyy}");
            Teks(Kepala, 450f, 60f, 100f, "Jatuh Tempo");
            Teks(Kepala, 550f, 60f, 150f, "", "[tanggaljatuhtempo]", "{0:dd-MM-yyyy}");
            Teks(Kepala, 0f, 70f, 100f, "Kepada");
            Teks(Kepala, 100f, 70f, 300f, "", "[namapelanggan]");
            // The bare [alamat] is the customer's address from the data row. The
            // [Parameters].[alamat] above is the company's address.
            Teks(Kepala, 100f, 90f, 300f, "", "[alamat]");
            Teks(Kepala, 0f, 110f, 100f, "Sales");
            Teks(Kepala, 100f, 110f, 300f, "", "[namasales]");
            Kolom("Kode", "kodebarang", 90f);
            Kolom("Nama Barang", "namabarang", 200f);
            // {0:n0} shows numbers with group separators and no decimals.
            Kolom("Qty", "qty", 50f, "{0:n0}");
            Kolom("Satuan", "satuan", 60f);
            Kolom("Harga", "hargasatuan", 80f, "{0:n0}");
            Kolom("Disc 1", "diskon1", 50f, "{0:n0}");
            Kolom("Potongan", "potongan", 70f, "{0:n0}");
            Kolom("Jumlah", "hargatotal", 100f, "{0:n0}", true);
            Bawah("Biaya", "biaya", "{0:n0}");
            Bawah("Total", "total", "{0:n0}");
            Teks(Kaki, 0f, 70f, 700f, "", "[Parameters].[npwp]");
        }
    }
}
