-- TALDEDOR seed rows: what a first start and each job need, no more.
--
-- First login:  user name ADMIN, password admin  (mspengguna.kodepengguna ADMIN, role OWNER).
-- The password is stored in plain text here; the first good login rewrites it as a bcrypt hash.
--
-- Division PUSAT: its name equals its code, because the login shows namadivisi where the code
-- uses it as kodedivisi (locations, document headers, the last two characters of doc numbers).

INSERT INTO msdivisi (kodedivisi, namadivisi) VALUES ('PUSAT', 'PUSAT');

INSERT INTO mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi, dlt)
VALUES ('ADMIN', 'ADMIN', 'admin', 'OWNER', 'PUSAT', '0');

-- Support period, as an installed customer has it: it starts on the day of installation and
-- runs 365 days. FLOGIN only shows the days left ("Massa Support :: n Hari"); it does not refuse
-- a login when they run out.
INSERT INTO mssupport (tanggal, support) VALUES (CURDATE(), 365);

-- Stock switches, all off: 1 = refuse selling more than the stock, 2 = active items only,
-- 3 = cashier price check against the buying price.
INSERT INTO mssettingstock (id, status) VALUES (1, '0'), (2, '0'), (3, '0');

-- VAT 10 % (the rate the editors compute with), prices include it.
INSERT INTO msppn (id, ppn, metodeppn) VALUES (1, 10.00, 'INCLUSIVE');

-- The passkey that deletions ask for (README).
INSERT INTO mspasskey (passkey) VALUES ('hapus123');
INSERT INTO msautowa (ID, auto, nama, alamat, header, footer) VALUES (1, '0', '0', '0', '', '');

-- Chart of accounts: the accounts the posting setup below and the lookups need (cash/bank 11...,
-- savings 2..., names holding Hutang, Piutang, Modal and Voucher).
INSERT INTO msakun (kodeakun, namaakun, judul, subjudul, normal) VALUES
('1101', 'Kas', 'AKTIVA', 'KAS DAN BANK', 'D'),
('1102', 'Bank', 'AKTIVA', 'KAS DAN BANK', 'D'),
('1201', 'Piutang Dagang', 'AKTIVA', 'PIUTANG', 'D'),
('1202', 'Piutang Pinjaman Anggota', 'AKTIVA', 'PIUTANG', 'D'),
('1203', 'Piutang Denda', 'AKTIVA', 'PIUTANG', 'D'),
('1301', 'Persediaan Barang', 'AKTIVA', 'PERSEDIAAN', 'D'),
('1401', 'PPN Masukan', 'AKTIVA', 'PAJAK DIBAYAR DIMUKA', 'D'),
('2101', 'Hutang Dagang', 'KEWAJIBAN', 'HUTANG LANCAR', 'K'),
('2102', 'PPN Keluaran', 'KEWAJIBAN', 'HUTANG PAJAK', 'K'),
('2103', 'Hutang Voucher', 'KEWAJIBAN', 'HUTANG LANCAR', 'K'),
('2104', 'Hutang Asuransi', 'KEWAJIBAN', 'HUTANG LANCAR', 'K'),
('2105', 'Hutang Bunga Simpanan', 'KEWAJIBAN', 'HUTANG LANCAR', 'K'),
('2201', 'Simpanan Anggota', 'KEWAJIBAN', 'SIMPANAN', 'K'),
('3101', 'Modal', 'MODAL', 'MODAL', 'K'),
('3201', 'Laba Rugi Berjalan', 'MODAL', 'LABA RUGI', 'K'),
('4101', 'Penjualan', 'PENDAPATAN', 'PENJUALAN', 'K'),
('4102', 'Potongan Penjualan', 'PENDAPATAN', 'PENJUALAN', 'D'),
('4103', 'Retur Penjualan', 'PENDAPATAN', 'PENJUALAN', 'D'),
('4201', 'Pendapatan Lain-lain', 'PENDAPATAN', 'PENDAPATAN LAIN', 'K'),
('4202', 'Pendapatan Administrasi Pinjaman', 'PENDAPATAN', 'PENDAPATAN LAIN', 'K'),
('4203', 'Pendapatan Bunga Pinjaman', 'PENDAPATAN', 'PENDAPATAN LAIN', 'K'),
('4204', 'Pendapatan Denda', 'PENDAPATAN', 'PENDAPATAN LAIN', 'K'),
('4205', 'Pendapatan Jasa Klinik', 'PENDAPATAN', 'PENDAPATAN LAIN', 'K'),
('5101', 'Harga Pokok Penjualan', 'BEBAN', 'HARGA POKOK', 'D'),
('5102', 'Potongan Pembelian', 'BEBAN', 'HARGA POKOK', 'K'),
('6101', 'Biaya Angkut', 'BEBAN', 'BEBAN USAHA', 'D'),
('6102', 'Beban Bunga Simpanan', 'BEBAN', 'BEBAN USAHA', 'D'),
('6103', 'Selisih Persediaan', 'BEBAN', 'BEBAN USAHA', 'D');

