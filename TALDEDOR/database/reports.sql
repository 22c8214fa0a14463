-- Views of the report screens (FFILTERLAPORAN..., ALLPENJUALAN, TUTUPBUKUHARIAN) where schema.sql
-- has none. Each carries the document date the screens filter by; amounts as the documents hold them.

-- Purchase lines with supplier and item names (opening balances, lines without an item, left out).
CREATE VIEW vwlaporanpembeliandetail AS
SELECT h.kodepi, DATE(h.tanggalfaktur) AS tanggalfaktur, h.kodesupplier, COALESCE(s.namasupplier,'') AS namasupplier,
       d.kodebarang, COALESCE(b.namabarang,'') AS namabarang, d.qty, d.satuan, d.hargasatuan, d.hargatotal
FROM trpidetail d
JOIN trpiheader h ON h.kodepi = d.kodepi
LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
LEFT JOIN msbarang b ON b.kodebarang = d.kodebarang
WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> '';

CREATE VIEW vwlaporanreturpembelian AS
SELECT r.kodepr, DATE(r.tanggalfaktur) AS tanggalfaktur, r.kodepi, r.kodesupplier,
       COALESCE(s.namasupplier,'') AS namasupplier, r.total
FROM trprheader r
LEFT JOIN mssupplier s ON s.kodesupplier = r.kodesupplier;

-- Sales invoices (cashier and invoice alike, every division) with the salesman's name; opening
-- receivables (invoices without an item line) are not sales.
CREATE VIEW vwlaporanpenjualan AS
SELECT v.kodesi, v.tanggalfaktur, v.kodepelanggan, v.namapelanggan, v.kodesales,
       COALESCE(s.namasales,'') AS namasales, v.status, v.total, v.kodeakuntotal, v.kodedivisi
FROM vwsiheader v
LEFT JOIN mssales s ON s.kodesales = v.kodesales
WHERE EXISTS (SELECT 1 FROM trsidetail d WHERE d.kodesi = v.kodesi AND d.DLT = '0' AND d.kodebarang <> '');

CREATE VIEW vwlaporanreturpenjualan AS
SELECT r.kodesr, DATE(r.tanggalfaktur) AS tanggalfaktur, r.kodesi, r.kodepelanggan,
       COALESCE(p.namapelanggan,'') AS namapelanggan, r.kodesales, COALESCE(s.namasales,'') AS namasales, r.total
FROM trsrheader r
LEFT JOIN mspelanggan p ON p.kodepelanggan = r.kodepelanggan
LEFT JOIN mssales s ON s.kodesales = r.kodesales
WHERE r.dlt = '0';

-- Credit invoices with what customer payments paid on them; sisa also takes off the returns that cut
-- the invoice (as vwpelanggan and the payment screen count it).
CREATE VIEW vwlaporanpiutang AS
SELECT v.kodesi, v.tanggalfaktur, v.tanggaljatuhtempo, v.kodepelanggan, v.namapelanggan, v.total,
       COALESCE(b.bayar,0) AS bayar, v.total - COALESCE(r.returan,0) - COALESCE(b.bayar,0) AS sisa
FROM vwsiheader v
LEFT JOIN (SELECT kodesi, SUM(bayar) AS bayar FROM trshdetail WHERE dlt = '0' GROUP BY kodesi) b ON b.kodesi = v.kodesi
LEFT JOIN (SELECT kodesi, SUM(total) AS returan FROM trsrheader WHERE dlt = '0' GROUP BY kodesi) r ON r.kodesi = v.kodesi
WHERE v.status = 'KREDIT';

-- Stock movements (vw_hitung_hpp, base units) with the item's name.
CREATE VIEW vwlaporanmutasistock AS
SELECT m.tanggalfaktur, m.KodeTransaksi, m.Keterangan, m.kodebarang, COALESCE(b.namabarang,'') AS namabarang,
       m.kodelokasi, m.Qty, m.hargasatuan, m.total
FROM vw_hitung_hpp m
LEFT JOIN msbarang b ON b.kodebarang = m.kodebarang;

-- The owner's day (LAPORANHARIANOWNER): one row per sale, sales return and customer payment line,
-- dated by its document, with the salesman, the customer, and the money taken in on an account
-- (cash sales on their total account, payments on the account paid into).
CREATE VIEW vwlaporanharian AS
SELECT u.tanggal, u.namasales, u.namapelanggan, u.penjualan, u.returpenjualan, u.penagihan,
       u.kodeakun, COALESCE(a.namaakun, u.kodeakun) AS namaakun, u.masuk
FROM (
  SELECT v.tanggalfaktur AS tanggal, v.namasales, v.namapelanggan, v.total AS penjualan,
         0 AS returpenjualan, 0 AS penagihan,
         CASE WHEN v.status = 'KREDIT' THEN '' ELSE v.kodeakuntotal END AS kodeakun,
         CASE WHEN v.status = 'KREDIT' THEN 0 ELSE v.total END AS masuk
  FROM vwlaporanpenjualan v
  UNION ALL
  SELECT r.tanggalfaktur, r.namasales, r.namapelanggan, 0, r.total, 0, '', 0
  FROM vwlaporanreturpenjualan r
  UNION ALL
  SELECT DATE(h.tanggal), COALESCE(s.namasales,''), d.namapelanggan, 0, 0, d.bayar, h.kodeakun, d.bayar
  FROM trshdetail d
  JOIN trshheader h ON h.kodesh = d.kodesh
  LEFT JOIN trsiheader i ON i.kodesi = d.kodesi
  LEFT JOIN mssales s ON s.kodesales = i.kodesales
  WHERE d.dlt = '0'
) u
LEFT JOIN msakun a ON a.kodeakun = u.kodeakun;
