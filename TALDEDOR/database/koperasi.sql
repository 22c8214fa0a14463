-- Savings and loans (koperasi): what its screens read beyond schema.sql and seed.sql.

-- Every movement of a member's savings, for LAPORAN SIMPANAN ANGGOTA (FCETAKLAPORANSIMPANANANGGOTA):
-- deposits and credited interest in, withdrawals out.
CREATE VIEW vwmutasisimpanan AS
SELECT s.tanggal, s.kodesimpanan AS kodetransaksi, 'SETORAN' AS transaksi, s.kodeanggota,
       a.NamaAnggota AS namaanggota, a.UnitKerja AS unitkerja, COALESCE(j.jenissimpanan,'') AS jenissimpanan,
       s.jumlah AS masuk, 0 AS keluar
FROM trsimpanan s JOIN msanggota a ON a.KodeAnggota = s.kodeanggota
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = s.kodejenissimpanan
UNION ALL
SELECT t.tanggal, t.kodetarikkan, 'TARIKKAN', t.kodeanggota, a.NamaAnggota, a.UnitKerja, COALESCE(j.jenissimpanan,''),
       0, t.jumlah
FROM trtarikkan t JOIN msanggota a ON a.KodeAnggota = t.kodeanggota
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = t.kodejenissimpanan
UNION ALL
SELECT b.tanggal, b.kodebunga, 'BUNGA', b.kodeanggota, a.NamaAnggota, a.UnitKerja, COALESCE(j.jenissimpanan,''),
       b.jumlah, 0
FROM trbunga b JOIN msanggota a ON a.KodeAnggota = b.kodeanggota
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = b.kodejenissimpanan;

-- A monthly mandatory savings kind: LAPORAN TUNGGAKAN ANGGOTA counts the months a member owes it.
INSERT INTO msjenissimpanan (kodejenissimpanan, jenissimpanan, minimal, persen, kunci, kodeakunsimpan, tanggaledit)
VALUES ('J00002', 'SIMPANAN WAJIB', 50000, 0, '1', '2201', NOW());
