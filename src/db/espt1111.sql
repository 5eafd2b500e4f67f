-- Schema and reference data of the program's database (db/espt1111.mdb, a SQLite file).
-- The build runs this through the sqlite3 CLI; see the CreateDatabase target in eSPT1111.vbproj.

CREATE TABLE ref_versi (versi VARCHAR(10));

CREATE TABLE ref_user (uname VARCHAR(50) COLLATE NOCASE, upwd VARCHAR(50), uaktif VARCHAR(1), nm_user VARCHAR(100),
  nip_user VARCHAR(50), kdgroup VARCHAR(2));

CREATE TABLE ref_profile (npwp VARCHAR(15), nppkp VARCHAR(15), nama_wp_profile VARCHAR(100),
  tgl_pengukuhan VARCHAR(10), alamat VARCHAR(255), kode_pos VARCHAR(5), telepon VARCHAR(20),
  merek_usaha VARCHAR(100), klu VARCHAR(5), nmpjspt VARCHAR(100), nmpemimpin VARCHAR(100),
  kota_wp VARCHAR(50), nofax VARCHAR(20), jabpemimpin VARCHAR(100), jabpjspt VARCHAR(100),
  flagppnbm INTEGER, th1 INTEGER, th2 INTEGER, flagfaktur INTEGER, user_created VARCHAR(50),
  date_created DATETIME, user_update VARCHAR(50), date_update DATETIME, no_hp VARCHAR(20));

CREATE TABLE setting_tarif (tarif_ppn INTEGER, tarif_vat DOUBLE);

CREATE TABLE trx_fp_counter (jns_fk INTEGER, counter INTEGER);

CREATE TABLE ref_trans (id_transaksi INTEGER, no_trans INTEGER, nm_transaksi VARCHAR(255), jns_trans VARCHAR(2));
CREATE TABLE ref_trans_dtl (id_transaksi INTEGER, nm_transaksi VARCHAR(255));
CREATE TABLE map_trans_dtl (id_trans INTEGER, id_trans_dtl INTEGER);
CREATE TABLE map_trans_dok (id_trans INTEGER, id_trans_dtl INTEGER, id_dok INTEGER);
CREATE TABLE ref_fktr_pk (id INTEGER, nama_dokumen VARCHAR(100));
CREATE TABLE ref_fktr_pm (id INTEGER, nama_dokumen VARCHAR(100));
CREATE TABLE ref_dok_pengganti (id INTEGER, nm_dok VARCHAR(100));
CREATE TABLE ref_jns_wp (id INTEGER, nm_jns_wp VARCHAR(100));
CREATE TABLE ref_ssp (kdmap VARCHAR(6), kd_jns_byr VARCHAR(3), nmjnsbyr VARCHAR(255), nmmap VARCHAR(255));
CREATE TABLE ref_lamp (id INTEGER, nm_ref VARCHAR(100));

CREATE TABLE ref_partner (npwp_partner VARCHAR(50), nama_wp_partner VARCHAR(50), alamat_partner VARCHAR(255),
  jenis_wp_partner INTEGER, npwp_or_tin INTEGER, kode_pos_partner VARCHAR(5), telepon_partner VARCHAR(20),
  kode_faktur_partner VARCHAR(3));

CREATE TABLE ref_jatah_faktur (nomor VARCHAR(255), awal VARCHAR(255), akhir VARCHAR(255));

CREATE TABLE trx_bukti_potong (id INTEGER PRIMARY KEY AUTOINCREMENT, masa_bln1 INTEGER, masa_bln2 INTEGER,
  masa_thn INTEGER, rev INTEGER, jns_trans VARCHAR(2), id_trans INTEGER, id_trans_dtl INTEGER, jns_dok INTEGER,
  jns_dok2 INTEGER, jns_dok_pengganti INTEGER, npwp_or_tin INTEGER, npwp VARCHAR(50), nama VARCHAR(50),
  no_dok VARCHAR(50), tgl_dok DATETIME, tgl_dok2 DATETIME, dpp DOUBLE, ppn DOUBLE, ppnbm DOUBLE, ket VARCHAR(255),
  id_edit INTEGER, fg_aktif INTEGER DEFAULT 0, fg_locked INTEGER DEFAULT 0, fg_posting INTEGER,
  date_created DATETIME, user_created VARCHAR(50), date_update DATETIME, user_update VARCHAR(50));

