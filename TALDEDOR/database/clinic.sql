-- Clinic: what the clinic editors need beyond schema.sql (loaded after schema.sql and seed.sql).

-- A doctor's weekly schedule (FEDITDOKTER: one row per day and hours, in the order entered).
CREATE TABLE msjadwaldokter (
  id int NOT NULL AUTO_INCREMENT,
  kodedokter varchar(30) DEFAULT '',
  hari varchar(10) DEFAULT '',
  jammulai varchar(5) DEFAULT '',
  jamselesai varchar(5) DEFAULT '',
  PRIMARY KEY (id),
  KEY (kodedokter)
) ENGINE=InnoDB;

-- A patient's medical history (FRIWAYATREKAMMEDIS): the treatments of the consultations and the items
-- sold to the patient (the sale's patient, else the patient of the visit it bills).
CREATE VIEW vwriwayatrekammedis AS
SELECT h.kodepasien, h.tanggal, h.kodekonsultasi AS kodetransaksi, COALESCE(dk.namadokter,'') AS namadokter,
       'TINDAKKAN' AS jenis, d.tindakkan AS uraian, d.qty, h.keterangan
FROM trkonsultasiheader h
JOIN trkonsultasidetail d ON d.kodekonsultasi = h.kodekonsultasi
LEFT JOIN msdokter dk ON dk.kodedokter = h.kodedokter
UNION ALL
SELECT COALESCE(NULLIF(h.kodepasien,''), r.kodepasien), h.tanggalfaktur, h.kodesi, COALESCE(dk.namadokter,''),
       'OBAT', COALESCE(b.namabarang, d.kodebarang), d.qty, COALESCE(r.keterangan,'')
FROM trsiheader h
JOIN trsidetail d ON d.kodesi = h.kodesi AND d.DLT = '0'
LEFT JOIN trpendaftaran r ON r.idpendaftaran = h.idpendaftaran
LEFT JOIN msdokter dk ON dk.kodedokter = r.kodedokter
LEFT JOIN msbarang b ON b.kodebarang = d.kodebarang
WHERE h.DLT = '0' AND COALESCE(NULLIF(h.kodepasien,''), r.kodepasien) IS NOT NULL;
