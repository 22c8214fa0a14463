-- TALDEDOR database schema (MariaDB 10.3+).
-- Written from the SQL of TALDEDOR/src: every table that code reads or writes, with the
-- columns it uses, and every vw... view it reads. Load into an empty database with the server
-- settings of setup-db.sh (non-strict sql_mode, utf8mb4_general_ci, InnoDB).
-- Conventions: codes varchar(30), money decimal(18,2), quantities decimal(18,4); columns the code
-- reads without a NULL check default to '' or 0; every dlt is char(1) NOT NULL DEFAULT '0'.
-- Header keys are the client-generated document codes; detail rows get an id where code reads one.

-- ---------------------------------------------------------------------------------------------
-- System: users, login, rights, settings
-- ---------------------------------------------------------------------------------------------
CREATE TABLE msdivisi (
  kodedivisi varchar(30) NOT NULL,
  namadivisi varchar(50) DEFAULT '',
  PRIMARY KEY (kodedivisi)
) ENGINE=InnoDB;

CREATE TABLE mspengguna (
  kodepengguna varchar(30) NOT NULL,
  namapengguna varchar(50) DEFAULT '',
  password varchar(100) DEFAULT '',
  hakakses varchar(30) DEFAULT '',
  kodedivisi varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepengguna)
) ENGINE=InnoDB;

CREATE TABLE mslogin (
  kodepengguna varchar(30) DEFAULT '',
  logintime datetime NULL,
  namahost varchar(100) DEFAULT '',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE mssupport (
  tanggal date NULL,
  support int DEFAULT 0
) ENGINE=InnoDB;

-- The same definition Form1.cekppn creates when the table is missing.
CREATE TABLE msppn (
  id int(11) NOT NULL,
  ppn decimal(18,2) NULL DEFAULT 0,
  metodeppn varchar(20) NULL DEFAULT 'INCLUSIVE',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE mssettingstock (
  id int NOT NULL,
  status char(1) DEFAULT '0',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE tr_form_akses (
  kodepengguna varchar(30) DEFAULT '',
  FORM varchar(100) DEFAULT '',
  LIHAT int DEFAULT 0,
  KEY (kodepengguna)
) ENGINE=InnoDB;

CREATE TABLE modul_akses (
  kodepengguna varchar(30) DEFAULT '',
  MODUL varchar(50) DEFAULT '',
  LIHAT int DEFAULT 0,
  KEY (kodepengguna)
) ENGINE=InnoDB;

-- Edit history, written as "insert xyz (...)".
CREATE TABLE xyz (
  kodepengguna varchar(30) DEFAULT '',
  namapengguna varchar(50) DEFAULT '',
  kodetransaksi varchar(50) DEFAULT '',
  status varchar(255) DEFAULT '',
  jumlahedit int DEFAULT 0,
  tanggal datetime NULL,
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodetransaksi)
) ENGINE=InnoDB;

CREATE TABLE mspasskey (
  passkey varchar(100) DEFAULT ''
) ENGINE=InnoDB;

CREATE TABLE msautowa (
  ID int NOT NULL,
  auto char(1) DEFAULT '0',
  nama char(1) DEFAULT '0',
  alamat char(1) DEFAULT '0',
  header varchar(1000) DEFAULT '',
  footer varchar(1000) DEFAULT '',
  PRIMARY KEY (ID)
) ENGINE=InnoDB;

CREATE TABLE mstutupbuku (
  bulan varchar(2) DEFAULT '',
  tahun varchar(4) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0'
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Chart of accounts and the default account of each posting job
-- ---------------------------------------------------------------------------------------------
CREATE TABLE msakun (
  kodeakun varchar(30) NOT NULL,
  namaakun varchar(100) DEFAULT '',
  judul varchar(100) DEFAULT '',
  subjudul varchar(100) DEFAULT '',
  normal char(1) DEFAULT 'D',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodeakun)
) ENGINE=InnoDB;

CREATE TABLE mssetupakun (
  form varchar(50) DEFAULT '',
  deskripsi varchar(50) DEFAULT '',
  kodeakun varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (form, deskripsi)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Items, prices, locations
-- ---------------------------------------------------------------------------------------------
CREATE TABLE msbarang (
  kodebarang varchar(30) NOT NULL,
  barcode varchar(50) DEFAULT '',
  namabarang varchar(150) DEFAULT '',
  kategori varchar(50) DEFAULT '',
  merk varchar(50) DEFAULT '',
  satuan varchar(20) DEFAULT '',
  satuandefault varchar(20) DEFAULT '',
  hj decimal(18,2) DEFAULT 0,
  hpp decimal(18,2) DEFAULT 0,
  stockminimum decimal(18,4) DEFAULT 0,
  ppn char(1) DEFAULT 'N',
  aktif varchar(10) DEFAULT 'AKTIF',
  jenis varchar(20) DEFAULT '',
  kodesupplier varchar(30) DEFAULT '',
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  batchnumber char(1) DEFAULT 'N',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodebarang),
  KEY (barcode)
) ENGINE=InnoDB;

-- ID is text (code + "-A" + row) and repeats across price tiers, so it is not a key.
CREATE TABLE msbarangkonversi (
  kodebarang varchar(30) DEFAULT '',
  satuan varchar(20) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  hbkonversi decimal(18,2) DEFAULT 0,
  hjkonversi decimal(18,2) DEFAULT 0,
  kodetingkat varchar(30) DEFAULT '',
  ID varchar(64) NULL,
  dlt char(1) NOT NULL DEFAULT '0',
  KEY (kodebarang, satuan)
) ENGINE=InnoDB;

CREATE TABLE msbarangbatchnumber (
  id int NOT NULL AUTO_INCREMENT,
  kodetransaksi varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  batchnumber varchar(50) DEFAULT '',
  tanggalproduksi date NULL,
  tanggalexpired date NULL,
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  aktif char(1) DEFAULT '1',
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  PRIMARY KEY (id),
  KEY (kodetransaksi, kodebarang)
) ENGINE=InnoDB;

CREATE TABLE mslokasi (
  kodelokasi varchar(30) NOT NULL,
  lokasi varchar(100) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodelokasi)
) ENGINE=InnoDB;

CREATE TABLE mstingkatharga (
  kodetingkat varchar(30) NOT NULL,
  tingkatharga varchar(50) DEFAULT '',
  persen decimal(18,2) DEFAULT 0,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodetingkat)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Purchasing
-- ---------------------------------------------------------------------------------------------
CREATE TABLE mssupplier (
  kodesupplier varchar(30) NOT NULL,
  namasupplier varchar(100) DEFAULT '',
  alamat varchar(255) DEFAULT '',
  telp varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodesupplier)
) ENGINE=InnoDB;

CREATE TABLE trpoheader (
  kodepo varchar(30) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  kodesupplier varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  subtotal decimal(18,2) DEFAULT 0,
  pajak decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodedivisi varchar(50) DEFAULT '',
  kodepi varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepo)
) ENGINE=InnoDB;

CREATE TABLE trpodetail (
  kodepo varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  kodelokasi varchar(30) DEFAULT '',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodepo)
) ENGINE=InnoDB;

-- kodeasli stays NULL by default: vwpiheader "kodeasli is null" marks opening balances.
CREATE TABLE trpiheader (
  kodepi varchar(30) NOT NULL,
  kodeasli varchar(50) NULL DEFAULT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  kodesupplier varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  tanggalfaktur datetime NULL,
  tanggaljatuhtempo date NULL,
  tanggalmasuk datetime NULL,
  kodeakunbiaya varchar(30) DEFAULT '',
  kodeakunpajak varchar(30) DEFAULT '',
  kodeakuntotal varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  subtotal decimal(18,2) DEFAULT 0,
  dpp decimal(18,2) DEFAULT 0,
  pajak decimal(18,2) DEFAULT 0,
  netto decimal(18,2) DEFAULT 0,
  DLT char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepi)
) ENGINE=InnoDB;

-- ID is text: FEDITPEMBELIAN leaves it to the default, FINPUTHUTANGAWAL writes the kodepi,
-- FIFO layers compare CAST(ID AS CHAR) with source_detail_id.
CREATE TABLE trpidetail (
  kodepi varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  kodeakunpotongan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  kodelokasi varchar(30) DEFAULT '',
  sisastock decimal(18,4) DEFAULT 0,
  hbterakhir decimal(18,2) DEFAULT 0,
  hpp decimal(18,2) DEFAULT 0,
  ID varchar(64) NOT NULL DEFAULT (UUID()),
  DLT char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (ID),
  KEY (kodepi)
) ENGINE=InnoDB;

CREATE TABLE trprheader (
  kodepr varchar(30) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  tanggalfaktur datetime NULL,
  kodesupplier varchar(30) DEFAULT '',
  kodepi varchar(30) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  subtotal decimal(18,2) DEFAULT 0,
  pajak decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodeakunbiaya varchar(30) DEFAULT '',
  kodeakunpajak varchar(30) DEFAULT '',
  kodeakuntotal varchar(30) DEFAULT '',
  kodeakunretur varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  nomorfaktur varchar(50) DEFAULT '',
  kodeasli varchar(50) DEFAULT '',
  tanggalpajak date NULL,
  nopembelian varchar(50) DEFAULT '',
  PRIMARY KEY (kodepr)
) ENGINE=InnoDB;

CREATE TABLE trprdetail (
  kodepr varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  kodelokasi varchar(30) DEFAULT '',
  ID int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (ID),
  KEY (kodepr)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Sales, cashier, receivables
-- ---------------------------------------------------------------------------------------------
CREATE TABLE mspelanggan (
  kodepelanggan varchar(30) NOT NULL,
  namapelanggan varchar(100) DEFAULT '',
  alamat varchar(255) DEFAULT '',
  telp varchar(50) DEFAULT '',
  jalursales varchar(30) DEFAULT '',
  kodetingkat varchar(30) DEFAULT '',
  limithari int DEFAULT 0,
  kodeanggota varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepelanggan)
) ENGINE=InnoDB;

