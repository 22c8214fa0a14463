-- TALDEDOR stock: the FIFO posting of the sales and return lines, the FIFO repair procedures, the
-- document lists of the stock ribbon, and the opening stock the stock and cashier jobs need. Loaded
-- after schema.sql and seed.sql.

-- ---------------------------------------------------------------------------------------------
-- FIFO ledger of the sales lines (the cashier's and FEDITPENJUALAN's trsidetail) and of the return lines
-- (trprdetail as RETUR_BELI, trsrdetail as RETUR_JUAL; purchase lines open their layers by purchasing.sql's
-- triggers, the physical count posts itself in FHITUNGFISIKEDIT).
-- sp_fifo_posting posts one line in base units (qty x konversi), dated by its document: stock out
-- takes the oldest open layers of the item and location (trfifo_consumption), stock in (a negative
-- sale, a return at the till) opens a layer (trfifo_layer); both leave a row in the stock ledger
-- (trstock_movement). sp_fifo_batal undoes the posting of a deleted line; a layer another document
-- already took from stays (REPAIR ORPHAN FIFO of FSTOCKGUDANG treats those).
-- ---------------------------------------------------------------------------------------------
DELIMITER $$

CREATE PROCEDURE sp_fifo_posting(p_type VARCHAR(20), p_no VARCHAR(30), p_detail VARCHAR(64), p_barang VARCHAR(30),
                                 p_lokasi VARCHAR(30), p_tanggal DATETIME, p_qty DECIMAL(18,4), p_hpp DECIMAL(18,4))
BEGIN
  DECLARE v_sisa DECIMAL(18,4) DEFAULT -p_qty;
  DECLARE v_nilai DECIMAL(18,4) DEFAULT 0;
  DECLARE v_layer BIGINT;
  DECLARE v_qty, v_hpp, v_pakai DECIMAL(18,4);
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_layer = NULL;

  IF COALESCE(p_barang,'') <> '' AND p_qty > 0 THEN
    INSERT INTO trfifo_layer(tanggal_masuk, kodebarang, kodelokasi, source_type, source_no, source_detail_id,
                             qty_awal, qty_sisa, hpp_unit, status_layer, created_at, created_by)
    VALUES (p_tanggal, p_barang, p_lokasi, p_type, p_no, p_detail, p_qty, p_qty, p_hpp, 'OPEN', NOW(), 'SYSTEM');
    INSERT INTO trstock_movement(tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi,
                                 qty_in, qty_out, nilai_in, nilai_out, created_at, created_by)
    VALUES (p_tanggal, p_type, p_no, p_detail, p_barang, p_lokasi, p_qty, 0, p_qty * p_hpp, 0, NOW(), 'SYSTEM');
  ELSEIF COALESCE(p_barang,'') <> '' AND p_qty < 0 THEN
    lapis: WHILE v_sisa > 0 DO
      SET v_layer = NULL;
      SELECT layer_id, qty_sisa, hpp_unit INTO v_layer, v_qty, v_hpp FROM trfifo_layer
      WHERE kodebarang = p_barang AND kodelokasi = p_lokasi AND qty_sisa > 0 AND status_layer = 'OPEN'
      ORDER BY tanggal_masuk, layer_id LIMIT 1;
      IF v_layer IS NULL THEN LEAVE lapis; END IF;
      SET v_pakai = LEAST(v_sisa, v_qty);
      INSERT INTO trfifo_consumption(tanggal_keluar, out_type, out_no, out_detail_id, kodebarang, kodelokasi,
                                     layer_id, qty_pakai, hpp_unit, nilai_hpp, created_at, created_by)
      VALUES (p_tanggal, p_type, p_no, p_detail, p_barang, p_lokasi, v_layer, v_pakai, v_hpp, v_pakai * v_hpp, NOW(), 'SYSTEM');
      UPDATE trfifo_layer SET qty_sisa = qty_sisa - v_pakai,
             status_layer = CASE WHEN qty_sisa <= 0 THEN 'CLOSED' ELSE 'OPEN' END,
             updated_at = NOW(), updated_by = 'SYSTEM'
      WHERE layer_id = v_layer;
      SET v_nilai = v_nilai + v_pakai * v_hpp, v_sisa = v_sisa - v_pakai;
    END WHILE;
    -- What no layer covers goes out at the line's own cost.
    INSERT INTO trstock_movement(tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi,
                                 qty_in, qty_out, nilai_in, nilai_out, created_at, created_by)
    VALUES (p_tanggal, p_type, p_no, p_detail, p_barang, p_lokasi, 0, -p_qty, 0, v_nilai + v_sisa * p_hpp, NOW(), 'SYSTEM');
  END IF;
END$$