-- The (form, deskripsi) pairs every posting job looks up.
INSERT INTO mssetupakun (form, deskripsi, kodeakun, tanggaledit) VALUES
('PENJUALAN', 'KODE AKUN BIAYA', '4201', NOW()),
('PENJUALAN', 'KODE AKUN PPN', '2102', NOW()),
('PENJUALAN', 'KODE AKUN POTONGAN', '4102', NOW()),
('PENJUALAN', 'KODE AKUN BAYAR', '1201', NOW()),
('PEMBELIAN', 'KODE AKUN BIAYA', '6101', NOW()),
('PEMBELIAN', 'KODE AKUN PPN', '1401', NOW()),
('PEMBELIAN', 'KODE AKUN POTONGAN', '5102', NOW()),
('PEMBELIAN', 'KODE AKUN BAYAR', '2101', NOW()),
('RETUR PEMBELIAN', 'KODE AKUN BIAYA', '6101', NOW()),
('RETUR PEMBELIAN', 'KODE AKUN PPN', '1401', NOW()),
('RETUR PEMBELIAN', 'KODE AKUN BAYAR', '2101', NOW()),
('RETUR PENJUALAN', 'KODE AKUN RETUR', '4103', NOW()),
('RETUR PENJUALAN', 'KODE AKUN PPN', '2102', NOW()),
('RETUR PENJUALAN', 'KODE AKUN BIAYA', '4201', NOW()),
('PEMBAYARAN HUTANG', 'KODE AKUN POTONGAN', '5102', NOW()),
('PEMBAYARAN HUTANG', 'KODE AKUN BIAYA', '6101', NOW()),
('PEMBAYARAN PIUTANG', 'KODE AKUN POTONGAN', '4102', NOW()),
('PEMBAYARAN PIUTANG', 'KODE AKUN BIAYA', '6101', NOW()),
('KASIR', 'KODE AKUN TUNAI', '1101', NOW()),
('KASIR', 'KODE AKUN KREDIT', '1201', NOW()),
('KASIR', 'KODE AKUN EDC', '1102', NOW()),
('KASIR', 'KODE AKUN LAIN LAIN', '1102', NOW()),
('KASIR', 'KODE AKUN VOUCHER', '2103', NOW()),
('LABA RUGI BERJALAN', 'NERACA', '3201', NOW()),
('HITUNG FISIK', 'D', '1301', NOW()),
('HITUNG FISIK', 'K', '6103', NOW()),
('HITUNG BUNGA', 'KODE AKUN HUTANG BUNGA', '2105', NOW()),
('HITUNG BUNGA', 'KODE AKUN BEBAN BUNGA', '6102', NOW()),
('PINJAMAN', 'KODE AKUN PLATFORM', '1202', NOW()),
('PINJAMAN', 'KODE AKUN BIAYA ADMIN', '4202', NOW()),
('PINJAMAN', 'KODE AKUN ASURANSI', '2104', NOW()),
('PINJAMAN', 'KODE AKUN VOUCHER', '2103', NOW()),
('PEMBAYARAN ANGSURAN', 'KODE AKUN PLATFORM', '1202', NOW()),
('PEMBAYARAN ANGSURAN', 'KODE AKUN PENDAPATAN BUNGA', '4203', NOW()),
('PERHITUNGAN DENDA', 'KODE AKUN PENGHASILAN', '4204', NOW()),
('PERHITUNGAN DENDA', 'KODE AKUN PIUTANG', '1203', NOW()),
('PEMBAYARAN DENDA', 'KODE AKUN PIUTANG', '1203', NOW());

