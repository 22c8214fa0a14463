-- Accounting screens: the tables of the lists whose data no code of the program reads or
-- writes (account groups, currencies, fixed assets, internal payables/receivables, payroll).
-- Judul/sub judul akun, akun, tipe jurnal, tutup jurnal and the journals use the tables and views of
-- schema.sql (msakun, vwakunjurnal, mstutupbuku, trjurnalheader, vwakunjurnalbfexport).

CREATE TABLE msgrupakun (
  kodegrupakun varchar(30) NOT NULL,
  namagrupakun varchar(100) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodegrupakun)
) ENGINE=InnoDB;

CREATE TABLE msmatauang (
  kodematauang varchar(10) NOT NULL,
  namamatauang varchar(50) DEFAULT '',
  kurs decimal(18,2) DEFAULT 1,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodematauang)
) ENGINE=InnoDB;

CREATE TABLE msasset (
  kodeasset varchar(30) NOT NULL,
  namaasset varchar(100) DEFAULT '',
  tanggalbeli date NULL,
  hargabeli decimal(18,2) DEFAULT 0,
  umurekonomis int DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodeasset)
) ENGINE=InnoDB;

CREATE TABLE trhutanginternal (
  kodehutang varchar(30) NOT NULL,
  tanggal date NULL,
  nama varchar(100) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodehutang)
) ENGINE=InnoDB;

CREATE TABLE trpiutanginternal (
  kodepiutang varchar(30) NOT NULL,
  tanggal date NULL,
  nama varchar(100) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepiutang)
) ENGINE=InnoDB;

CREATE TABLE trpembayarangaji (
  kodegaji varchar(30) NOT NULL,
  tanggal date NULL,
  namakaryawan varchar(100) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  jumlah decimal(18,2) DEFAULT 0,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodegaji)
) ENGINE=InnoDB;

-- The home currency.
INSERT INTO msmatauang (kodematauang, namamatauang, kurs) VALUES ('IDR', 'Rupiah', 1);