CREATE TABLE tmp_import_faktur ("0" VARCHAR(255), "1" VARCHAR(255), "2" VARCHAR(255), "3" VARCHAR(255),
  "4" VARCHAR(255), "5" VARCHAR(255), "6" VARCHAR(255), "7" VARCHAR(255), "8" VARCHAR(255), "9" VARCHAR(255),
  "10" VARCHAR(255), "11" VARCHAR(255), "12" VARCHAR(255), "13" VARCHAR(255), "14" VARCHAR(255),
  "15" VARCHAR(255), "16" VARCHAR(255), "17" VARCHAR(255), "18" VARCHAR(255), "19" VARCHAR(255),
  "20" VARCHAR(255), "21" VARCHAR(255), "22" VARCHAR(255), "23" VARCHAR(255), "24" VARCHAR(255),
  fps VARCHAR(255), pk_non_fps VARCHAR(255), b2b3 INTEGER, idpengganti VARCHAR(255));

CREATE TABLE trx_header_spt (id INTEGER PRIMARY KEY AUTOINCREMENT, masa_bln1 INTEGER, masa_bln2 INTEGER,
  masa_thn INTEGER, rev INTEGER);

-- Columns 1 to 19 are the CSV's fields in this order (csv.vb generateCSVInduk).
CREATE TABLE trx_induk (id_spt INTEGER, ia11 DOUBLE, ia21 DOUBLE, ia22 DOUBLE, ia31 DOUBLE, ia32 DOUBLE,
  ia41 DOUBLE, ia42 DOUBLE, ia51 DOUBLE, ia52 DOUBLE, ijmla1 DOUBLE, ijmla2 DOUBLE, ijmlb DOUBLE, ijmlc DOUBLE,
  iijmla DOUBLE, iijmlb DOUBLE, iijmlc DOUBLE, iijmld DOUBLE, iijmle VARCHAR(20), iijmlf VARCHAR(20),
  iitglg DATETIME, iintpng VARCHAR(20), kblb INTEGER, iiopth11 INTEGER, iiopth12 INTEGER, iiopth212 INTEGER,
  iiopth31 INTEGER, iihmspjk VARCHAR(7), iiopth32 INTEGER, iiopth17c INTEGER, iiopth17cab INTEGER,
  iiopth17d INTEGER, iiopth17dab INTEGER, iiopth94c INTEGER, iiijmla DOUBLE, iiijmlb DOUBLE, iiictgl DATETIME,
  iiicntpn VARCHAR(20), ivjmla DOUBLE, ivbtgl DATETIME, ivbntpn VARCHAR(20), vjmla DOUBLE, vjmlb DOUBLE,
  vjmlc DOUBLE, vjmld DOUBLE, vjmle DOUBLE, vftgl DATETIME, vfntpn VARCHAR(20), tempatspt VARCHAR(50),
  tglspt DATETIME, optkuasa INTEGER);

-- Each opsiN holds "ticked,sheets", e.g. "1,2" (ssp.vb updateSSPInduk).
CREATE TABLE trx_induk_lamp (id_spt INTEGER, opsi1 VARCHAR(20), opsi2 VARCHAR(20), opsi3 VARCHAR(20),
  opsi4 VARCHAR(20), opsi5 VARCHAR(20), opsi6 VARCHAR(20), opsi7 VARCHAR(20), opsi8 VARCHAR(20),
  opsi9 VARCHAR(20), opsi10 VARCHAR(20));

-- Columns 1 to 31 are the CSV's fields in this order (csv.vb generateCSVAB).
CREATE TABLE trx_l1111ab (id_spt INTEGER, ia DOUBLE, ib11 DOUBLE, ib12 DOUBLE, ib13 DOUBLE, ib21 DOUBLE,
  ib22 DOUBLE, ib23 DOUBLE, ic11 DOUBLE, ic12 DOUBLE, ic13 DOUBLE, ic21 DOUBLE, ic22 DOUBLE, ic23 DOUBLE,
  ic31 DOUBLE, ic32 DOUBLE, ic33 DOUBLE, ic41 DOUBLE, ic42 DOUBLE, ic43 DOUBLE, iia1 DOUBLE, iia2 DOUBLE,
  iia3 DOUBLE, iib1 DOUBLE, iib2 DOUBLE, iib3 DOUBLE, iic1 DOUBLE, iic2 DOUBLE, iic3 DOUBLE, iid1 DOUBLE,
  iid2 DOUBLE, iid3 DOUBLE, iiia1 DOUBLE, iiia2 DOUBLE, iiia3 DOUBLE, iiib1 DOUBLE, iiib2 DOUBLE,
  iiibtgl2 VARCHAR(7), iiib3 DOUBLE, iiib4 DOUBLE, iiic DOUBLE);