CREATE TABLE mssales (
  kodesales varchar(30) NOT NULL,
  namasales varchar(100) DEFAULT '',
  kodejalur varchar(30) DEFAULT '',
  status varchar(10) DEFAULT 'AKTIF',
  PRIMARY KEY (kodesales)
) ENGINE=InnoDB;

CREATE TABLE msvoucher (
  kodevoucher varchar(30) NOT NULL,
  tanggal date NULL,
  exp date NULL,
  nominal decimal(18,2) DEFAULT 0,
  keterangan varchar(255) DEFAULT '',
  status char(1) DEFAULT 'N',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodevoucher)
) ENGINE=InnoDB;

CREATE TABLE trsoheader (
  kodeso varchar(30) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  kodepelanggan varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  subtotal decimal(18,2) DEFAULT 0,
  pajak decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodesi varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodeso)
) ENGINE=InnoDB;

CREATE TABLE trsodetail (
  kodeso varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  hbkonversi decimal(18,2) DEFAULT 0,
  kodelokasi varchar(30) DEFAULT '',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodeso)
) ENGINE=InnoDB;

CREATE TABLE trsiheader (
  kodesi varchar(30) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  kodepelanggan varchar(30) DEFAULT '',
  kodesales varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  tanggalfaktur datetime NULL,
  tanggaljatuhtempo date NULL,
  kodeakunpajak varchar(30) DEFAULT '',
  kodeakunbiaya varchar(30) DEFAULT '',
  kodeakuntotal varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  idpendaftaran varchar(30) NULL,
  kodepasien varchar(30) DEFAULT '',
  DLT char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodesi),
  KEY (kodepelanggan),
  KEY (idpendaftaran)
) ENGINE=InnoDB;

-- ID is text (FEDITPENJUALAN leaves it to the default, the cashier and the opening receivables
-- write their own); tutuphpp = 1 marks a line whose cost the close-time FIFO check covers.
CREATE TABLE trsidetail (
  kodesi varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  kodeakunpotongan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  hbkonversi decimal(18,2) DEFAULT 0,
  kodelokasi varchar(30) DEFAULT '',
  ID varchar(64) NOT NULL DEFAULT (UUID()),
  DLT char(1) NOT NULL DEFAULT '0',
  tutuphpp tinyint NOT NULL DEFAULT 0,
  PRIMARY KEY (ID),
  KEY (kodesi)
) ENGINE=InnoDB;

CREATE TABLE trsrheader (
  kodesr varchar(30) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  tanggalfaktur datetime NULL,
  kodepelanggan varchar(30) DEFAULT '',
  kodesi varchar(30) DEFAULT '',
  kodesales varchar(30) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  subtotal decimal(18,2) DEFAULT 0,
  pajak decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodeakunbiaya varchar(30) DEFAULT '',
  kodeakunpajak varchar(30) DEFAULT '',
  kodeakuntotal varchar(30) DEFAULT '',
  kodeakunretur varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodesr)
) ENGINE=InnoDB;

CREATE TABLE trsrdetail (
  kodesr varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  hargasatuan decimal(18,2) DEFAULT 0,
  diskon1 decimal(18,2) DEFAULT 0,
  diskon2 decimal(18,2) DEFAULT 0,
  diskon3 decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  hargatotal decimal(18,2) DEFAULT 0,
  PPN char(1) DEFAULT 'N',
  pajakdetail decimal(18,2) DEFAULT 0,
  kodeakunpenjualan varchar(30) DEFAULT '',
  kodeakunhpp varchar(30) DEFAULT '',
  kodeakunpersediaan varchar(30) DEFAULT '',
  konversi decimal(18,4) DEFAULT 1,
  kodelokasi varchar(30) DEFAULT '',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodesr)
) ENGINE=InnoDB;

CREATE TABLE trshheader (
  kodesh varchar(30) NOT NULL,
  tanggal datetime NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  subtotal decimal(18,2) DEFAULT 0,
  potongan decimal(18,2) DEFAULT 0,
  bayar decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  denganbg char(1) DEFAULT '0',
  kodeakunpotongan varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  PRIMARY KEY (kodesh)
) ENGINE=InnoDB;

-- tanggal holds the invoice date as the list shows it (client text), so it is kept as text.
CREATE TABLE trshdetail (
  kodesh varchar(30) DEFAULT '',
  kodesi varchar(30) DEFAULT '',
  tanggal varchar(30) DEFAULT '',
  namapelanggan varchar(100) DEFAULT '',
  totalfaktur decimal(18,2) DEFAULT 0,
  returan decimal(18,2) DEFAULT 0,
  totalbayar decimal(18,2) DEFAULT 0,
  bayar decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodesh),
  KEY (kodesi)
) ENGINE=InnoDB;

CREATE TABLE trbgmasuk (
  kodebg varchar(50) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaljatuhtempo date NULL,
  kepada varchar(100) DEFAULT '',
  nominal decimal(18,2) DEFAULT 0,
  kodesh varchar(30) DEFAULT '',
  kodeakun varchar(30) DEFAULT '',
  status varchar(20) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodebg)
) ENGINE=InnoDB;

CREATE TABLE trrtpheader (
  kodertp varchar(30) NOT NULL,
  tanggal datetime NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  total decimal(18,2) DEFAULT 0,
  status char(1) DEFAULT '0',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodertp)
) ENGINE=InnoDB;