CREATE PROCEDURE sp_fifo_batal(p_type VARCHAR(20), p_no VARCHAR(30), p_detail VARCHAR(64))
BEGIN
  UPDATE trfifo_layer l JOIN trfifo_consumption c ON c.layer_id = l.layer_id
  SET l.qty_sisa = l.qty_sisa + c.qty_pakai, l.status_layer = 'OPEN', l.updated_at = NOW(), l.updated_by = 'SYSTEM'
  WHERE c.out_type = p_type AND c.out_no = p_no AND c.out_detail_id = p_detail;
  DELETE FROM trfifo_consumption WHERE out_type = p_type AND out_no = p_no AND out_detail_id = p_detail;
  DELETE FROM trfifo_layer
  WHERE source_type = p_type AND source_no = p_no AND source_detail_id = p_detail
    AND NOT EXISTS (SELECT 1 FROM trfifo_consumption c WHERE c.layer_id = trfifo_layer.layer_id);
  DELETE FROM trstock_movement WHERE transaksi_type = p_type AND transaksi_no = p_no AND ref_detail_id = p_detail;
END$$

CREATE TRIGGER trsidetail_fifo_ai AFTER INSERT ON trsidetail FOR EACH ROW
  IF NEW.DLT = '0' THEN
    CALL sp_fifo_posting('PENJUALAN', NEW.kodesi, NEW.ID, NEW.kodebarang, COALESCE(NEW.kodelokasi,''),
      COALESCE((SELECT tanggalfaktur FROM trsiheader WHERE kodesi = NEW.kodesi), NOW()),
      -(NEW.qty * COALESCE(NULLIF(NEW.konversi,0),1)),
      COALESCE(NEW.hbkonversi / COALESCE(NULLIF(NEW.konversi,0),1),0));
  END IF$$

CREATE TRIGGER trsidetail_fifo_ad AFTER DELETE ON trsidetail FOR EACH ROW
  CALL sp_fifo_batal('PENJUALAN', OLD.kodesi, OLD.ID)$$

-- A sale deleted from its list keeps its lines, marked DLT = '1'; they give their units back as a deleted line does.
CREATE TRIGGER trsidetail_fifo_au AFTER UPDATE ON trsidetail FOR EACH ROW
  IF OLD.DLT = '0' AND NEW.DLT = '1' THEN
    CALL sp_fifo_batal('PENJUALAN', OLD.kodesi, OLD.ID);
  END IF$$

-- A purchase return takes its base units out of the oldest open layers at their own cost (the line's own cost
-- only for what no layer covers); a sales return brings them back in at
-- the item's HPP (as vw_hitung_hpp values it). The return editors rewrite their lines on every save.
CREATE TRIGGER trprdetail_fifo_ai AFTER INSERT ON trprdetail FOR EACH ROW
  CALL sp_fifo_posting('RETUR_BELI', NEW.kodepr, NEW.ID, NEW.kodebarang, COALESCE(NEW.kodelokasi,''),
    COALESCE((SELECT tanggalfaktur FROM trprheader WHERE kodepr = NEW.kodepr), NOW()),
    -(NEW.qty * COALESCE(NULLIF(NEW.konversi,0),1)),
    COALESCE(NEW.hargatotal / NULLIF(NEW.qty * COALESCE(NULLIF(NEW.konversi,0),1),0),0))$$

CREATE TRIGGER trprdetail_fifo_ad AFTER DELETE ON trprdetail FOR EACH ROW
  CALL sp_fifo_batal('RETUR_BELI', OLD.kodepr, OLD.ID)$$

CREATE TRIGGER trsrdetail_fifo_ai AFTER INSERT ON trsrdetail FOR EACH ROW
  CALL sp_fifo_posting('RETUR_JUAL', NEW.kodesr, NEW.id, NEW.kodebarang, COALESCE(NEW.kodelokasi,''),
    COALESCE((SELECT tanggalfaktur FROM trsrheader WHERE kodesr = NEW.kodesr), NOW()),
    NEW.qty * COALESCE(NULLIF(NEW.konversi,0),1),
    COALESCE((SELECT hpp FROM msbarang WHERE kodebarang = NEW.kodebarang),0))$$

CREATE TRIGGER trsrdetail_fifo_ad AFTER DELETE ON trsrdetail FOR EACH ROW
  CALL sp_fifo_batal('RETUR_JUAL', OLD.kodesr, OLD.id)$$

