-- SELL archives (Creazione Archivi V.1.0): database IMP_RP and its tables. The code reads most
-- tables with SELECT * by ordinal, so the column order matters; GetString fails on NULL, hence
-- NOT NULL DEFAULT '' where it reads. IMP_ is the company code (setting 20).
CREATE DATABASE IF NOT EXISTS IMP_RP;
USE IMP_RP;

CREATE TABLE IF NOT EXISTS config (
  idconfig int(11) NOT NULL AUTO_INCREMENT,
  `1_anno_gestione` varchar(4) DEFAULT NULL,
  costi varchar(2) DEFAULT NULL,
  totdoc_visible varchar(2) DEFAULT NULL,
  mittente_mail varchar(100) DEFAULT NULL,
  smtp_mail varchar(100) DEFAULT NULL,
  oggetto_mail varchar(100) DEFAULT NULL,
  testo_mail varchar(255) DEFAULT NULL,
  dest_mail varchar(100) DEFAULT NULL,
  tip_db varchar(100) DEFAULT NULL,
  server_db varchar(150) DEFAULT NULL,
  nome_db varchar(100) DEFAULT NULL,
  porta_db varchar(45) DEFAULT NULL,
  utente_db varchar(100) DEFAULT NULL,
  pw_db varchar(100) DEFAULT NULL,
  server_ftp varchar(255) DEFAULT NULL,
  utente_ftp varchar(100) DEFAULT NULL,
  pw_ftp varchar(100) DEFAULT NULL,
  import_ftp varchar(200) DEFAULT NULL,
  export_ftp varchar(200) DEFAULT NULL,
  siglazie varchar(3) DEFAULT NULL,
  disponibili varchar(2) DEFAULT NULL,
  PRIMARY KEY (idconfig)
);

