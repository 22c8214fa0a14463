-- Master lists the ribbon opens whose data no screen of the program keeps: consignors,
-- sales route plans, employees, projects, outlet types and promotions. One example row each.
-- Brands, categories and sales paths are read from msbarang / mssales / mspelanggan themselves.

CREATE TABLE mspenitip (
  kodepenitip varchar(30) NOT NULL,
  namapenitip varchar(100) DEFAULT '',
  alamat varchar(255) DEFAULT '',
  telp varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepenitip)
) ENGINE=InnoDB;

-- A salesman's visit plan: which customer on which day.
CREATE TABLE msrutesales (
  koderute varchar(30) NOT NULL,
  hari varchar(20) DEFAULT '',
  kodesales varchar(30) DEFAULT '',
  kodepelanggan varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (koderute)
) ENGINE=InnoDB;

CREATE TABLE mskaryawan (
  kodekaryawan varchar(30) NOT NULL,
  namakaryawan varchar(100) DEFAULT '',
  jabatan varchar(50) DEFAULT '',
  alamat varchar(255) DEFAULT '',
  telp varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodekaryawan)
) ENGINE=InnoDB;

CREATE TABLE msproyek (
  kodeproyek varchar(30) NOT NULL,
  namaproyek varchar(100) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodeproyek)
) ENGINE=InnoDB;

CREATE TABLE msjenisoutlet (
  kodejenisoutlet varchar(30) NOT NULL,
  jenisoutlet varchar(100) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodejenisoutlet)
) ENGINE=InnoDB;

CREATE TABLE mspromo (
  kodepromo varchar(30) NOT NULL,
  namapromo varchar(100) DEFAULT '',
  tanggalmulai date NULL,
  tanggalselesai date NULL,
  keterangan varchar(255) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepromo)
) ENGINE=InnoDB;

INSERT INTO mspenitip (kodepenitip, namapenitip, alamat, telp) VALUES ('PN0001', 'PENITIP CONTOH', '', '');
INSERT INTO msrutesales (koderute, hari, kodesales, kodepelanggan) VALUES ('RT0001', 'SENIN', 'SLS001', 'C001');
INSERT INTO mskaryawan (kodekaryawan, namakaryawan, jabatan, alamat, telp) VALUES ('KR0001', 'KARYAWAN CONTOH', 'STAF', '', '');
INSERT INTO msproyek (kodeproyek, namaproyek, keterangan) VALUES ('PR0001', 'PROYEK UMUM', '');
INSERT INTO msjenisoutlet (kodejenisoutlet, jenisoutlet) VALUES ('JO0001', 'TOKO');
INSERT INTO mspromo (kodepromo, namapromo, tanggalmulai, tanggalselesai, keterangan) VALUES ('PM0001', 'PROMO CONTOH', CURDATE(), CURDATE() + INTERVAL 30 DAY, '');