-- REPAIR HPP FIFO of FSTOCKGUDANG, after purchase invoices were edited. Both take an invoice and an item
-- ('' = all), the smallest difference worth mending, the user, and switches; each returns the rows it finds.
-- ringan (p_terapkan: write, p_movement: the purchase movement's value too): a purchase layer takes the unit
-- cost of its invoice line as the purchase trigger computes it; a layer whose line an edit replaced (kept
-- because it was consumed) takes the line of the same invoice, item and location.
CREATE PROCEDURE sp_fifo_autofix_hpp_pembelian_ringan(p_kodepi VARCHAR(30), p_kodebarang VARCHAR(30),
    p_toleransi DECIMAL(18,4), p_user VARCHAR(30), p_terapkan INT, p_movement INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tmp_autofix_layer;
  CREATE TEMPORARY TABLE tmp_autofix_layer AS
  SELECT x.* FROM (
    SELECT l.layer_id, l.source_no, l.source_detail_id, l.kodebarang, l.kodelokasi, l.hpp_unit AS hpp_lama,
           (SELECT CASE WHEN d.hargatotal > 0 THEN d.hargatotal / (d.qty * COALESCE(NULLIF(d.konversi,0),1))
                        ELSE d.hargasatuan / COALESCE(NULLIF(d.konversi,0),1) END
            FROM trpidetail d
            WHERE d.kodepi = l.source_no AND d.DLT = '0' AND d.qty > 0
              AND (CAST(d.ID AS CHAR) = l.source_detail_id OR (d.kodebarang = l.kodebarang AND d.kodelokasi = l.kodelokasi))
            ORDER BY CAST(d.ID AS CHAR) = l.source_detail_id DESC LIMIT 1) AS hpp_baru
    FROM trfifo_layer l
    WHERE l.source_type = 'PEMBELIAN' AND (p_kodepi = '' OR l.source_no = p_kodepi)
      AND (p_kodebarang = '' OR l.kodebarang = p_kodebarang)) x
  WHERE ABS(x.hpp_baru - x.hpp_lama) > p_toleransi;
  SELECT * FROM tmp_autofix_layer;
  IF p_terapkan = 1 THEN
    UPDATE trfifo_layer l JOIN tmp_autofix_layer t ON t.layer_id = l.layer_id
    SET l.hpp_unit = t.hpp_baru, l.updated_at = NOW(), l.updated_by = p_user;
    IF p_movement = 1 THEN
      UPDATE trstock_movement m JOIN tmp_autofix_layer t
        ON m.transaksi_type = 'PEMBELIAN' AND m.transaksi_no = t.source_no AND m.ref_detail_id = t.source_detail_id
      SET m.nilai_in = ROUND(m.qty_in * t.hpp_baru, 2);
    END IF;
  END IF;
END$$

-- lanjutan (p_terapkan: write, p_consumption: the consumptions, p_movement: the out movements): what took from
-- a purchase layer is valued again at the layer's unit cost; each out movement moves by its consumptions' change.
CREATE PROCEDURE sp_fifo_autofix_hpp_pembelian_lanjutan(p_kodepi VARCHAR(30), p_kodebarang VARCHAR(30),
    p_toleransi DECIMAL(18,4), p_user VARCHAR(30), p_terapkan INT, p_consumption INT, p_movement INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tmp_autofix_consumption;
  CREATE TEMPORARY TABLE tmp_autofix_consumption AS
  SELECT c.consumption_id, c.out_type, c.out_no, c.out_detail_id, c.qty_pakai, c.hpp_unit AS hpp_lama,
         l.hpp_unit AS hpp_baru, ROUND(c.qty_pakai * l.hpp_unit, 2) - c.nilai_hpp AS selisih
  FROM trfifo_consumption c JOIN trfifo_layer l ON l.layer_id = c.layer_id
  WHERE l.source_type = 'PEMBELIAN' AND (p_kodepi = '' OR l.source_no = p_kodepi)
    AND (p_kodebarang = '' OR l.kodebarang = p_kodebarang) AND ABS(l.hpp_unit - c.hpp_unit) > p_toleransi;
  SELECT * FROM tmp_autofix_consumption;
  IF p_terapkan = 1 AND p_movement = 1 THEN
    UPDATE trstock_movement m
    JOIN (SELECT out_type, out_no, out_detail_id, SUM(selisih) AS selisih FROM tmp_autofix_consumption
          GROUP BY out_type, out_no, out_detail_id) t
      ON m.transaksi_type = t.out_type AND m.transaksi_no = t.out_no AND m.ref_detail_id = t.out_detail_id
    SET m.nilai_out = m.nilai_out + t.selisih;
  END IF;
  IF p_terapkan = 1 AND p_consumption = 1 THEN
    UPDATE trfifo_consumption c JOIN tmp_autofix_consumption t ON t.consumption_id = c.consumption_id
    SET c.hpp_unit = t.hpp_baru, c.nilai_hpp = ROUND(c.qty_pakai * t.hpp_baru, 2);
  END IF;
END$$

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- The documents the stock ribbon lists (FLISTOPNAME, FLISTRAKITAN, FMANUFAKTUR, FLISTTRANSFERSTOCK).
-- No editor for them is in the program; the lists show what is recorded.
-- ---------------------------------------------------------------------------------------------
CREATE TABLE tropnameheader (
  kodeopname varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodelokasi varchar(30) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  total decimal(18,2) DEFAULT 0,
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodeopname)
) ENGINE=InnoDB;

CREATE TABLE trrakitanheader (
  koderakitan varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (koderakitan)
) ENGINE=InnoDB;

CREATE TABLE trmanufakturheader (
  kodemanufaktur varchar(30) NOT NULL,
  tanggal datetime NULL,
  kodebarang varchar(30) DEFAULT '',
  qty decimal(18,4) DEFAULT 0,
  satuan varchar(20) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodemanufaktur)
) ENGINE=InnoDB;

CREATE TABLE trtransferstockheader (
  kodetransfer varchar(30) NOT NULL,
  tanggal datetime NULL,
  darilokasi varchar(30) DEFAULT '',
  kelokasi varchar(30) DEFAULT '',
  keterangan varchar(255) DEFAULT '',
  kodedivisi varchar(50) DEFAULT '',
  dlt char(1) NOT NULL DEFAULT '0',
  PRIMARY KEY (kodetransfer)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------------------------------------
-- Opening stock: two items with stock at the cashier's location (the cashier's picker lists only
-- items with stock), counted in by a physical count posted as FHITUNGFISIKEDIT posts one.
-- ---------------------------------------------------------------------------------------------
INSERT INTO msbarang (kodebarang, barcode, namabarang, kategori, merk, satuan, satuandefault, hj, hpp,
                      ppn, aktif, jenis, kodesupplier, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan,
                      batchnumber)
VALUES ('BRG0000002', '8990000000024', 'BARANG STOK A', 'UMUM', 'UMUM', 'PCS', 'PCS', 15000, 10000,
        'N', 'AKTIF', 'BARANG', 'SUP001', '4101', '5101', '1301', 'N'),
       ('BRG0000003', '8990000000031', 'BARANG STOK B', 'UMUM', 'UMUM', 'PCS', 'PCS', 6000, 4000,
        'N', 'AKTIF', 'BARANG', 'SUP001', '4101', '5101', '1301', 'N');

INSERT INTO msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat, ID)
VALUES ('BRG0000002', 'PCS', 1, 10000, 15000, 'T00001', 'BRG0000002-A0'),
       ('BRG0000003', 'PCS', 1, 4000, 6000, 'T00001', 'BRG0000003-A0');