CREATE TABLE trrtpdetail (
  kodertp varchar(30) DEFAULT '',
  kodesi varchar(30) DEFAULT '',
  tanggal datetime NULL,
  namapelanggan varchar(100) DEFAULT '',
  totalfaktur decimal(18,2) DEFAULT 0,
  returan decimal(18,2) DEFAULT 0,
  totalbayar decimal(18,2) DEFAULT 0,
  bayar decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  KEY (kodertp)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Stock: physical count, FIFO layers and issues, stock ledger
-- ---------------------------------------------------------------------------------------------
CREATE TABLE trhitungfisikheader (
  kodehf varchar(30) NOT NULL,
  tanggal datetime NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  total decimal(18,2) DEFAULT 0,
  keterangan varchar(255) DEFAULT '',
  kodeakun varchar(30) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  PRIMARY KEY (kodehf)
) ENGINE=InnoDB;

CREATE TABLE trhitungfisikdetail (
  kodehf varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  kodelokasi varchar(30) DEFAULT '',
  qtyawal decimal(18,4) DEFAULT 0,
  qtyfisik decimal(18,4) DEFAULT 0,
  selisih decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  harga decimal(18,2) DEFAULT 0,
  totalharga decimal(18,2) DEFAULT 0,
  konversi decimal(18,4) DEFAULT 1,
  kodeakun varchar(30) DEFAULT '',
  ID varchar(64) NOT NULL DEFAULT (UUID()),
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (ID),
  KEY (kodehf)
) ENGINE=InnoDB;

CREATE TABLE trfifo_layer (
  layer_id bigint NOT NULL AUTO_INCREMENT,
  tanggal_masuk datetime NULL,
  kodebarang varchar(30) DEFAULT '',
  kodelokasi varchar(30) DEFAULT '',
  source_type varchar(20) DEFAULT '',
  source_no varchar(30) DEFAULT '',
  source_detail_id varchar(64) DEFAULT '',
  qty_awal decimal(18,4) DEFAULT 0,
  qty_sisa decimal(18,4) DEFAULT 0,
  hpp_unit decimal(18,4) DEFAULT 0,
  status_layer varchar(10) DEFAULT 'OPEN',
  created_at datetime NULL,
  created_by varchar(30) DEFAULT '',
  updated_at datetime NULL,
  updated_by varchar(30) DEFAULT '',
  PRIMARY KEY (layer_id),
  KEY (kodebarang, kodelokasi, status_layer),
  KEY (source_type, source_no)
) ENGINE=InnoDB;

CREATE TABLE trfifo_consumption (
  consumption_id bigint NOT NULL AUTO_INCREMENT,
  tanggal_keluar datetime NULL,
  out_type varchar(20) DEFAULT '',
  out_no varchar(30) DEFAULT '',
  out_detail_id varchar(64) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  kodelokasi varchar(30) DEFAULT '',
  layer_id bigint NULL,
  qty_pakai decimal(18,4) DEFAULT 0,
  hpp_unit decimal(18,4) DEFAULT 0,
  nilai_hpp decimal(18,2) DEFAULT 0,
  created_at datetime NULL,
  created_by varchar(30) DEFAULT '',
  PRIMARY KEY (consumption_id),
  KEY (layer_id),
  KEY (out_type, out_no)
) ENGINE=InnoDB;

CREATE TABLE trstock_movement (
  tanggal datetime NULL,
  transaksi_type varchar(20) DEFAULT '',
  transaksi_no varchar(30) DEFAULT '',
  ref_detail_id varchar(64) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  kodelokasi varchar(30) DEFAULT '',
  qty_in decimal(18,4) DEFAULT 0,
  qty_out decimal(18,4) DEFAULT 0,
  nilai_in decimal(18,2) DEFAULT 0,
  nilai_out decimal(18,2) DEFAULT 0,
  created_at datetime NULL,
  created_by varchar(30) DEFAULT '',
  id bigint NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodebarang, kodelokasi),
  KEY (transaksi_no)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Journal
-- ---------------------------------------------------------------------------------------------
CREATE TABLE trjurnalheader (
  kodejurnal varchar(30) NOT NULL,
  tanggal datetime NULL,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  keterangan varchar(255) DEFAULT '',
  D decimal(18,2) DEFAULT 0,
  K decimal(18,2) DEFAULT 0,
  kodepengguna varchar(30) DEFAULT '',
  subjek varchar(100) DEFAULT '',
  jurnal varchar(20) DEFAULT '',
  tipe varchar(20) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  PRIMARY KEY (kodejurnal)
) ENGINE=InnoDB;

CREATE TABLE trjurnaldetail (
  kodejurnal varchar(30) DEFAULT '',
  kodeakun varchar(30) DEFAULT '',
  D decimal(18,2) DEFAULT 0,
  K decimal(18,2) DEFAULT 0,
  kodedivisi varchar(30) DEFAULT '',
  ID int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (ID),
  KEY (kodejurnal)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Savings and loans
-- ---------------------------------------------------------------------------------------------
CREATE TABLE msanggota (
  KodeAnggota varchar(30) NOT NULL,
  info varchar(255) DEFAULT '',
  NamaAnggota varchar(100) DEFAULT '',
  UnitKerja varchar(100) DEFAULT '',
  Alamat varchar(255) DEFAULT '',
  Telp varchar(50) DEFAULT '',
  NomorKtp varchar(30) DEFAULT '',
  tanggalmasuk date NULL,
  status varchar(20) DEFAULT '',
  tma varchar(50) DEFAULT '',
  PRIMARY KEY (KodeAnggota)
) ENGINE=InnoDB;

CREATE TABLE msjenissimpanan (
  kodejenissimpanan varchar(30) NOT NULL,
  jenissimpanan varchar(100) DEFAULT '',
  minimal decimal(18,2) DEFAULT 0,
  persen decimal(18,2) DEFAULT 0,
  kunci char(1) DEFAULT '0',
  kodeakunsimpan varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  PRIMARY KEY (kodejenissimpanan)
) ENGINE=InnoDB;

-- Deposits. The columns mirror trtarikkan.
CREATE TABLE trsimpanan (
  kodesimpanan varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodejenissimpanan varchar(30) DEFAULT '',
  kodeanggota varchar(30) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  kodeakunsimpanan varchar(30) DEFAULT '',
  kodeakunbayar varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  PRIMARY KEY (kodesimpanan)
) ENGINE=InnoDB;

CREATE TABLE trtarikkan (
  kodetarikkan varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodejenissimpanan varchar(30) DEFAULT '',
  kodeanggota varchar(30) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  kodeakunsimpanan varchar(30) DEFAULT '',
  kodeakunbayar varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  PRIMARY KEY (kodetarikkan)
) ENGINE=InnoDB;

CREATE TABLE trbungaheader (
  kodebunga varchar(30) NOT NULL,
  tahun varchar(4) DEFAULT '',
  bulan varchar(3) DEFAULT '',
  kodeakunkeluar varchar(30) DEFAULT '',
  kodeakunbeban varchar(30) DEFAULT '',
  totalsaldo decimal(18,2) DEFAULT 0,
  totalbunga decimal(18,2) DEFAULT 0,
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  PRIMARY KEY (kodebunga)
) ENGINE=InnoDB;

CREATE TABLE trbunga (
  kodebunga varchar(30) DEFAULT '',
  tanggal datetime NULL,
  kodejenissimpanan varchar(30) DEFAULT '',
  kodeanggota varchar(30) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  tanggaledit datetime NULL,
  KEY (kodebunga)
) ENGINE=InnoDB;

CREATE TABLE mspeminjam (
  kodepeminjam varchar(30) NOT NULL,
  namapeminjam varchar(100) DEFAULT '',
  alamat varchar(255) DEFAULT '',
  PRIMARY KEY (kodepeminjam)
) ENGINE=InnoDB;

CREATE TABLE trpinjaman (
  kodepinjaman varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodepeminjam varchar(30) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  lamabulan decimal(18,2) DEFAULT 0,
  bunga decimal(18,2) DEFAULT 0,
  angsuranpokok decimal(18,2) DEFAULT 0,
  angsuranbunga decimal(18,2) DEFAULT 0,
  totalangsuran decimal(18,2) DEFAULT 0,
  kodeakunkeluar varchar(30) DEFAULT '',
  tanggalpembayaran date NULL,
  tanggaledit datetime NULL,
  persenadm decimal(18,2) DEFAULT 0,
  biayaadm decimal(18,2) DEFAULT 0,
  kodeakunadm varchar(30) DEFAULT '',
  asuransi decimal(18,2) DEFAULT 0,
  kodeakunasuransi varchar(30) DEFAULT '',
  belanja decimal(18,2) DEFAULT 0,
  kodeakunbelanja varchar(30) DEFAULT '',
  terima decimal(18,2) DEFAULT 0,
  kodeakunterima varchar(30) DEFAULT '',
  PRIMARY KEY (kodepinjaman)
) ENGINE=InnoDB;

CREATE TABLE trangsuran (
  kodepinjaman varchar(30) DEFAULT '',
  kodepeminjam varchar(30) DEFAULT '',
  tanggal datetime NULL,
  tanggalangsuran date NULL,
  angsuranpokok decimal(18,2) DEFAULT 0,
  angsuranbunga decimal(18,2) DEFAULT 0,
  totalangsuran decimal(18,2) DEFAULT 0,
  status varchar(10) DEFAULT 'KREDIT',
  angsuranke int DEFAULT 0,
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodepinjaman, angsuranke),
  KEY (kodepeminjam)
) ENGINE=InnoDB;

CREATE TABLE trpembayaranangsuran (
  kodepembayaran varchar(30) NOT NULL,
  tanggal date NULL,
  kodepeminjam varchar(30) DEFAULT '',
  total decimal(18,2) DEFAULT 0,
  bayar decimal(18,2) DEFAULT 0,
  kembalian decimal(18,2) DEFAULT 0,
  akunkasmasuk varchar(30) DEFAULT '',
  PRIMARY KEY (kodepembayaran)
) ENGINE=InnoDB;

-- tanggalangsuran holds the date as the grid shows it (client text), so it is kept as text.
CREATE TABLE trpembayaranangsurandetail (
  kodepembayaran varchar(30) DEFAULT '',
  kodepinjaman varchar(30) DEFAULT '',
  tanggalangsuran varchar(30) DEFAULT '',
  angsuranpokok decimal(18,2) DEFAULT 0,
  angsuranbunga decimal(18,2) DEFAULT 0,
  totalangsuran decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  angsuranke int DEFAULT 0,
  kodeakunbunga varchar(30) DEFAULT '',
  KEY (kodepembayaran)
) ENGINE=InnoDB;

CREATE TABLE trdendaheader (
  kodedenda varchar(30) NOT NULL,
  tanggal datetime NULL,
  totaldenda decimal(18,2) DEFAULT 0,
  kodeakundenda varchar(30) DEFAULT '',
  kodeakunpenghasilan varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  PRIMARY KEY (kodedenda)
) ENGINE=InnoDB;

-- tanggal holds the date as the grid shows it (client text), so it is kept as text.
CREATE TABLE trdendadetail (
  kodedenda varchar(30) DEFAULT '',
  kodepeminjam varchar(30) DEFAULT '',
  angsuranke int DEFAULT 0,
  tanggal varchar(30) DEFAULT '',
  tunggakanpokok decimal(18,2) DEFAULT 0,
  tunggakanbunga decimal(18,2) DEFAULT 0,
  totaltunggakan decimal(18,2) DEFAULT 0,
  denda decimal(18,2) DEFAULT 0,
  tanggaledit datetime NULL,
  status varchar(10) DEFAULT 'KREDIT',
  KEY (kodedenda),
  KEY (kodepeminjam)
) ENGINE=InnoDB;

CREATE TABLE trpembayarandenda (
  kodepembayarandenda varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodepeminjam varchar(30) DEFAULT '',
  total decimal(18,2) DEFAULT 0,
  kodeakunkas varchar(30) DEFAULT '',
  kodeakunpiutang varchar(30) DEFAULT '',
  tanggaledit datetime NULL,
  PRIMARY KEY (kodepembayarandenda)
) ENGINE=InnoDB;

CREATE TABLE trpembayarandendadetail (
  kodepembayarandenda varchar(30) DEFAULT '',
  kodedenda varchar(30) DEFAULT '',
  angsuranke int DEFAULT 0,
  denda decimal(18,2) DEFAULT 0,
  KEY (kodepembayarandenda)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Clinic
-- ---------------------------------------------------------------------------------------------
CREATE TABLE msdokter (
  kodedokter varchar(30) NOT NULL,
  namadokter varchar(100) DEFAULT '',
  spesialis varchar(100) DEFAULT '',
  alamatdokter varchar(255) DEFAULT '',
  wa1 varchar(30) DEFAULT '',
  wa2 varchar(30) DEFAULT '',
  aktif char(1) DEFAULT 'Y',
  groupdokter varchar(50) DEFAULT '',
  PRIMARY KEY (kodedokter)
) ENGINE=InnoDB;

CREATE TABLE mspasien (
  kodepasien varchar(30) NOT NULL,
  namapasien varchar(100) DEFAULT '',
  tempatlahir varchar(100) DEFAULT '',
  tanggallahir date NULL,
  jeniskelamin varchar(20) DEFAULT '',
  alamatpasien varchar(255) DEFAULT '',
  namaorangtua varchar(100) DEFAULT '',
  wa1 varchar(30) DEFAULT '',
  wa2 varchar(30) DEFAULT '',
  kodedokter varchar(30) DEFAULT '',
  PRIMARY KEY (kodepasien)
) ENGINE=InnoDB;

-- select * is read by position 0-4: keep the column order.
CREATE TABLE mstindakkan (
  kodetindakkan varchar(30) NOT NULL,
  tindakkan varchar(150) DEFAULT '',
  biaya decimal(18,2) DEFAULT 0,
  ppn decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodeakunpendapatan varchar(30) DEFAULT '',
  kodeakunppn varchar(30) DEFAULT '',
  PRIMARY KEY (kodetindakkan)
) ENGINE=InnoDB;

CREATE TABLE trkonsultasiheader (
  kodekonsultasi varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodepasien varchar(30) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  kodedokter varchar(30) DEFAULT '',
  tanggalcreated datetime NULL,
  tanggaledit datetime NULL,
  kodeakunkas varchar(30) DEFAULT '',
  PRIMARY KEY (kodekonsultasi)
) ENGINE=InnoDB;

CREATE TABLE trkonsultasidetail (
  kodekonsultasi varchar(30) DEFAULT '',
  tindakkan varchar(150) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  biaya decimal(18,2) DEFAULT 0,
  ppn decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  kodetindakkan varchar(30) DEFAULT '',
  kodeakunpendapatan varchar(30) DEFAULT '',
  kodeakunppn varchar(30) DEFAULT '',
  KEY (kodekonsultasi),
  KEY (kodetindakkan)
) ENGINE=InnoDB;

-- Patient registration. The columns are the ones vwpendaftaranheader shows.
CREATE TABLE trpendaftaran (
  idpendaftaran varchar(30) NOT NULL,
  tanggal date NULL,
  jam varchar(10) DEFAULT '',
  kodepasien varchar(30) DEFAULT '',
  kodedokter varchar(30) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  tiba char(1) DEFAULT 'N',
  PRIMARY KEY (idpendaftaran)
) ENGINE=InnoDB;

-- =============================================================================================
-- Views
-- =============================================================================================

-- ---------------------------------------------------------------------------------------------
-- Stock. vw_hitung_hpp is the list of stock movements taken from the documents (purchase +,
-- purchase return -, sale -, sales return +, physical count +/- the difference), in base units
-- (qty x konversi) with the unit cost of each line. The stock views add these up.
-- ---------------------------------------------------------------------------------------------
CREATE VIEW vw_hitung_hpp AS
SELECT m.KodeTransaksi, m.Keterangan, m.tanggalfaktur, m.kodebarang, m.kodelokasi,
       CAST(m.Qty AS DECIMAL(18,4)) AS Qty, CAST(m.hargasatuan AS DECIMAL(18,4)) AS hargasatuan,
       CAST(m.Qty * m.hargasatuan AS DECIMAL(18,2)) AS total, m.id, m.tutuphpp
FROM (
  SELECT h.kodepi AS KodeTransaksi, 'PEMBELIAN' AS Keterangan, h.tanggalfaktur, d.kodebarang, d.kodelokasi,
         d.qty * COALESCE(NULLIF(d.konversi,0),1) AS Qty,
         COALESCE(d.hargatotal / NULLIF(d.qty * COALESCE(NULLIF(d.konversi,0),1),0),0) AS hargasatuan,
         CAST(d.ID AS CHAR) AS id, 0 AS tutuphpp
  FROM trpidetail d JOIN trpiheader h ON h.kodepi = d.kodepi
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT h.kodepr, 'RETUR PEMBELIAN', h.tanggalfaktur, d.kodebarang, d.kodelokasi,
         -(d.qty * COALESCE(NULLIF(d.konversi,0),1)),
         COALESCE(d.hargatotal / NULLIF(d.qty * COALESCE(NULLIF(d.konversi,0),1),0),0),
         CAST(d.ID AS CHAR), 0
  FROM trprdetail d JOIN trprheader h ON h.kodepr = d.kodepr
  UNION ALL
  SELECT h.kodesi, 'PENJUALAN', h.tanggalfaktur, d.kodebarang, d.kodelokasi,
         -(d.qty * COALESCE(NULLIF(d.konversi,0),1)),
         COALESCE(d.hbkonversi / COALESCE(NULLIF(d.konversi,0),1),0),
         CAST(d.ID AS CHAR), d.tutuphpp
  FROM trsidetail d JOIN trsiheader h ON h.kodesi = d.kodesi
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT h.kodesr, 'RETUR PENJUALAN', h.tanggalfaktur, d.kodebarang, d.kodelokasi,
         d.qty * COALESCE(NULLIF(d.konversi,0),1), COALESCE(b.hpp,0), CAST(d.id AS CHAR), 0
  FROM trsrdetail d JOIN trsrheader h ON h.kodesr = d.kodesr
  LEFT JOIN msbarang b ON b.kodebarang = d.kodebarang
  WHERE h.dlt = '0'
  UNION ALL
  SELECT h.kodehf, 'HITUNG FISIK', h.tanggal, d.kodebarang, d.kodelokasi,
         d.selisih * COALESCE(NULLIF(d.konversi,0),1), d.harga, CAST(d.ID AS CHAR), 0
  FROM trhitungfisikdetail d JOIN trhitungfisikheader h ON h.kodehf = d.kodehf
  WHERE d.dlt = '0'
) m;

-- One row per item and location: every active location (0 when nothing moved) plus any location
-- a document used. Qtyk in base units; HB = buying price of the base unit.
CREATE VIEW vwpersediaanbaranghargajual AS
SELECT b.kodebarang, b.barcode, b.namabarang, b.kategori, b.merk, q.Qtyk, b.satuan, b.hj,
       COALESCE(s.namasupplier,'') AS namasupplier, b.aktif, b.jenis, b.ppn, q.kodelokasi, b.hpp,
       b.stockminimum, q.Qtyk / NULLIF(b.stockminimum,0) AS rasio,
       COALESCE((SELECT k.hbkonversi FROM msbarangkonversi k
                 WHERE k.kodebarang = b.kodebarang AND k.konversi = 1 AND k.dlt = '0'
                 ORDER BY k.hbkonversi DESC LIMIT 1), b.hpp, 0) AS HB,
       b.satuandefault, COALESCE(l.kodedivisi,'') AS kodedivisi
FROM (
  SELECT u.kodebarang, u.kodelokasi, CAST(SUM(u.qty) AS DECIMAL(18,4)) AS Qtyk
  FROM (
    SELECT kodebarang, COALESCE(kodelokasi,'') AS kodelokasi, Qty AS qty FROM vw_hitung_hpp
    UNION ALL
    SELECT b2.kodebarang, l2.kodelokasi, 0 FROM msbarang b2 CROSS JOIN mslokasi l2 WHERE l2.dlt = '0'
  ) u
  GROUP BY u.kodebarang, u.kodelokasi
) q
JOIN msbarang b ON b.kodebarang = q.kodebarang
LEFT JOIN mssupplier s ON s.kodesupplier = b.kodesupplier
LEFT JOIN mslokasi l ON l.kodelokasi = q.kodelokasi
WHERE b.dlt = '0';

CREATE VIEW vwpersediaanbaranghargabeli AS
SELECT kodebarang, barcode, namabarang, kategori, merk, Qtyk, satuan, HB, namasupplier,
       kodelokasi, aktif, jenis
FROM vwpersediaanbaranghargajual;

-- Read by position (FLISTBARANGJUAL, FLISTBARANGKASIR): keep columns 0-14 in this order.
CREATE VIEW vwbarangjual2 AS
SELECT kodebarang AS KodeBarang, barcode AS Barcode, namabarang AS NamaBarang, kategori AS Kategori,
       merk AS Merk, Qtyk AS QtyK, satuan AS Satuan, hj AS HJ, namasupplier AS NamaSupplier,
       aktif AS Aktif, jenis AS Jenis, ppn AS PPN, kodelokasi AS KodeLokasi, hpp AS HPP,
       satuandefault, kodedivisi
FROM vwpersediaanbaranghargajual;

-- One row per movement (saldo signed, base units) dated tanggalfaktur, plus a zero row per item
-- and active location so a count as of a date lists every item.
CREATE VIEW vwstockhitungfisikpertanggal AS
SELECT b.kodebarang, b.barcode, b.namabarang, b.kategori, b.merk, u.saldo, b.satuan, p.HB AS hb,
       p.namasupplier, u.kodelokasi, b.aktif, b.jenis, u.tanggalfaktur
FROM (
  SELECT kodebarang, COALESCE(kodelokasi,'') AS kodelokasi, Qty AS saldo, tanggalfaktur FROM vw_hitung_hpp
  UNION ALL
  SELECT b2.kodebarang, l2.kodelokasi, 0, CAST('1900-01-01' AS DATETIME)
  FROM msbarang b2 CROSS JOIN mslokasi l2 WHERE l2.dlt = '0'
) u
JOIN msbarang b ON b.kodebarang = u.kodebarang
JOIN vwpersediaanbaranghargajual p ON p.kodebarang = u.kodebarang AND p.kodelokasi = u.kodelokasi
WHERE b.dlt = '0';

CREATE VIEW vwsettingharga AS
SELECT k.kodebarang, b.namabarang, b.barcode, b.kategori, b.merk, COALESCE(s.namasupplier,'') AS namasupplier,
       b.jenis, k.satuan, k.konversi, k.hbkonversi, k.hjkonversi, k.kodetingkat
FROM msbarangkonversi k
JOIN msbarang b ON b.kodebarang = k.kodebarang
LEFT JOIN mssupplier s ON s.kodesupplier = b.kodesupplier
WHERE k.dlt = '0' AND b.dlt = '0';

-- ---------------------------------------------------------------------------------------------
-- Purchasing
-- ---------------------------------------------------------------------------------------------
-- total: the invoice's netto, or for opening balances (no netto) its lines plus biaya.
CREATE VIEW vwpiheader AS
SELECT h.kodepi, h.kodeasli, h.kodesupplier, COALESCE(s.namasupplier,'') AS namasupplier,
       DATE(h.tanggalfaktur) AS tanggalfaktur, h.tanggaljatuhtempo, h.status,
       CASE WHEN COALESCE(h.netto,0) <> 0 THEN h.netto
            ELSE COALESCE(t.jumlah,0) + COALESCE(h.biaya,0) END AS total,
       h.kodeakuntotal, h.kodedivisi, h.tanggalmasuk
FROM trpiheader h
LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
LEFT JOIN (SELECT kodepi, SUM(hargatotal) AS jumlah FROM trpidetail WHERE DLT = '0' GROUP BY kodepi) t
       ON t.kodepi = h.kodepi
WHERE h.DLT = '0';

-- Open debt per unpaid invoice: its total less the purchase returns that cut it (Potong Faktur).
CREATE VIEW vwhutangdasar2 AS
SELECT v.kodepi, COALESCE(v.tanggalmasuk, v.tanggalfaktur) AS tanggalmasuk, v.kodesupplier,
       v.total - COALESCE((SELECT SUM(r.total) FROM trprheader r WHERE r.kodepi = v.kodepi),0) AS netto,
       v.namasupplier, COALESCE(s.alamat,'') AS alamat
FROM vwpiheader v
LEFT JOIN mssupplier s ON s.kodesupplier = v.kodesupplier
WHERE COALESCE(UPPER(v.status),'KREDIT') <> 'LUNAS';

-- When a PO becomes a purchase: kodeakunpotongan from the purchase setup, sisastock = the item's
-- stock now, hbterakhir = the last buying price of that unit, hpp = the item's cost.
CREATE VIEW vwpodetail AS
SELECT d.kodepo, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.diskon1, d.diskon2,
       d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail, d.kodeakunpenjualan, d.kodeakunhpp,
       d.kodeakunpersediaan, d.konversi,
       COALESCE((SELECT a.kodeakun FROM mssetupakun a WHERE a.form = 'PEMBELIAN'
                 AND a.deskripsi = 'KODE AKUN POTONGAN' ORDER BY a.id DESC LIMIT 1),'') AS kodeakunpotongan,
       d.kodelokasi,
       COALESCE((SELECT SUM(p.Qtyk) FROM vwpersediaanbaranghargajual p WHERE p.kodebarang = d.kodebarang),0) AS sisastock,
       COALESCE((SELECT k.hbkonversi FROM msbarangkonversi k WHERE k.kodebarang = d.kodebarang
                 AND k.satuan = d.satuan AND k.dlt = '0' LIMIT 1),0) AS hbterakhir,
       b.hpp, d.id
FROM trpodetail d
JOIN msbarang b ON b.kodebarang = d.kodebarang;

CREATE VIEW vwhistorihargapi AS
SELECT h.kodepi, h.tanggalfaktur, d.satuan, d.hargasatuan, h.kodesupplier, d.kodebarang
FROM trpidetail d JOIN trpiheader h ON h.kodepi = d.kodepi
WHERE h.DLT = '0' AND d.DLT = '0';

CREATE VIEW vwdatarecordprdetail AS
SELECT d.kodepr, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.diskon1, d.diskon2,
       d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail, d.kodeakunpenjualan, d.kodeakunhpp,
       d.kodeakunpersediaan, d.konversi, d.kodelokasi, d.ID
FROM trprdetail d
JOIN msbarang b ON b.kodebarang = d.kodebarang;

-- No screen of the program records supplier payments: no rows yet.
CREATE VIEW vwpembayaranhutang AS
SELECT CAST(NULL AS CHAR(30)) AS kodeph, CAST(NULL AS DATE) AS tanggal,
       CAST(0 AS DECIMAL(18,2)) AS bayardetail, '0' AS dlt
FROM DUAL WHERE 1 = 0;

-- ---------------------------------------------------------------------------------------------
-- Sales, cashier, receivables
-- ---------------------------------------------------------------------------------------------
-- total: the lines plus biaya, plus the VAT when msppn says EXCLUSIVE (INCLUSIVE prices hold it).
CREATE VIEW vwsiheader AS
SELECT h.kodesi, h.kodepelanggan, COALESCE(p.namapelanggan,'') AS namapelanggan,
       DATE(h.tanggalfaktur) AS tanggalfaktur, h.tanggaljatuhtempo, h.status,
       COALESCE(t.jumlah,0) + COALESCE(h.biaya,0)
         + CASE WHEN x.inklusif = 1 THEN 0 ELSE COALESCE(t.pajak,0) END AS total,
       h.kodeakuntotal, h.kodesales, h.kodedivisi, h.idpendaftaran, h.kodepasien
FROM trsiheader h
LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
LEFT JOIN (SELECT kodesi, SUM(hargatotal) AS jumlah, SUM(pajakdetail) AS pajak
           FROM trsidetail WHERE DLT = '0' GROUP BY kodesi) t ON t.kodesi = h.kodesi
CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
WHERE h.DLT = '0';

CREATE VIEW vwdatarecordsodetail AS
SELECT d.kodeso, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.diskon1, d.diskon2,
       d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail, d.kodeakunpenjualan, d.kodeakunhpp,
       d.kodeakunpersediaan, d.konversi, d.hbkonversi, d.kodelokasi, d.id
FROM trsodetail d
JOIN msbarang b ON b.kodebarang = d.kodebarang;

CREATE VIEW vwdatarecordsidetail AS
SELECT d.kodesi, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.diskon1, d.diskon2,
       d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail, d.kodeakunpenjualan, d.kodeakunhpp,
       d.kodeakunpersediaan, d.konversi, d.hbkonversi, d.kodeakunpotongan, d.kodelokasi, d.ID
FROM trsidetail d
JOIN msbarang b ON b.kodebarang = d.kodebarang
WHERE d.DLT = '0';

CREATE VIEW vwdatarecordsrdetail AS
SELECT d.kodesr, d.kodebarang, b.namabarang, d.qty, d.satuan, d.hargasatuan, d.diskon1, d.diskon2,
       d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail, d.kodeakunpenjualan, d.kodeakunhpp,
       d.kodeakunpersediaan, d.konversi, d.kodelokasi, d.id
FROM trsrdetail d
JOIN msbarang b ON b.kodebarang = d.kodebarang;

CREATE VIEW vwhistorihargasi AS
SELECT h.kodesi, h.tanggalfaktur, d.satuan, d.hargasatuan, d.diskon1, d.diskon2, d.diskon3,
       d.potongan, h.kodepelanggan, d.kodebarang
FROM trsidetail d JOIN trsiheader h ON h.kodesi = d.kodesi
WHERE h.DLT = '0' AND d.DLT = '0';

-- Open receivable per customer: credit invoices less the returns that cut them and what customer payments paid on them.
CREATE VIEW vwpelanggan AS
SELECT p.kodepelanggan, p.namapelanggan,
       COALESCE((SELECT SUM(v.total - COALESCE((SELECT SUM(r.total) FROM trsrheader r
                                                WHERE r.kodesi = v.kodesi AND r.dlt = '0'),0)
                                    - COALESCE((SELECT SUM(d.bayar) FROM trshdetail d
                                                WHERE d.kodesi = v.kodesi AND d.dlt = '0'),0))
                 FROM vwsiheader v
                 WHERE v.kodepelanggan = p.kodepelanggan AND v.status = 'KREDIT'),0) AS piutang
FROM mspelanggan p;

CREATE VIEW vwsales AS
SELECT kodesales, namasales, kodejalur, status FROM mssales;

-- Loyalty points: no screen of the program sets points up, so no customer has points yet.
CREATE VIEW vwpoin AS
SELECT kodepelanggan, CAST(0 AS DECIMAL(18,2)) AS poin FROM mspelanggan WHERE 1 = 0;

-- Invoice / receipt lines for the print forms.
CREATE VIEW vwinvoices AS
SELECT h.kodesi, h.tanggalfaktur, h.tanggaljatuhtempo, h.kodepelanggan,
       COALESCE(p.namapelanggan,'') AS namapelanggan, COALESCE(p.alamat,'') AS alamat,
       COALESCE(p.telp,'') AS telp, h.kodesales, COALESCE(s.namasales,'') AS namasales, h.status,
       h.biaya, v.total, d.kodebarang, COALESCE(b.namabarang,'') AS namabarang, d.qty, d.satuan,
       d.hargasatuan, d.diskon1, d.diskon2, d.diskon3, d.potongan, d.hargatotal, d.PPN, d.pajakdetail,
       h.kodedivisi
FROM trsiheader h
JOIN trsidetail d ON d.kodesi = h.kodesi AND d.DLT = '0'
LEFT JOIN msbarang b ON b.kodebarang = d.kodebarang
LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
LEFT JOIN mssales s ON s.kodesales = h.kodesales
LEFT JOIN vwsiheader v ON v.kodesi = h.kodesi
WHERE h.DLT = '0';

CREATE VIEW vwinvoices3 AS
SELECT * FROM vwinvoices;

CREATE VIEW vwpembayaranpiutang AS
SELECT h.kodesh, DATE(h.tanggal) AS tanggal, d.kodesi, d.namapelanggan, d.bayar AS bayardetail, d.dlt
FROM trshheader h
JOIN trshdetail d ON d.kodesh = h.kodesh;

-- ---------------------------------------------------------------------------------------------
-- Accounting. vwakunjurnalbfexport holds the journal lines of every document: the manual
-- journals (trjurnaldetail) and the entries each transaction implies, built from its own
-- posting accounts so that each document balances (SALDOD = SALDOK). nilai > 0 is a debit.
-- VAT: with msppn INCLUSIVE the line totals hold the VAT (pajakdetail), otherwise it is on top.
-- Opening balances (lines without an item) and zero amounts give no lines.
-- ---------------------------------------------------------------------------------------------
CREATE VIEW vwakunjurnalbfexport AS
SELECT j.kodeph, j.tanggal, j.sumber, j.objek, j.kodeakun, COALESCE(a.namaakun,'') AS namaakun,
       COALESCE(a.judul,'') AS judul, COALESCE(a.subjudul,'') AS subjudul, COALESCE(a.normal,'') AS normal,
       CAST(GREATEST(j.nilai,0) AS DECIMAL(18,2)) AS SALDOD,
       CAST(GREATEST(-j.nilai,0) AS DECIMAL(18,2)) AS SALDOK
FROM (
  -- manual journals (JU / KK / KM)
  SELECT 'JURNAL' AS sumber, h.kodejurnal AS kodeph, h.tanggal, h.subjek AS objek, d.kodeakun,
         COALESCE(d.D,0) - COALESCE(d.K,0) AS nilai
  FROM trjurnaldetail d JOIN trjurnalheader h ON h.kodejurnal = d.kodejurnal
  -- purchase: D stock per line, D VAT, D cost, K payable
  UNION ALL
  SELECT 'PEMBELIAN', h.kodepi, h.tanggalfaktur, s.namasupplier, d.kodeakunpersediaan,
         d.hargatotal - x.inklusif * d.pajakdetail
  FROM trpidetail d JOIN trpiheader h ON h.kodepi = d.kodepi
  LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT 'PEMBELIAN', h.kodepi, h.tanggalfaktur, s.namasupplier, h.kodeakunpajak, t.pajak
  FROM trpiheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT kodepi, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trpidetail
        WHERE DLT = '0' AND kodebarang <> '' GROUP BY kodepi) t ON t.kodepi = h.kodepi
  WHERE h.DLT = '0'
  UNION ALL
  SELECT 'PEMBELIAN', h.kodepi, h.tanggalfaktur, s.namasupplier, h.kodeakunbiaya, h.biaya
  FROM trpiheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT DISTINCT kodepi FROM trpidetail WHERE DLT = '0' AND kodebarang <> '') t ON t.kodepi = h.kodepi
  WHERE h.DLT = '0'
  UNION ALL
  SELECT 'PEMBELIAN', h.kodepi, h.tanggalfaktur, s.namasupplier, h.kodeakuntotal,
         -(t.jumlah + (1 - x.inklusif) * t.pajak + COALESCE(h.biaya,0))
  FROM trpiheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT kodepi, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trpidetail
        WHERE DLT = '0' AND kodebarang <> '' GROUP BY kodepi) t ON t.kodepi = h.kodepi
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.DLT = '0'
  -- purchase return: D payable, K stock per line, K VAT, K cost
  UNION ALL
  SELECT 'RETUR PEMBELIAN', h.kodepr, h.tanggalfaktur, s.namasupplier, d.kodeakunpersediaan,
         -(d.hargatotal - x.inklusif * d.pajakdetail)
  FROM trprdetail d JOIN trprheader h ON h.kodepr = d.kodepr
  LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  UNION ALL
  SELECT 'RETUR PEMBELIAN', h.kodepr, h.tanggalfaktur, s.namasupplier, h.kodeakunpajak, -t.pajak
  FROM trprheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT kodepr, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trprdetail
        GROUP BY kodepr) t ON t.kodepr = h.kodepr
  UNION ALL
  SELECT 'RETUR PEMBELIAN', h.kodepr, h.tanggalfaktur, s.namasupplier, h.kodeakunbiaya, -h.biaya
  FROM trprheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT DISTINCT kodepr FROM trprdetail) t ON t.kodepr = h.kodepr
  UNION ALL
  SELECT 'RETUR PEMBELIAN', h.kodepr, h.tanggalfaktur, s.namasupplier, h.kodeakuntotal,
         t.jumlah + (1 - x.inklusif) * t.pajak + COALESCE(h.biaya,0)
  FROM trprheader h LEFT JOIN mssupplier s ON s.kodesupplier = h.kodesupplier
  JOIN (SELECT kodepr, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trprdetail
        GROUP BY kodepr) t ON t.kodepr = h.kodepr
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  -- sale: D receivable/cash, K sales per line, K VAT, K charge; D cost of sales, K stock per line
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, d.kodeakunpenjualan,
         -(d.hargatotal - x.inklusif * d.pajakdetail)
  FROM trsidetail d JOIN trsiheader h ON h.kodesi = d.kodesi
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, d.kodeakunhpp, d.qty * d.hbkonversi
  FROM trsidetail d JOIN trsiheader h ON h.kodesi = d.kodesi
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, d.kodeakunpersediaan, -(d.qty * d.hbkonversi)
  FROM trsidetail d JOIN trsiheader h ON h.kodesi = d.kodesi
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  WHERE h.DLT = '0' AND d.DLT = '0' AND d.kodebarang <> ''
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, h.kodeakunpajak, -t.pajak
  FROM trsiheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT kodesi, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trsidetail
        WHERE DLT = '0' AND kodebarang <> '' GROUP BY kodesi) t ON t.kodesi = h.kodesi
  WHERE h.DLT = '0'
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, h.kodeakunbiaya, -h.biaya
  FROM trsiheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT DISTINCT kodesi FROM trsidetail WHERE DLT = '0' AND kodebarang <> '') t ON t.kodesi = h.kodesi
  WHERE h.DLT = '0'
  UNION ALL
  SELECT 'PENJUALAN', h.kodesi, h.tanggalfaktur, p.namapelanggan, h.kodeakuntotal,
         t.jumlah + (1 - x.inklusif) * t.pajak + COALESCE(h.biaya,0)
  FROM trsiheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT kodesi, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trsidetail
        WHERE DLT = '0' AND kodebarang <> '' GROUP BY kodesi) t ON t.kodesi = h.kodesi
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.DLT = '0'
  -- sales return: D return per line, D VAT, D charge, K receivable; D stock, K cost of sales per line
  -- at the value the return put back into FIFO (its RETUR_JUAL row in trstock_movement)
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, h.kodeakunretur,
         d.hargatotal - x.inklusif * d.pajakdetail
  FROM trsrdetail d JOIN trsrheader h ON h.kodesr = d.kodesr
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.dlt = '0'
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, d.kodeakunpersediaan, m.nilai_in
  FROM trsrdetail d JOIN trsrheader h ON h.kodesr = d.kodesr
  JOIN trstock_movement m ON m.transaksi_type = 'RETUR_JUAL' AND m.transaksi_no = d.kodesr AND m.ref_detail_id = d.id
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  WHERE h.dlt = '0'
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, d.kodeakunhpp, -m.nilai_in
  FROM trsrdetail d JOIN trsrheader h ON h.kodesr = d.kodesr
  JOIN trstock_movement m ON m.transaksi_type = 'RETUR_JUAL' AND m.transaksi_no = d.kodesr AND m.ref_detail_id = d.id
  LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  WHERE h.dlt = '0'
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, h.kodeakunpajak, t.pajak
  FROM trsrheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT kodesr, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trsrdetail
        GROUP BY kodesr) t ON t.kodesr = h.kodesr
  WHERE h.dlt = '0'
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, h.kodeakunbiaya, h.biaya
  FROM trsrheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT DISTINCT kodesr FROM trsrdetail) t ON t.kodesr = h.kodesr
  WHERE h.dlt = '0'
  UNION ALL
  SELECT 'RETUR PENJUALAN', h.kodesr, h.tanggalfaktur, p.namapelanggan, h.kodeakuntotal,
         -(t.jumlah + (1 - x.inklusif) * t.pajak + COALESCE(h.biaya,0))
  FROM trsrheader h LEFT JOIN mspelanggan p ON p.kodepelanggan = h.kodepelanggan
  JOIN (SELECT kodesr, SUM(pajakdetail) AS pajak, SUM(hargatotal) AS jumlah FROM trsrdetail
        GROUP BY kodesr) t ON t.kodesr = h.kodesr
  CROSS JOIN (SELECT COALESCE(MAX(UPPER(metodeppn) = 'INCLUSIVE'),1) AS inklusif FROM msppn) x
  WHERE h.dlt = '0'
  -- customer payment: K the invoice's account per line, D discount, D cash/bank
  UNION ALL
  SELECT 'PEMBAYARAN PIUTANG', h.kodesh, h.tanggal, d.namapelanggan,
         COALESCE(NULLIF(d.kodeakun,''), si.kodeakuntotal), -d.bayar
  FROM trshdetail d JOIN trshheader h ON h.kodesh = d.kodesh
  LEFT JOIN trsiheader si ON si.kodesi = d.kodesi
  WHERE d.dlt = '0'
  UNION ALL
  SELECT 'PEMBAYARAN PIUTANG', h.kodesh, h.tanggal, '', h.kodeakunpotongan, h.potongan
  FROM trshheader h JOIN (SELECT DISTINCT kodesh FROM trshdetail WHERE dlt = '0') t ON t.kodesh = h.kodesh
  UNION ALL
  SELECT 'PEMBAYARAN PIUTANG', h.kodesh, h.tanggal, '', h.kodeakun, t.bayar - COALESCE(h.potongan,0)
  FROM trshheader h JOIN (SELECT kodesh, SUM(bayar) AS bayar FROM trshdetail WHERE dlt = '0'
                          GROUP BY kodesh) t ON t.kodesh = h.kodesh
  -- physical count: the difference value, D the header account, K the line account
  UNION ALL
  SELECT 'HITUNG FISIK', h.kodehf, h.tanggal, h.keterangan, h.kodeakun, d.totalharga
  FROM trhitungfisikdetail d JOIN trhitungfisikheader h ON h.kodehf = d.kodehf WHERE d.dlt = '0'
  UNION ALL
  SELECT 'HITUNG FISIK', h.kodehf, h.tanggal, h.keterangan, d.kodeakun, -d.totalharga
  FROM trhitungfisikdetail d JOIN trhitungfisikheader h ON h.kodehf = d.kodehf WHERE d.dlt = '0'
  -- doctor consultation: D cash, K income and VAT per line
  UNION ALL
  SELECT 'KONSULTASI', h.kodekonsultasi, h.tanggal, ps.namapasien, d.kodeakunpendapatan, -d.qty * d.biaya
  FROM trkonsultasidetail d JOIN trkonsultasiheader h ON h.kodekonsultasi = d.kodekonsultasi
  LEFT JOIN mspasien ps ON ps.kodepasien = h.kodepasien
  UNION ALL
  SELECT 'KONSULTASI', h.kodekonsultasi, h.tanggal, ps.namapasien, d.kodeakunppn, -d.qty * d.ppn
  FROM trkonsultasidetail d JOIN trkonsultasiheader h ON h.kodekonsultasi = d.kodekonsultasi
  LEFT JOIN mspasien ps ON ps.kodepasien = h.kodepasien
  UNION ALL
  SELECT 'KONSULTASI', h.kodekonsultasi, h.tanggal, ps.namapasien, h.kodeakunkas, t.jumlah
  FROM trkonsultasiheader h LEFT JOIN mspasien ps ON ps.kodepasien = h.kodepasien
  JOIN (SELECT kodekonsultasi, SUM(qty * (COALESCE(biaya,0) + COALESCE(ppn,0))) AS jumlah FROM trkonsultasidetail
        GROUP BY kodekonsultasi) t ON t.kodekonsultasi = h.kodekonsultasi
  -- savings deposit and withdrawal
  UNION ALL
  SELECT 'SIMPANAN', s.kodesimpanan, s.tanggal, a.NamaAnggota, s.kodeakunbayar, s.jumlah
  FROM trsimpanan s LEFT JOIN msanggota a ON a.KodeAnggota = s.kodeanggota
  UNION ALL
  SELECT 'SIMPANAN', s.kodesimpanan, s.tanggal, a.NamaAnggota, s.kodeakunsimpanan, -s.jumlah
  FROM trsimpanan s LEFT JOIN msanggota a ON a.KodeAnggota = s.kodeanggota
  UNION ALL
  SELECT 'PENARIKAN', t.kodetarikkan, t.tanggal, a.NamaAnggota, t.kodeakunsimpanan, t.jumlah
  FROM trtarikkan t LEFT JOIN msanggota a ON a.KodeAnggota = t.kodeanggota
  UNION ALL
  SELECT 'PENARIKAN', t.kodetarikkan, t.tanggal, a.NamaAnggota, t.kodeakunbayar, -t.jumlah
  FROM trtarikkan t LEFT JOIN msanggota a ON a.KodeAnggota = t.kodeanggota
  -- savings interest: D interest expense, K interest payable
  UNION ALL
  SELECT 'BUNGA SIMPANAN', b.kodebunga, b.tanggalcreated, CONCAT(b.bulan,' ',b.tahun), b.kodeakunbeban, b.totalbunga
  FROM trbungaheader b
  UNION ALL
  SELECT 'BUNGA SIMPANAN', b.kodebunga, b.tanggalcreated, CONCAT(b.bulan,' ',b.tahun), b.kodeakunkeluar, -b.totalbunga
  FROM trbungaheader b
  -- loan: D loan receivable, K admin fee, insurance, voucher, and the cash paid out
  UNION ALL
  SELECT 'PINJAMAN', l.kodepinjaman, l.tanggal, m.namapeminjam, l.kodeakunkeluar, l.jumlah
  FROM trpinjaman l LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam
  UNION ALL
  SELECT 'PINJAMAN', l.kodepinjaman, l.tanggal, m.namapeminjam, l.kodeakunadm, -l.biayaadm
  FROM trpinjaman l LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam
  UNION ALL
  SELECT 'PINJAMAN', l.kodepinjaman, l.tanggal, m.namapeminjam, l.kodeakunasuransi, -l.asuransi
  FROM trpinjaman l LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam
  UNION ALL
  SELECT 'PINJAMAN', l.kodepinjaman, l.tanggal, m.namapeminjam, l.kodeakunbelanja, -l.belanja
  FROM trpinjaman l LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam
  UNION ALL
  SELECT 'PINJAMAN', l.kodepinjaman, l.tanggal, m.namapeminjam, l.kodeakunterima,
         -(l.jumlah - COALESCE(l.biayaadm,0) - COALESCE(l.asuransi,0) - COALESCE(l.belanja,0))
  FROM trpinjaman l LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam
  -- instalment payment: D cash, K principal and interest per line
  UNION ALL
  SELECT 'PEMBAYARAN ANGSURAN', h.kodepembayaran, h.tanggal, m.namapeminjam, d.kodeakun, -d.angsuranpokok
  FROM trpembayaranangsurandetail d JOIN trpembayaranangsuran h ON h.kodepembayaran = d.kodepembayaran
  LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam
  UNION ALL
  SELECT 'PEMBAYARAN ANGSURAN', h.kodepembayaran, h.tanggal, m.namapeminjam, d.kodeakunbunga, -d.angsuranbunga
  FROM trpembayaranangsurandetail d JOIN trpembayaranangsuran h ON h.kodepembayaran = d.kodepembayaran
  LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam
  UNION ALL
  SELECT 'PEMBAYARAN ANGSURAN', h.kodepembayaran, h.tanggal, m.namapeminjam, h.akunkasmasuk, t.jumlah
  FROM trpembayaranangsuran h LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam
  JOIN (SELECT kodepembayaran, SUM(COALESCE(angsuranpokok,0) + COALESCE(angsuranbunga,0)) AS jumlah
        FROM trpembayaranangsurandetail GROUP BY kodepembayaran) t ON t.kodepembayaran = h.kodepembayaran
  -- penalty charged and penalty paid
  UNION ALL
  SELECT 'DENDA', h.kodedenda, h.tanggal, '', h.kodeakundenda, h.totaldenda FROM trdendaheader h
  UNION ALL
  SELECT 'DENDA', h.kodedenda, h.tanggal, '', h.kodeakunpenghasilan, -h.totaldenda FROM trdendaheader h
  UNION ALL
  SELECT 'PEMBAYARAN DENDA', h.kodepembayarandenda, h.tanggal, m.namapeminjam, h.kodeakunkas, h.total
  FROM trpembayarandenda h LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam
  UNION ALL
  SELECT 'PEMBAYARAN DENDA', h.kodepembayarandenda, h.tanggal, m.namapeminjam, h.kodeakunpiutang, -h.total
  FROM trpembayarandenda h LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam
) j
LEFT JOIN msakun a ON a.kodeakun = j.kodeakun
WHERE COALESCE(j.nilai,0) <> 0;