-- GDNG03 is the cashier's hard-coded location; it is also the division's location for
-- purchases and returns.
INSERT INTO mslokasi (kodelokasi, lokasi, kodedivisi) VALUES ('GDNG03', 'GUDANG TOKO', 'PUSAT');

-- T00001 is the default price tier.
INSERT INTO mstingkatharga (kodetingkat, tingkatharga, persen) VALUES ('T00001', 'HARGA UMUM', 0);

INSERT INTO mssupplier (kodesupplier, namasupplier, alamat, telp) VALUES ('SUP001', 'SUPPLIER UMUM', '', '');

-- SLS001 is hard-coded for cashier sales and opening receivables.
INSERT INTO mssales (kodesales, namasales, kodejalur, status) VALUES ('SLS001', 'SALES UMUM', 'J001', 'AKTIF');

-- C001 is the cashier's walk-in customer, P00001 the default of a parked (pending) sale.
INSERT INTO mspelanggan (kodepelanggan, namapelanggan, alamat, telp, jalursales, kodetingkat, limithari) VALUES
('C001', 'PELANGGAN UMUM', '', '', 'J001', 'T00001', 0),
('P00001', 'PELANGGAN PENDING', '', '', 'J001', 'T00001', 0);

-- One item (codes are 10 characters: FSETTINGHARGA cuts them at 10) with its base unit price.
INSERT INTO msbarang (kodebarang, barcode, namabarang, kategori, merk, satuan, satuandefault, hj, hpp,
                      ppn, aktif, jenis, kodesupplier, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan,
                      batchnumber)
VALUES ('BRG0000001', '8990000000017', 'BARANG CONTOH', 'UMUM', 'UMUM', 'PCS', 'PCS', 12000, 10000,
        'N', 'AKTIF', 'BARANG', 'SUP001', '4101', '5101', '1301', 'N');

INSERT INTO msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat, ID)
VALUES ('BRG0000001', 'PCS', 1, 10000, 12000, 'T00001', 'BRG0000001-A0');

-- Savings and loans.
INSERT INTO msjenissimpanan (kodejenissimpanan, jenissimpanan, minimal, persen, kunci, kodeakunsimpan, tanggaledit)
VALUES ('J00001', 'SIMPANAN SUKARELA', 0, 3, '0', '2201', NOW());

INSERT INTO msanggota (KodeAnggota, info, NamaAnggota, UnitKerja, Alamat, Telp, NomorKtp, tanggalmasuk, status, tma)
VALUES ('A00001', '', 'ANGGOTA CONTOH', 'UMUM', '', '', '', CURDATE(), 'AKTIF', '');

INSERT INTO mspeminjam (kodepeminjam, namapeminjam, alamat) VALUES ('PM0001', 'PEMINJAM CONTOH', '');

-- Clinic.
INSERT INTO msdokter (kodedokter, namadokter, spesialis, alamatdokter, wa1, wa2, aktif, groupdokter)
VALUES ('DR001', 'DOKTER UMUM', 'UMUM', '', '', '', 'Y', 'UMUM');

INSERT INTO mspasien (kodepasien, namapasien, tempatlahir, tanggallahir, jeniskelamin, alamatpasien,
                      namaorangtua, wa1, wa2, kodedokter)
VALUES ('PS0001', 'PASIEN CONTOH', '', '2000-01-01', '', '', '', '', '', 'DR001');

INSERT INTO mstindakkan (kodetindakkan, tindakkan, biaya, ppn, total, kodeakunpendapatan, kodeakunppn)
VALUES ('TD001', 'KONSULTASI UMUM', 50000, 0, 50000, '4205', '2102');