CREATE TABLE trx_ssp (id INTEGER PRIMARY KEY AUTOINCREMENT, id_spt INTEGER, jns_ssp INTEGER, kdmap VARCHAR(6),
  kd_jns_byr VARCHAR(3), ntpn VARCHAR(20), jumbayar DOUBLE, tglsetor DATETIME);

-- Reference data

INSERT INTO ref_versi VALUES ('R310113');

-- Administrator: nip_user 000000000 gives every role (mdlCommon.F_LOGIN).
INSERT INTO ref_user VALUES ('admin', 'admin', '1', 'Administrator', '000000000', '00');

-- PPN rate in percent; VAT refund needs at least this PPN (csvFaktur.vb).
INSERT INTO setting_tarif VALUES (10, 500000);

-- 1: next invoice serial, 6: next serial with a TIN (VAT refund), 3: months an input invoice may go back.
INSERT INTO trx_fp_counter VALUES (1, 1);
INSERT INTO trx_fp_counter VALUES (3, 3);
INSERT INTO trx_fp_counter VALUES (6, 1);

-- Transactions, details and documents as the CSV import names them (csvFaktur.vb);
-- no_trans is the CSV's transaction code.
INSERT INTO ref_trans VALUES (4, 1, 'Ekspor', 'PK');
INSERT INTO ref_trans VALUES (5, 2, 'Penyerahan Dalam Negeri Dengan Faktur Pajak', 'PK');
INSERT INTO ref_trans VALUES (1, 1, 'Impor BKP dan Pemanfaatan BKP Tidak Berwujud Dari Luar Daerah Pabean serta Pemanfaatan JKP dari Luar Daerah Pabean', 'PM');
INSERT INTO ref_trans VALUES (2, 2, 'Perolehan BKP/JKP Dalam Negeri', 'PM');
INSERT INTO ref_trans VALUES (3, 3, 'Pajak Masukan Yang Tidak Dapat Dikreditkan dan/atau Pajak Masukan dan PPnBM yang Atas Impor atau Perolehan Mendapat Fasilitas', 'PM');

INSERT INTO ref_trans_dtl VALUES (1, 'Kepada Pihak yang Bukan Pemungut PPN');
INSERT INTO ref_trans_dtl VALUES (2, 'Kepada Pemungut Bendaharawan');
INSERT INTO ref_trans_dtl VALUES (3, 'Kepada Pemungut Selain Bendaharawan');
INSERT INTO ref_trans_dtl VALUES (4, 'DPP Nilai Lain');
INSERT INTO ref_trans_dtl VALUES (6, 'Penyerahan Lainnya');
INSERT INTO ref_trans_dtl VALUES (7, 'Penyerahan yang PPN-nya Tidak Dipungut');
INSERT INTO ref_trans_dtl VALUES (8, 'Penyerahan yang PPN-nya Dibebaskan');
INSERT INTO ref_trans_dtl VALUES (9, 'Penyerahan Aktiva (pasal 16D UU PPN)');
INSERT INTO ref_trans_dtl VALUES (10, 'Impor BKP');
INSERT INTO ref_trans_dtl VALUES (11, 'Pemanfaatan BKP Tidak Berwujud');
INSERT INTO ref_trans_dtl VALUES (12, 'Pemanfaatan JKP');
INSERT INTO ref_trans_dtl VALUES (13, 'Ekspor');

INSERT INTO ref_fktr_pk VALUES (1, 'Faktur Pajak');
INSERT INTO ref_fktr_pk VALUES (2, 'Nota Retur / Nota Pembatalan');
INSERT INTO ref_fktr_pk VALUES (3, 'Dokumen yang Dipersamakan Dengan Faktur Pajak');
INSERT INTO ref_fktr_pk VALUES (4, 'Faktur Batal');
INSERT INTO ref_fktr_pk VALUES (5, 'Faktur Pajak Pengganti');
INSERT INTO ref_fktr_pk VALUES (7, 'PEB');