-- Transaction documents per date, for the journal export (manual journals excluded).
CREATE VIEW vwtglexportjurnal AS
SELECT kodeph AS kodepi, MIN(tanggal) AS tanggalfaktur, MAX(objek) AS objek, MAX(sumber) AS sumber
FROM vwakunjurnalbfexport
WHERE sumber <> 'JURNAL'
GROUP BY kodeph;

CREATE VIEW vwneraca AS
SELECT kodeakun, MAX(namaakun) AS namaakun, SUM(SALDOD) - SUM(SALDOK) AS Saldo
FROM vwakunjurnalbfexport
GROUP BY kodeakun;

CREATE VIEW vwdetailjurnal AS
SELECT d.kodejurnal, d.kodeakun, COALESCE(a.namaakun,'') AS namaakun, d.D, d.K, d.kodedivisi,
       COALESCE(v.namadivisi,'') AS namadivisi, d.ID
FROM trjurnaldetail d
LEFT JOIN msakun a ON a.kodeakun = d.kodeakun
LEFT JOIN msdivisi v ON v.kodedivisi = d.kodedivisi;

-- Accounts allowed per journal and side: cash/bank accounts (11...) on the cash side of cash
-- journals, any posting account elsewhere. No screen of the program sets journal types up:
-- one type, UMUM.
CREATE VIEW vwakunjurnal AS
SELECT a.kodeakun, a.namaakun, s.posisi, 'UMUM' AS tipe, j.jurnal
FROM msakun a
CROSS JOIN (SELECT 'D' AS posisi UNION ALL SELECT 'K') s
CROSS JOIN (SELECT 'JURNAL UMUM' AS jurnal UNION ALL SELECT 'KAS KELUAR' UNION ALL SELECT 'KAS MASUK') j
WHERE a.dlt = '0' AND RIGHT(a.kodeakun,1) <> ' '
  AND (j.jurnal = 'JURNAL UMUM'
       OR (j.jurnal = 'KAS KELUAR' AND (s.posisi = 'D' OR LEFT(a.kodeakun,2) = '11'))
       OR (j.jurnal = 'KAS MASUK' AND (s.posisi = 'K' OR LEFT(a.kodeakun,2) = '11')));