CREATE TABLE IF NOT EXISTS prodotti (
  CKY_ART varchar(30) NOT NULL DEFAULT '',
  CDS_ART varchar(100) NOT NULL DEFAULT '',
  CDS_AGGIUN_ART varchar(100) NOT NULL DEFAULT '',
  CSG_ART_ALT varchar(30) NOT NULL DEFAULT '',
  CSG_UNIMIS varchar(10) NOT NULL DEFAULT '',
  NMP_CONF varchar(20) NOT NULL DEFAULT '',
  CKY_MERC varchar(20) NOT NULL DEFAULT '',
  NMP_MULTIPLO varchar(20) NOT NULL DEFAULT '',
  CDS_MERC varchar(100) NOT NULL DEFAULT '',
  NPC_IVA varchar(10) NOT NULL DEFAULT '',
  NGB_ANNO int DEFAULT NULL,
  NMP_PREZZO varchar(20) NOT NULL DEFAULT '',
  NMP_COSTO_ULT varchar(20) NOT NULL DEFAULT '',
  NMP_COSTO_STD varchar(20) NOT NULL DEFAULT '',
  PRG_LISTINI int NOT NULL DEFAULT 1,
  NMP_INV decimal(15,3) NOT NULL DEFAULT 0,
  NMP_CAR decimal(15,3) NOT NULL DEFAULT 0,
  NMP_SCAR decimal(15,3) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS carrello (
  id int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cliente varchar(30) NOT NULL DEFAULT '',
  prodotto varchar(30) NOT NULL DEFAULT '',
  descrizione varchar(255) NOT NULL DEFAULT '',
  confezione varchar(20) NOT NULL DEFAULT '',
  quantita varchar(20) NOT NULL DEFAULT '',
  prezzo varchar(20) NOT NULL DEFAULT '',
  sconto varchar(50) NOT NULL DEFAULT '',
  iva varchar(10) NOT NULL DEFAULT '',
  magazzino varchar(10) NOT NULL DEFAULT '',
  codalt varchar(30) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS oc_testata (
  id int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rifdoc varchar(60) NOT NULL DEFAULT '',
  cliente varchar(30) NOT NULL DEFAULT '',
  data varchar(30) NOT NULL DEFAULT '',
  totale varchar(20) NOT NULL DEFAULT '',
  export varchar(2) NOT NULL DEFAULT 'NO',
  note varchar(255) NOT NULL DEFAULT '',
  pagamento varchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS oc_corpo (
  ID int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rifdoc varchar(60) NOT NULL DEFAULT '',
  cliente varchar(30) NOT NULL DEFAULT '',
  prodotto varchar(30) NOT NULL DEFAULT '',
  descrizione varchar(255) NOT NULL DEFAULT '',
  confezione varchar(20) NOT NULL DEFAULT '',
  quantita varchar(20) NOT NULL DEFAULT '',
  prezzo varchar(20) NOT NULL DEFAULT '',
  SCONTO varchar(50) NOT NULL DEFAULT '',
  magazzino varchar(10) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS clienti (
  CKY_CNT varchar(30) NOT NULL DEFAULT '',
  CSG_TIPO_CNT varchar(10) NOT NULL DEFAULT '',
  CDS_CNT_RAGSOC varchar(100) NOT NULL DEFAULT ''
);

-- Filled by sync from import/imp_<name>.csv.
CREATE TABLE IF NOT EXISTS IMP_anamer (
  CKY_AZI varchar(10) NOT NULL DEFAULT '',
  CKY_MERC varchar(20) NOT NULL DEFAULT '',
  CKY_MERC_PADRE varchar(20) NOT NULL DEFAULT '',
  CDS_MERC varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS IMP_tpagam_anapag (
  CKY_AZI varchar(10) NOT NULL DEFAULT '',
  NGB_RIGA varchar(10) NOT NULL DEFAULT '',
  CKY_PAG varchar(10) NOT NULL DEFAULT '',
  CDS_PAG varchar(100) NOT NULL DEFAULT '',
  N4 varchar(20), N5 varchar(20), N6 varchar(20), N7 varchar(20), N8 varchar(20), N9 varchar(20),
  NPC_SCONTO varchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS IMP_artp_qta (
  CKY_ART varchar(30) NOT NULL DEFAULT '',
  NGB_ANNO int DEFAULT NULL,
  CKY_DEP varchar(10), N3 varchar(20), N4 varchar(20),
  NMP_INV decimal(15,3) NOT NULL DEFAULT 0,
  NMP_CAR decimal(15,3) NOT NULL DEFAULT 0,
  NMP_SCAR decimal(15,3) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS IMP_artp_ordi (
  CKY_ART varchar(30) NOT NULL DEFAULT '',
  N1 varchar(20), N2 varchar(20), N3 varchar(20),
  NMP_DISP decimal(15,3) NOT NULL DEFAULT 0,
  NMP_IMP decimal(15,3) NOT NULL DEFAULT 0,
  NMP_ORD decimal(15,3) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS IMP_artm_vid (
  CKY_ART varchar(30) NOT NULL DEFAULT '',
  N1 varchar(20), N2 varchar(20), N3 varchar(20),
  NMP_VEN1 double NOT NULL DEFAULT 0,
  NMP_VEN2 double NOT NULL DEFAULT 0,
  NMP_VEN3 double NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS IMP_vidad (
  CKY_ART varchar(30) NOT NULL DEFAULT '',
  N1 varchar(20), N2 varchar(20), N3 varchar(20),
  CDS_VID1 varchar(100) NOT NULL DEFAULT '',
  CDS_VID2 varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS IMP_arti (CKY_ART varchar(30), CDS_ART varchar(100));
CREATE TABLE IF NOT EXISTS IMP_arti_listini (CKY_ART varchar(30), NMP_PREZZO varchar(20));
CREATE TABLE IF NOT EXISTS IMP_alias (CKY_ART varchar(30), CSG_ART_ALT varchar(30));
CREATE TABLE IF NOT EXISTS IMP_ananatart (CKY_NATART varchar(20), CDS_NATART varchar(100));
CREATE TABLE IF NOT EXISTS IMP_prez (CKY_ART varchar(30), NMP_PREZZO varchar(20));
CREATE TABLE IF NOT EXISTS IMP_rudt (CKY_CNT varchar(30), CDS_CNT varchar(100));
CREATE TABLE IF NOT EXISTS IMP_pico (CKY_ART varchar(30), CDS_PICO varchar(100));
CREATE TABLE IF NOT EXISTS IMP_scad_d (CKY_CNT varchar(30), CDS_SCAD varchar(100));
CREATE TABLE IF NOT EXISTS IMP_scad_m (CKY_CNT varchar(30), CDS_SCAD varchar(100));
CREATE TABLE IF NOT EXISTS IMP_ordc_d (CKY_CNT varchar(30), CKY_ART varchar(30));
CREATE TABLE IF NOT EXISTS IMP_vidcd (CKY_CNT varchar(30), CDS_VID varchar(100));
CREATE TABLE IF NOT EXISTS IMP_pico_vid (CKY_ART varchar(30), CDS_PICO varchar(100));
CREATE TABLE IF NOT EXISTS IMP_artm_for (CKY_ART varchar(30), CKY_CNT varchar(30));
CREATE TABLE IF NOT EXISTS IMP_ordf_d (CKY_CNT varchar(30), CKY_ART varchar(30));