INSERT INTO ref_fktr_pm VALUES (1, 'Faktur Pajak');
INSERT INTO ref_fktr_pm VALUES (2, 'PIB dan SSP');
INSERT INTO ref_fktr_pm VALUES (3, 'Surat Setoran Pajak');
INSERT INTO ref_fktr_pm VALUES (4, 'Nota Retur / Nota Pembatalan');
INSERT INTO ref_fktr_pm VALUES (5, 'Dokumen yang Dipersamakan Dengan Faktur Pajak');
INSERT INTO ref_fktr_pm VALUES (6, 'Faktur Batal');
INSERT INTO ref_fktr_pm VALUES (7, 'Faktur Pajak Pengganti');
INSERT INTO ref_fktr_pm VALUES (8, 'PIB');

INSERT INTO map_trans_dtl VALUES (4, 13);
INSERT INTO map_trans_dtl SELECT 5, id_transaksi FROM ref_trans_dtl WHERE id_transaksi IN (1, 2, 3, 4, 6, 7, 8, 9);
INSERT INTO map_trans_dtl SELECT 1, id_transaksi FROM ref_trans_dtl WHERE id_transaksi IN (10, 11, 12);
INSERT INTO map_trans_dtl SELECT 2, id_transaksi FROM ref_trans_dtl WHERE id_transaksi IN (1, 3, 4, 6, 9);
INSERT INTO map_trans_dtl SELECT 3, id_transaksi FROM ref_trans_dtl WHERE id_transaksi IN (1, 2, 3, 4, 6, 7, 8, 9);

INSERT INTO map_trans_dok VALUES (4, 13, 7);
INSERT INTO map_trans_dok VALUES (1, 10, 2);
INSERT INTO map_trans_dok VALUES (1, 11, 3);
INSERT INTO map_trans_dok VALUES (1, 12, 3);
INSERT INTO map_trans_dok SELECT m.id_trans, m.id_trans_dtl, d.id FROM map_trans_dtl m, ref_fktr_pk d
  WHERE m.id_trans = 5 AND d.id IN (1, 2, 3, 4, 5);
INSERT INTO map_trans_dok SELECT m.id_trans, m.id_trans_dtl, d.id FROM map_trans_dtl m, ref_fktr_pm d
  WHERE (m.id_trans = 2 AND d.id IN (1, 4, 5, 6, 7)) OR m.id_trans = 3;

-- 1: the replaced/cancelled document is a tax invoice (numbered like one), 2: any other document.
INSERT INTO ref_dok_pengganti VALUES (1, 'Faktur Pajak');
INSERT INTO ref_dok_pengganti VALUES (2, 'Dokumen Lain');

INSERT INTO ref_jns_wp VALUES (0, 'Umum');

INSERT INTO ref_ssp VALUES ('411211', '100', 'Setoran Masa PPN Dalam Negeri', 'PPN Dalam Negeri');
INSERT INTO ref_ssp VALUES ('411211', '103', 'Setoran PPN Kegiatan Membangun Sendiri', 'PPN Dalam Negeri');
INSERT INTO ref_ssp VALUES ('411221', '100', 'Setoran Masa PPnBM Dalam Negeri', 'PPnBM Dalam Negeri');
INSERT INTO ref_ssp VALUES ('411222', '100', 'Setoran Masa PPnBM Impor', 'PPnBM Impor');

-- Attachments of the main form, one per trx_induk_lamp.opsiN.
INSERT INTO ref_lamp VALUES (1, 'Formulir 1111 AB');
INSERT INTO ref_lamp VALUES (2, 'Formulir 1111 A1');
INSERT INTO ref_lamp VALUES (3, 'Formulir 1111 A2');
INSERT INTO ref_lamp VALUES (4, 'Formulir 1111 B1');
INSERT INTO ref_lamp VALUES (5, 'Formulir 1111 B2');
INSERT INTO ref_lamp VALUES (6, 'Formulir 1111 B3');
INSERT INTO ref_lamp VALUES (7, 'Surat Setoran Pajak');
INSERT INTO ref_lamp VALUES (8, 'Surat Setoran Pajak PPnBM');
INSERT INTO ref_lamp VALUES (9, 'Surat Kuasa Khusus');
INSERT INTO ref_lamp VALUES (10, 'Lampiran Lain-lain');