INSERT INTO trhitungfisikheader (kodehf, tanggal, tanggalcreated, tanggaledit, total, keterangan, kodeakun, kodedivisi)
VALUES ('HF-STOKAWAL', '2000-01-01', NOW(), NOW(), 1200000, 'STOK AWAL', '1301', 'PUSAT');

INSERT INTO trhitungfisikdetail (kodehf, kodebarang, kodelokasi, qtyawal, qtyfisik, selisih, satuan, harga, totalharga, konversi, kodeakun, ID)
VALUES ('HF-STOKAWAL', 'BRG0000002', 'GDNG03', 0, 100, 100, 'PCS', 10000, 1000000, 1, '6103', 'BRG0000002HF-STOKAWAL-0'),
       ('HF-STOKAWAL', 'BRG0000003', 'GDNG03', 0, 50, 50, 'PCS', 4000, 200000, 1, '6103', 'BRG0000003HF-STOKAWAL-1');

INSERT INTO trfifo_layer (tanggal_masuk, kodebarang, kodelokasi, source_type, source_no, source_detail_id,
                          qty_awal, qty_sisa, hpp_unit, status_layer, created_at, created_by)
SELECT h.tanggal, d.kodebarang, d.kodelokasi, 'HITUNG_FISIK', d.kodehf, d.ID, d.selisih, d.selisih, d.harga, 'OPEN', NOW(), 'ADMIN'
FROM trhitungfisikdetail d JOIN trhitungfisikheader h ON h.kodehf = d.kodehf
WHERE d.kodehf = 'HF-STOKAWAL';

INSERT INTO trstock_movement (tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi,
                              qty_in, qty_out, nilai_in, nilai_out, created_at, created_by)
SELECT h.tanggal, 'HITUNG_FISIK', d.kodehf, d.ID, d.kodebarang, d.kodelokasi, d.selisih, 0, d.totalharga, 0, NOW(), 'ADMIN'
FROM trhitungfisikdetail d JOIN trhitungfisikheader h ON h.kodehf = d.kodehf
WHERE d.kodehf = 'HF-STOKAWAL';
