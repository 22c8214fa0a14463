/*
 * Defines the printed sales return on LAPORANPENJUALAN. The base receives the title and the table
 * PenjualanHelper.Cetak returns for the return with code @kode. The calls below give the header
 * fields, the line columns and the bottom totals their captions and formats.
 */
namespace TALDEDOR
{
    /// <summary>The printed sales return Koneksi.kodeprint: its customer and invoice, the lines and the totals.</summary>
    public class CETAKRETURPENJUALAN : LAPORANPENJUALAN
    {
        /// <summary>
        /// The inner join on trsrdetail means a return with no lines yields no rows at all. The
        /// left joins keep a line whose item or customer is missing, with a null name. Lines are
        /// sorted by item name.
        /// </summary>
        public CETAKRETURPENJUALAN() : base("RETUR PENJUALAN", PenjualanHelper.Cetak(
            "select h.kodesr, h.tanggalfaktur, p.namapelanggan, h.kodesi, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.hargatotal, " +
            "h.subtotal, h.pajak, h.biaya, h.total from trsrheader h join trsrdetail d on d.kodesr = h.kodesr left join msbarang b on b.kodebarang = d.kodebarang " +
            "left join mspelanggan p on p.kodepelanggan = h.kodepelanggan where h.kodesr = @kode order by b.namabarang"))
        {
            Judul("No. Retur", "kodesr");
            Judul("Tanggal", "tanggalfaktur", "{0:dd-MM-yyyy}");
            Judul("Pelanggan", "namapelanggan");
            Judul("No. Faktur", "kodesi");
            Kolom("Kode", "kodebarang", 90f);
            Kolom("Nama Barang", "namabarang", 220f);
            Kolom("Qty", "qty", 60f, "{0:n0}");
            Kolom("Satuan", "satuan", 60f);
            Kolom("Harga", "hargasatuan", 90f, "{0:n0}");
            Kolom("Jumlah", "hargatotal", 100f, "{0:n0}", true);
            // Pajak, biaya and total come from the header and are repeated on every line of the
            // table.
            Bawah("Pajak", "pajak", "{0:n0}");
            Bawah("Biaya", "biaya", "{0:n0}");
            Bawah("Total Retur", "total", "{0:n0}");
        }
    }
}