-- ---------------------------------------------------------------------------------------------
-- Savings and loans
-- ---------------------------------------------------------------------------------------------
CREATE VIEW vwsimpananheader AS
SELECT s.kodesimpanan, s.tanggal, s.kodejenissimpanan, COALESCE(j.jenissimpanan,'') AS jenissimpanan,
       s.kodeanggota, COALESCE(a.NamaAnggota,'') AS namaanggota, s.jumlah
FROM trsimpanan s
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = s.kodejenissimpanan
LEFT JOIN msanggota a ON a.KodeAnggota = s.kodeanggota;

CREATE VIEW vwtarikan AS
SELECT t.kodetarikkan, t.tanggal, t.kodejenissimpanan, COALESCE(j.jenissimpanan,'') AS jenissimpanan,
       t.kodeanggota, COALESCE(a.NamaAnggota,'') AS namaanggota, COALESCE(a.UnitKerja,'') AS unitkerja,
       t.jumlah
FROM trtarikkan t
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = t.kodejenissimpanan
LEFT JOIN msanggota a ON a.KodeAnggota = t.kodeanggota;

CREATE VIEW vwbuktitarikan AS
SELECT * FROM vwtarikan;

-- Per member: deposits +, withdrawals -, credited interest +, by savings type (pokok, wajib,
-- sukarela by the type's name, anything else lain-lain).
CREATE VIEW vwdatasimpanananggota AS
SELECT m.kodeanggota, a.NamaAnggota AS namaanggota, a.UnitKerja AS unitkerja,
       CASE WHEN j.jenissimpanan LIKE '%POKOK%' THEN m.jumlah ELSE 0 END AS simpananpokok,
       CASE WHEN j.jenissimpanan LIKE '%WAJIB%' THEN m.jumlah ELSE 0 END AS simpananwajib,
       CASE WHEN j.jenissimpanan LIKE '%SUKARELA%' THEN m.jumlah ELSE 0 END AS simpanansukarela,
       CASE WHEN j.jenissimpanan LIKE '%POKOK%' OR j.jenissimpanan LIKE '%WAJIB%'
                 OR j.jenissimpanan LIKE '%SUKARELA%' THEN 0 ELSE m.jumlah END AS lainlain,
       m.jumlah AS total
FROM (
  SELECT kodeanggota, kodejenissimpanan, jumlah FROM trsimpanan
  UNION ALL
  SELECT kodeanggota, kodejenissimpanan, -jumlah FROM trtarikkan
  UNION ALL
  SELECT kodeanggota, kodejenissimpanan, jumlah FROM trbunga
) m
JOIN msanggota a ON a.KodeAnggota = m.kodeanggota
LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = m.kodejenissimpanan;

-- Daily balance per member and savings type (deposits less withdrawals up to that day), for
-- every day of the last ten years up to the end of this month; bunga is one day's share of a
-- month's interest at the type's yearly persen (FHITUNGBUNGA averages the month over 30 days).
CREATE VIEW vwbungametoderataratatabungan AS
SELECT x.tanggal, x.kodejenissimpanan, x.kodeanggota, x.namaanggota, x.totalsaldo,
       x.totalsaldo * x.persen / 100 / 12 / 30 AS bunga
FROM (
  SELECT d.tanggal, p.kodejenissimpanan, p.kodeanggota, a.NamaAnggota AS namaanggota,
         COALESCE(j.persen,0) AS persen,
         COALESCE((SELECT SUM(s.jumlah) FROM trsimpanan s WHERE s.kodeanggota = p.kodeanggota
                   AND s.kodejenissimpanan = p.kodejenissimpanan AND DATE(s.tanggal) <= d.tanggal),0)
       - COALESCE((SELECT SUM(t.jumlah) FROM trtarikkan t WHERE t.kodeanggota = p.kodeanggota
                   AND t.kodejenissimpanan = p.kodejenissimpanan AND DATE(t.tanggal) <= d.tanggal),0) AS totalsaldo
  FROM (SELECT LAST_DAY(CURDATE()) - INTERVAL seq DAY AS tanggal FROM seq_0_to_3660) d
  JOIN (SELECT kodeanggota, kodejenissimpanan, MIN(DATE(tanggal)) AS mulai FROM trsimpanan
        GROUP BY kodeanggota, kodejenissimpanan) p ON d.tanggal >= p.mulai
  JOIN msanggota a ON a.KodeAnggota = p.kodeanggota
  LEFT JOIN msjenissimpanan j ON j.kodejenissimpanan = p.kodejenissimpanan
) x;

CREATE VIEW vwpinjaman AS
SELECT l.kodepinjaman, l.tanggal, l.kodepeminjam, COALESCE(m.namapeminjam,'') AS namapeminjam,
       COALESCE(m.alamat,'') AS alamat, l.jumlah, l.lamabulan, l.bunga, l.angsuranpokok, l.angsuranbunga,
       l.totalangsuran, l.persenadm, l.biayaadm, l.asuransi, l.belanja, l.terima, l.tanggalpembayaran
FROM trpinjaman l
LEFT JOIN mspeminjam m ON m.kodepeminjam = l.kodepeminjam;

CREATE VIEW vwterimapinjaman AS
SELECT * FROM vwpinjaman;

-- Unpaid instalments; tanggal is the due date.
CREATE VIEW vwlisthutangangsuran AS
SELECT g.kodepinjaman, g.angsuranke, g.tanggalangsuran AS tanggal, g.kodepeminjam,
       COALESCE(m.namapeminjam,'') AS namapeminjam, COALESCE(m.alamat,'') AS alamat,
       g.angsuranpokok, g.angsuranbunga, g.totalangsuran
FROM trangsuran g
LEFT JOIN mspeminjam m ON m.kodepeminjam = g.kodepeminjam
WHERE g.status = 'KREDIT';

CREATE VIEW vwpembayaranangsuran AS
SELECT h.kodepembayaran, h.tanggal, h.kodepeminjam, COALESCE(m.namapeminjam,'') AS namapeminjam,
       h.total, h.bayar, h.kembalian
FROM trpembayaranangsuran h
LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam;

CREATE VIEW vwpembayarandendaheader AS
SELECT h.kodepembayarandenda, h.tanggal, h.kodepeminjam, COALESCE(m.namapeminjam,'') AS namapeminjam,
       h.total
FROM trpembayarandenda h
LEFT JOIN mspeminjam m ON m.kodepeminjam = h.kodepeminjam;

-- ---------------------------------------------------------------------------------------------
-- Clinic
-- ---------------------------------------------------------------------------------------------
-- Read by position (FLISTPASIEN): keep columns 0-8 in this order.
CREATE VIEW vwpasien AS
SELECT kodepasien, namapasien, tempatlahir, tanggallahir, jeniskelamin, alamatpasien, namaorangtua,
       wa1, wa2, kodedokter
FROM mspasien;

CREATE VIEW vwkonsultasiheader AS
SELECT h.kodekonsultasi, h.tanggal, h.kodedokter, COALESCE(d.namadokter,'') AS namadokter,
       h.kodepasien, COALESCE(p.namapasien,'') AS namapasien, h.keterangan,
       COALESCE(t.biaya,0) AS biaya, COALESCE(t.ppn,0) AS ppn, COALESCE(t.total,0) AS total
FROM trkonsultasiheader h
LEFT JOIN msdokter d ON d.kodedokter = h.kodedokter
LEFT JOIN mspasien p ON p.kodepasien = h.kodepasien
LEFT JOIN (SELECT kodekonsultasi, SUM(qty * biaya) AS biaya, SUM(qty * ppn) AS ppn, SUM(total) AS total
           FROM trkonsultasidetail GROUP BY kodekonsultasi) t ON t.kodekonsultasi = h.kodekonsultasi;

-- The receipt: each line's qty x biaya, and in total the consultation's total (its footer).
CREATE VIEW vwbuktikonsultasi AS
SELECT h.kodedokter, COALESCE(dk.namadokter,'') AS namadokter, h.kodepasien,
       COALESCE(p.namapasien,'') AS namapasien, h.kodekonsultasi, d.tindakkan, d.biaya, d.ppn,
       (SELECT SUM(x.total) FROM trkonsultasidetail x WHERE x.kodekonsultasi = h.kodekonsultasi) AS total,
       h.keterangan, d.kodetindakkan, d.kodeakunpendapatan, d.kodeakunppn, d.qty, h.tanggal
FROM trkonsultasiheader h
JOIN trkonsultasidetail d ON d.kodekonsultasi = h.kodekonsultasi
LEFT JOIN msdokter dk ON dk.kodedokter = h.kodedokter
LEFT JOIN mspasien p ON p.kodepasien = h.kodepasien;

-- FEDITBIAYAKONSULTASIDOKTER reads this spelling.
CREATE VIEW vwbukikonsultasi AS
SELECT * FROM vwbuktikonsultasi;

CREATE VIEW vwpendaftaranheader AS
SELECT r.idpendaftaran, r.tanggal, r.kodepasien, COALESCE(p.namapasien,'') AS namapasien,
       r.kodedokter, COALESCE(d.namadokter,'') AS namadokter, r.jam, r.tiba, r.keterangan
FROM trpendaftaran r
LEFT JOIN mspasien p ON p.kodepasien = r.kodepasien
LEFT JOIN msdokter d ON d.kodedokter = r.kodedokter;

-- Clinic sales lines with the doctor of the registration the sale belongs to.
CREATE VIEW vwlaporandokter AS
SELECT h.kodesi, h.tanggalfaktur, r.kodedokter, COALESCE(dk.namadokter,'') AS namadokter,
       d.kodebarang, COALESCE(b.namabarang,'') AS namabarang, COALESCE(p.namapasien,'') AS namapasien,
       COALESCE(b.kategori,'') AS kodekategori, d.qty, d.konversi, d.satuan, d.potongan, d.hargatotal
FROM trsiheader h
JOIN trsidetail d ON d.kodesi = h.kodesi AND d.DLT = '0'
JOIN trpendaftaran r ON r.idpendaftaran = h.idpendaftaran
LEFT JOIN msdokter dk ON dk.kodedokter = r.kodedokter
LEFT JOIN mspasien p ON p.kodepasien = COALESCE(NULLIF(h.kodepasien,''), r.kodepasien)
LEFT JOIN msbarang b ON b.kodebarang = d.kodebarang
WHERE h.DLT = '0';
