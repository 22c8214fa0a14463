-- Purchasing: the tables of the purchasing lists that no code of the program writes (supplier payments,
-- consignment, outgoing cheques), and the FIFO layers of purchase lines. Loaded after schema.sql and seed.sql.

-- Supplier payments, one row per invoice paid (FLISTPEMBAYARANHUTANG; FDashboard sums bayardetail per day).
CREATE TABLE trpembayaranhutang (
  kodeph varchar(30) DEFAULT '',
  tanggal datetime NULL,
  kodesupplier varchar(30) DEFAULT '',
  kodepi varchar(30) DEFAULT '',
  bayar decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodeph),
  KEY (kodepi)
) ENGINE=InnoDB;

CREATE OR REPLACE VIEW vwpembayaranhutang AS
SELECT p.kodeph, DATE(p.tanggal) AS tanggal, p.kodepi, p.kodesupplier, COALESCE(s.namasupplier,'') AS namasupplier,
       p.bayar AS bayardetail, p.dlt
FROM trpembayaranhutang p
LEFT JOIN mssupplier s ON s.kodesupplier = p.kodesupplier;

-- Consignment goods received from a consignor (penitip), one row per item (FLISTKONSINYASIMASUK).
CREATE TABLE trkonsinyasimasuk (
  kodekonsinyasi varchar(30) DEFAULT '',
  tanggal datetime NULL,
  kodepenitip varchar(30) DEFAULT '',
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  harga decimal(18,2) DEFAULT 0,
  total decimal(18,2) DEFAULT 0,
  dlt char(1) NOT NULL DEFAULT '0',
  id int NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (id),
  KEY (kodekonsinyasi)
) ENGINE=InnoDB;

-- Payments to consignors (FLISTPEMBAYARANKONSINYASI).
CREATE TABLE trpembayarankonsinyasi (
  kodepk varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodepenitip varchar(30) DEFAULT '',
  bayar decimal(18,2) DEFAULT 0,
  kodeakun varchar(30) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodepk)
) ENGINE=InnoDB;

-- Outgoing cheques/giro, as trbgmasuk for incoming ones: status KREDIT until cashed (LUNAS, tanggalcair)
-- (FLISTBGKELUAR, FLISTPENCAIRANBGKELUAR).
CREATE TABLE trbgkeluar (
  kodebg varchar(50) NOT NULL,
  tanggalcreated datetime NULL,
  tanggaljatuhtempo date NULL,
  kepada varchar(100) DEFAULT '',
  nominal decimal(18,2) DEFAULT 0,
  kodeph varchar(30) DEFAULT '',
  kodeakun varchar(30) DEFAULT '',
  status varchar(20) DEFAULT 'KREDIT',
  tanggalcair date NULL,
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodebg)
) ENGINE=InnoDB;

-- A purchase line with an item opens a FIFO layer and a stock-in movement (source_type/transaksi_type
-- PEMBELIAN, source_detail_id = trpidetail.ID, unit cost in base units as FSTOCKGUDANG computes it).
-- FEDITPEMBELIAN rewrites its lines on every save: a deleted line takes its layer and movement along
-- unless the layer was already consumed (those are left to FSTOCKGUDANG's orphan repair).
DELIMITER //
CREATE TRIGGER trpidetail_fifo_masuk AFTER INSERT ON trpidetail FOR EACH ROW
BEGIN
  DECLARE qtydasar decimal(18,4) DEFAULT NEW.qty * COALESCE(NULLIF(NEW.konversi,0),1);
  DECLARE hppunit decimal(18,4);
  DECLARE tgl datetime;
  IF NEW.kodebarang <> '' AND qtydasar > 0 THEN
    SET hppunit = CASE WHEN NEW.hargatotal > 0 THEN NEW.hargatotal / qtydasar
                       ELSE NEW.hargasatuan / COALESCE(NULLIF(NEW.konversi,0),1) END;
    SET tgl = COALESCE((SELECT COALESCE(h.tanggalmasuk, h.tanggalfaktur) FROM trpiheader h WHERE h.kodepi = NEW.kodepi LIMIT 1), NOW());
    INSERT INTO trfifo_layer(tanggal_masuk, kodebarang, kodelokasi, source_type, source_no, source_detail_id,
                             qty_awal, qty_sisa, hpp_unit, status_layer, created_at)
    VALUES (tgl, NEW.kodebarang, NEW.kodelokasi, 'PEMBELIAN', NEW.kodepi, NEW.ID, qtydasar, qtydasar, hppunit, 'OPEN', NOW());
    INSERT INTO trstock_movement(tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi,
                                 qty_in, nilai_in, created_at)
    VALUES (tgl, 'PEMBELIAN', NEW.kodepi, NEW.ID, NEW.kodebarang, NEW.kodelokasi, qtydasar, ROUND(qtydasar * hppunit, 2), NOW());
  END IF;
END//

CREATE TRIGGER trpidetail_fifo_hapus AFTER DELETE ON trpidetail FOR EACH ROW
BEGIN
  IF NOT EXISTS (SELECT 1 FROM trfifo_layer l JOIN trfifo_consumption c ON c.layer_id = l.layer_id
                 WHERE l.source_type = 'PEMBELIAN' AND l.source_no = OLD.kodepi AND l.source_detail_id = OLD.ID) THEN
    DELETE FROM trstock_movement
    WHERE transaksi_type = 'PEMBELIAN' AND transaksi_no = OLD.kodepi AND ref_detail_id = OLD.ID;
    DELETE FROM trfifo_layer
    WHERE source_type = 'PEMBELIAN' AND source_no = OLD.kodepi AND source_detail_id = OLD.ID;
  END IF;
END//
DELIMITER ;
