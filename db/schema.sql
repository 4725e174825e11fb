-- EvdaDex: MariaDB schema of database `belralio` and the seed rows the program expects.
-- Loaded once by db/start-db.sh into a new database (server runs with lower_case_table_names=1,
-- sql_mode=NO_ENGINE_SUBSTITUTION, utf8mb4). Written from the SQL in src/*.vb.
-- Conventions: every table has id_sys INT AUTO_INCREMENT PRIMARY KEY; table names lower-case;
-- flag CHAR(1) NOT NULL DEFAULT 'A' ('D' = deleted); numbers signed DEFAULT 0; text DEFAULT '';
-- dates NULL. Columns that mdlDatabase.UpdateDatabase adds after login are already here with the
-- type and size it gives (NVARCHAR written as VARCHAR), so its ALTER/CREATE statements fail
-- harmlessly; sdi_uuid/sdi_data/sdi_stato stay NULL by default because the code tests IS NULL.
-- Booleans are INT (the code stores -1/0/1 and compares with '1').

SET NAMES utf8mb4;

-- ---------------------------------------------------------------- master data

CREATE TABLE clienti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Ragione VARCHAR(150) DEFAULT '',
  CFiscale VARCHAR(20) DEFAULT '',
  PIva VARCHAR(20) DEFAULT '',
  Indirizzo VARCHAR(150) DEFAULT '',
  Cap VARCHAR(10) DEFAULT '',
  `località` VARCHAR(100) DEFAULT '',
  Provincia VARCHAR(5) DEFAULT '',
  Nazione VARCHAR(50) DEFAULT '',
  Telefono VARCHAR(50) DEFAULT '',
  Fax VARCHAR(50) DEFAULT '',
  Email VARCHAR(100) DEFAULT '',
  SitoWeb VARCHAR(100) DEFAULT '',
  Note TEXT DEFAULT '',
  Id_Iva INT DEFAULT 0,
  Id_Pag INT DEFAULT 0,
  Id_Dic INT DEFAULT 0,
  id_usr INT DEFAULT 0,
  Disattivo INT DEFAULT 0,
  Raggruppa_Ordini INT DEFAULT 0,
  TipoFattura INT(10) DEFAULT 0,
  ordine_obbligatorio INT(10) DEFAULT 0,
  DisattivaSpedizione INT(10) DEFAULT 0,
  sede_sociale VARCHAR(250) DEFAULT '',
  luogo_destinazione VARCHAR(250) DEFAULT '',
  RiferimentoAmministrazione VARCHAR(100) DEFAULT '',
  CodiceNazione VARCHAR(2) DEFAULT '',
  CodiceDestinatario VARCHAR(7) DEFAULT '',
  Pec VARCHAR(100) DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE fornitori (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Ragione VARCHAR(150) DEFAULT '',
  CFiscale VARCHAR(20) DEFAULT '',
  PIva VARCHAR(20) DEFAULT '',
  Indirizzo VARCHAR(150) DEFAULT '',
  Cap VARCHAR(10) DEFAULT '',
  `località` VARCHAR(100) DEFAULT '',
  Provincia VARCHAR(5) DEFAULT '',
  Nazione VARCHAR(50) DEFAULT '',
  Telefono VARCHAR(50) DEFAULT '',
  Fax VARCHAR(50) DEFAULT '',
  Email VARCHAR(100) DEFAULT '',
  SitoWeb VARCHAR(100) DEFAULT '',
  Note TEXT DEFAULT '',
  id_usr INT DEFAULT 0,
  -- written only by the SDI purchase-invoice import (frmReportFatturePA.SalvaNuovoFornitore)
  Codice VARCHAR(20) DEFAULT '',
  Denominazione VARCHAR(150) DEFAULT '',
  CodiceFiscale VARCHAR(20) DEFAULT '',
  PartitaIva VARCHAR(20) DEFAULT '',
  Citta VARCHAR(100) DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE vettori (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Nome VARCHAR(100) DEFAULT '',
  Indirizzo VARCHAR(150) DEFAULT '',
  Cap VARCHAR(10) DEFAULT '',
  `località` VARCHAR(100) DEFAULT '',
  Provincia VARCHAR(5) DEFAULT '',
  Telefono VARCHAR(50) DEFAULT '',
  Fax VARCHAR(50) DEFAULT '',
  Email VARCHAR(100) DEFAULT '',
  SitoWeb VARCHAR(100) DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE tab_comuni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Comune VARCHAR(100) DEFAULT '',
  Provincia VARCHAR(5) DEFAULT '',
  Cap VARCHAR(10) DEFAULT '',
  Istat VARCHAR(10) DEFAULT ''
);

CREATE TABLE codice_iva (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Codice VARCHAR(20) DEFAULT '',
  Descrizione VARCHAR(100) DEFAULT '',
  Aliquota INT DEFAULT 0,
  Bolli DECIMAL(12,3) DEFAULT 0,
  Imponibile DECIMAL(12,3) DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE tipo_pagamento (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Descrizione VARCHAR(100) DEFAULT '',
  Rate INT DEFAULT 0,
  Spese_Incasso DECIMAL(12,3) DEFAULT 0,
  Spese_Trasporto DECIMAL(12,3) DEFAULT 0,
  Scadenza_Data_Fattura INT DEFAULT 0,
  Scadenza_Fine_Mese INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- simple lookups edited by frmTabDati (Descrizione only; the code never sets Flag on insert)
CREATE TABLE causali_spedizioni (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE condizioni_offerta (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE clienti_principali (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE diciture_offerte (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE diciture (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE programmi (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE tipo_reso (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE tipo_parti (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE unita_misura (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE partnumber_documenti_tipologia (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE causali_ritardo (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE categorie_partnumber (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE materiali_categorie (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE materiali_depositi (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE reparti_lavorazione (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');
-- Tipo: 'C' carico, 'S' scarico
CREATE TABLE materiali_documenti_causali (id_sys INT AUTO_INCREMENT PRIMARY KEY, Descrizione VARCHAR(255) DEFAULT '', Tipo CHAR(1) DEFAULT '', Flag CHAR(1) NOT NULL DEFAULT 'A');

-- ---------------------------------------------------------------- offers, orders, acceptances

CREATE TABLE offerte (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  Id_cli INT DEFAULT 0,
  id_pag INT DEFAULT 0,
  Note TEXT DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE offerte_partnumber (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_off INT DEFAULT 0,
  id_par INT DEFAULT 0,
  codice_par_new VARCHAR(50) DEFAULT '',
  desc_par_new VARCHAR(255) DEFAULT '',
  Quantita INT DEFAULT 0,
  Prezzo DECIMAL(12,3) DEFAULT 0,
  Data DATE NULL,
  rif_cliente VARCHAR(255) DEFAULT '',
  rif_data DATE NULL
);

CREATE TABLE offerte_condizioni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_off INT DEFAULT 0,
  id_con INT DEFAULT 0,
  posizione INT DEFAULT 0
);

CREATE TABLE ordini (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  Id_cli INT DEFAULT 0,
  id_pag INT DEFAULT 0,
  id_res INT DEFAULT 0,
  riferimento VARCHAR(100) DEFAULT '',
  data_riferimento DATE NULL,
  note TEXT DEFAULT '',
  Stato CHAR(1) DEFAULT '',
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE ordini_partnumber (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_ord INT DEFAULT 0,
  id_par INT DEFAULT 0,
  id_acc INT DEFAULT 0,
  Item VARCHAR(50) DEFAULT '',
  Quantita INT DEFAULT 0,
  Prezzo DECIMAL(12,3) DEFAULT 0,
  quantita_ric INT DEFAULT 0,
  Stato CHAR(1) DEFAULT '',
  posizione INT DEFAULT 0,
  note TEXT DEFAULT '',
  -- only read: frmClientiAccettazioni.3 shows getRecord("Ordini_partnumber", ..., "Numero")
  Numero INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE accettazioni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  data_ricezione DATE NULL,
  id_cli INT DEFAULT 0,
  id_par INT DEFAULT 0,
  numero_ddt VARCHAR(50) DEFAULT '',
  data_ddt DATE NULL,
  qnt_ddt INT DEFAULT 0,
  qnt_ddt2 INT DEFAULT 0,
  quantita INT DEFAULT 0,
  listino DECIMAL(12,3) DEFAULT 0,
  data_consegna DATE NULL,
  riferimento_ciclo VARCHAR(100) DEFAULT '',
  materiale VARCHAR(100) DEFAULT '',
  specifica_materiale VARCHAR(100) DEFAULT '',
  id_rif INT DEFAULT 0,
  data_rif DATE NULL,
  id_ord INT DEFAULT 0,
  iniziato CHAR(1) DEFAULT '',
  data_inizio DATE NULL,
  stato CHAR(1) DEFAULT '',
  qnt_lavorata INT DEFAULT 0,
  qnt_spedita INT DEFAULT 0,
  tipo_stampa_cco INT DEFAULT 0,
  gestione_vernice INT DEFAULT 0,
  riparazione INT DEFAULT 0,
  benestare_qualita INT(10) DEFAULT 0,
  codice_operatore VARCHAR(50) DEFAULT '',
  id_ritardo INT DEFAULT 0,
  reparto VARCHAR(100) DEFAULT '',
  note TEXT DEFAULT '',
  note_accettazione TEXT DEFAULT '',
  sigle_nor_acc VARCHAR(250) DEFAULT '',
  sigle_nor_acc_residue VARCHAR(250) DEFAULT '',
  data_fine_lavorazione DATE NULL,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- read only by mdlReport.ReportClientiCCO (LEFT JOIN ... accettazioni_dati_cco.*); never written
CREATE TABLE accettazioni_dati_cco (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_acc INT DEFAULT 0
);

-- processing steps of an acceptance; stato 'C' current, 'L' pending, 'F' done
CREATE TABLE lavorazioni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_acc INT DEFAULT 0,
  posizione INT DEFAULT 0,
  id_nor INT DEFAULT 0,
  id_mag INT DEFAULT 0,
  data DATE NULL,
  ora VARCHAR(20) DEFAULT '',
  qnt_inizio INT DEFAULT 0,
  qnt_lavorata INT DEFAULT 0,
  qnt_scarto INT DEFAULT 0,
  id_col INT DEFAULT 0,
  note TEXT DEFAULT '',
  stato CHAR(1) NOT NULL DEFAULT ''
);

CREATE TABLE lavorazione_controlli (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_lav INT DEFAULT 0,
  id_con INT DEFAULT 0,
  valore1 VARCHAR(255) DEFAULT '',
  valore2 VARCHAR(255) DEFAULT '',
  valore3 VARCHAR(255) DEFAULT '',
  valore4 VARCHAR(255) DEFAULT '',
  qnt_scarto INT DEFAULT 0,
  note TEXT DEFAULT '',
  data DATE NULL,
  ora VARCHAR(20) DEFAULT '',
  serial_number VARCHAR(100) DEFAULT '',
  causa TEXT DEFAULT '',
  correzione TEXT DEFAULT '',
  azione TEXT DEFAULT ''
);

CREATE TABLE lavorazioni_divise (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_lav INT DEFAULT 0,
  data DATE NULL,
  quantita INT DEFAULT 0,
  id_usr INT DEFAULT 0,
  attivata INT DEFAULT 0
);

-- ---------------------------------------------------------------- delivery notes, invoices, notes

-- delivery notes: to customers (id_for=0) and to subcontractors (id_for>0)
CREATE TABLE bolle (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Anno_doc INT DEFAULT 0,
  Numero_doc INT DEFAULT 0,
  Data DATE NULL,
  Tipo CHAR(1) DEFAULT '',
  Id_cli INT DEFAULT 0,
  Id_for INT DEFAULT 0,
  Colli INT DEFAULT 0,
  Aspetto VARCHAR(100) DEFAULT '',
  Id_spe INT DEFAULT 0,
  Id_vet INT DEFAULT 0,
  Note TEXT DEFAULT '',
  Conto_visione INT DEFAULT 0,
  Porto VARCHAR(50) DEFAULT '',
  Data_ora VARCHAR(50) DEFAULT '',
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- note is exactly what UpdateDatabase's "CHANGE COLUMN note note longtext" gives
CREATE TABLE bolle_item (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_bol INT DEFAULT 0,
  id_acc INT DEFAULT 0,
  id_lav INT DEFAULT 0,
  numero_cc INT DEFAULT 0,
  qnt_spedita INT DEFAULT 0,
  qnt_ricevuta INT DEFAULT 0,
  note LONGTEXT,
  id_fat INT DEFAULT 0,
  prezzo DECIMAL(12,3) DEFAULT 0,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE fatture (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  id_cli INT DEFAULT 0,
  id_pag INT DEFAULT 0,
  id_iva INT DEFAULT 0,
  id_dic INT DEFAULT 0,
  spese_incasso DECIMAL(12,3) DEFAULT 0,
  spese_trasporto DECIMAL(12,3) DEFAULT 0,
  spese_imposta DECIMAL(12,3) DEFAULT 0,
  bolli DECIMAL(12,3) DEFAULT 0,
  imponibile DECIMAL(12,3) DEFAULT 0,
  imposta DECIMAL(12,3) DEFAULT 0,
  valuta VARCHAR(10) DEFAULT '',
  tasso_cambio FLOAT(8,5) DEFAULT 0,
  split_payment INT(10) DEFAULT 0,
  Invio INT(11) DEFAULT 0,
  Note VARCHAR(500) DEFAULT '',
  Cig VARCHAR(50) DEFAULT '',
  Cup VARCHAR(50) DEFAULT '',
  sdi_uuid VARCHAR(50) NULL,
  sdi_data DATE NULL,
  sdi_stato VARCHAR(50) NULL,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE fatture_item (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_fat INT DEFAULT 0,
  id_ddt INT DEFAULT 0,
  prezzo DECIMAL(12,3) DEFAULT 0,
  id_iva INT DEFAULT 0,
  pn_codice VARCHAR(50) DEFAULT '',
  pn_descrizione VARCHAR(255) DEFAULT '',
  pn_qnt INT DEFAULT 0,
  note TEXT DEFAULT ''
);

-- credit ('C') and debit ('D') notes
CREATE TABLE note_cd (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Tipo CHAR(1) DEFAULT '',
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  id_cli INT DEFAULT 0,
  id_pag INT DEFAULT 0,
  id_iva INT DEFAULT 0,
  id_dic INT DEFAULT 0,
  spese_incasso DECIMAL(12,3) DEFAULT 0,
  spese_trasporto DECIMAL(12,3) DEFAULT 0,
  spese_imposta DECIMAL(12,3) DEFAULT 0,
  bolli DECIMAL(12,3) DEFAULT 0,
  imponibile DECIMAL(12,3) DEFAULT 0,
  imposta DECIMAL(12,3) DEFAULT 0,
  note_qnt INT DEFAULT 0,
  note_prezzo DECIMAL(12,3) DEFAULT 0,
  Invio INT(11) DEFAULT 0,
  Note VARCHAR(500) DEFAULT '',
  Cig VARCHAR(50) DEFAULT '',
  Cup VARCHAR(50) DEFAULT '',
  sdi_uuid VARCHAR(50) NULL,
  sdi_data DATE NULL,
  sdi_stato VARCHAR(50) NULL,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE note_cd_item (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_not INT DEFAULT 0,
  id_fat INT DEFAULT 0,
  id_par INT DEFAULT 0,
  quantita INT DEFAULT 0,
  prezzo DECIMAL(12,3) DEFAULT 0,
  descrizione VARCHAR(250) DEFAULT ''
);

-- ---------------------------------------------------------------- part numbers and standards

CREATE TABLE partnumber (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Codice VARCHAR(50) DEFAULT '',
  Revisione VARCHAR(20) DEFAULT '',
  Descrizione VARCHAR(255) DEFAULT '',
  Data_Creazione DATE NULL,
  Id_Ctp INT DEFAULT 0,
  Id_Umt INT DEFAULT 0,
  Id_Umg INT DEFAULT 0,
  Id_UmA INT DEFAULT 0,
  Id_UmB INT DEFAULT 0,
  Id_UmC INT DEFAULT 0,
  Dimensione_UmA DECIMAL(12,3) DEFAULT 0,
  Dimensione_UmB DECIMAL(12,3) DEFAULT 0,
  Dimensione_UmC DECIMAL(12,3) DEFAULT 0,
  Protezione_Fori INT DEFAULT 0,
  Protezione_Zone INT DEFAULT 0,
  Protezione_Difficolta INT DEFAULT 0,
  Pallinatura_Euro DECIMAL(12,3) DEFAULT 0,
  Pallinatura_Euro_1 DECIMAL(12,3) DEFAULT 0,
  Pallinatura_Fuori_Standard INT DEFAULT 0,
  Minimo_scorta INT DEFAULT 0,
  Lead_Time INT DEFAULT 0,
  Id_Tpa INT DEFAULT 0,
  Id_Pro INT DEFAULT 0,
  Materiale VARCHAR(100) DEFAULT '',
  Specifica VARCHAR(100) DEFAULT '',
  Durezza VARCHAR(50) DEFAULT '',
  Id_Clp INT DEFAULT 0,
  Target_Velnetra DECIMAL(12,3) DEFAULT 0,
  target_alenia DECIMAL(12,3) DEFAULT 0,
  Note TEXT DEFAULT '',
  Ciclo_Fuori_Standard INT DEFAULT 0,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- customer price list / processing-cycle header
CREATE TABLE partnumber_clienti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_par INT DEFAULT 0,
  id_cli INT DEFAULT 0,
  listino DECIMAL(12,3) DEFAULT 0,
  data_listino DATE NULL
);

-- processing cycle: id_pac = partnumber_clienti.id_sys
CREATE TABLE partnumber_normative (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_pac INT DEFAULT 0,
  id_nor INT DEFAULT 0,
  posizione INT DEFAULT 0,
  id_mag INT DEFAULT 0
);

CREATE TABLE normative (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Codice VARCHAR(50) DEFAULT '',
  Descrizione VARCHAR(255) DEFAULT '',
  Revisione VARCHAR(20) DEFAULT '',
  Sigla VARCHAR(20) DEFAULT '',
  Limitazione TEXT DEFAULT '',
  Id_Ngr INT DEFAULT 0,
  Obsoleta INT DEFAULT 0,
  Flag_Modifica INT DEFAULT 0,
  `Certificato_Conformità` INT DEFAULT 0,
  Richiesta_Qualifica INT DEFAULT 0,
  Lavorazione_Esterna CHAR(1) DEFAULT '0',
  Consumo_Materiale CHAR(1) DEFAULT 0,
  Default_Lavorazione CHAR(1) DEFAULT '',
  Id_For INT DEFAULT 0,
  Id_Rev INT DEFAULT 0,
  Id_Cli INT DEFAULT 0,
  Attestato VARCHAR(100) DEFAULT '',
  Scadenza DATE NULL,
  Inizio_Lavorazione INT DEFAULT 0,
  DataCreazione DATE NULL,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE normative_gruppi (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Descrizione VARCHAR(255) DEFAULT '',
  Revisione VARCHAR(20) DEFAULT '',
  Sigla VARCHAR(20) DEFAULT '',
  Note_Revisione TEXT DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- Id_nor holds normative_gruppi.id_sys
CREATE TABLE normative_gruppi_revisione (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Id_nor INT DEFAULT 0,
  Revisione VARCHAR(20) DEFAULT '',
  Note TEXT DEFAULT '',
  data DATE NULL,
  Id_usr INT DEFAULT 0
);

-- check templates
CREATE TABLE controlli_normativa (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Codice VARCHAR(50) DEFAULT '',
  Descrizione VARCHAR(255) DEFAULT '',
  Revisione INT DEFAULT 0,
  Tipo_Controllo VARCHAR(50) DEFAULT '',
  N_Valori INT DEFAULT 0,
  Id_grn INT DEFAULT 0,
  Posizione INT DEFAULT 0,
  Desc_Val1 VARCHAR(100) DEFAULT '',
  Desc_Val2 VARCHAR(100) DEFAULT '',
  Desc_Val3 VARCHAR(100) DEFAULT '',
  Desc_Val4 VARCHAR(100) DEFAULT '',
  Tipo_Val1 INT DEFAULT 0,
  Tipo_Val2 INT DEFAULT 0,
  Tipo_Val3 INT DEFAULT 0,
  Tipo_Val4 INT DEFAULT 0,
  RA1 VARCHAR(50) DEFAULT '',
  RA2 VARCHAR(50) DEFAULT '',
  RA3 VARCHAR(50) DEFAULT '',
  RA4 VARCHAR(50) DEFAULT '',
  RB1 VARCHAR(50) DEFAULT '',
  RB2 VARCHAR(50) DEFAULT '',
  RB3 VARCHAR(50) DEFAULT '',
  RB4 VARCHAR(50) DEFAULT '',
  Val1 VARCHAR(100) DEFAULT '',
  Val2 VARCHAR(100) DEFAULT '',
  Val3 VARCHAR(100) DEFAULT '',
  Val4 VARCHAR(100) DEFAULT '',
  Note TEXT DEFAULT '',
  Stampa_Ciclo_Ridotto INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE normative_controlli (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_nor INT DEFAULT 0,
  id_con INT DEFAULT 0,
  posizione INT DEFAULT 0,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE normative_attestati (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_nor INT DEFAULT 0,
  id_cli INT DEFAULT 0,
  Attestato VARCHAR(100) DEFAULT '',
  Note TEXT DEFAULT '',
  Data DATE NULL,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE autorizzazioni_collaudatori (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_usr INT DEFAULT 0,
  id_nor INT DEFAULT 0
);

-- ---------------------------------------------------------------- paint store

-- ConsumoMensile is exactly what UpdateDatabase's CHANGE COLUMN gives (float NULL default 0)
CREATE TABLE magazzino_tipo (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Prodotto VARCHAR(100) DEFAULT '',
  Specifica VARCHAR(100) DEFAULT '',
  Descrizione VARCHAR(255) DEFAULT '',
  Color VARCHAR(50) DEFAULT '',
  id_base VARCHAR(50) DEFAULT '',
  id_catalyst VARCHAR(50) DEFAULT '',
  id_thinner1 VARCHAR(50) DEFAULT '',
  id_thinner2 VARCHAR(50) DEFAULT '',
  Tipo VARCHAR(1) DEFAULT '',
  LTMesi INT(10) DEFAULT 0,
  ConsumoMensile FLOAT NULL DEFAULT 0,
  PuntoRiordino INT(10) DEFAULT 0,
  LitriKit FLOAT DEFAULT 0,
  DataCreazione DATE NULL,
  DataUltimaModifica DATE NULL,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- paint lots (barcode = 3 characters + id_sys); scadenza_* are typed text, *_new real dates
CREATE TABLE magazzino_provenienza (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_mag INT DEFAULT 0,
  pcl INT DEFAULT 0,
  id_for INT DEFAULT 0,
  nrm VARCHAR(50) DEFAULT '',
  data VARCHAR(20) DEFAULT '',
  ddt VARCHAR(50) DEFAULT '',
  Kit INT DEFAULT 0,
  programma VARCHAR(100) DEFAULT '',
  lotto_base VARCHAR(50) DEFAULT '',
  scadenza_base VARCHAR(20) DEFAULT '',
  scadenza_base_new DATE NULL,
  lotto_cat VARCHAR(50) DEFAULT '',
  scadenza_cat VARCHAR(20) DEFAULT '',
  scadenza_cat_new DATE NULL,
  lotto_comp VARCHAR(50) DEFAULT '',
  scadenza_comp VARCHAR(20) DEFAULT '',
  scadenza_comp_new DATE NULL,
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- ---------------------------------------------------------------- materials store, supplier orders

CREATE TABLE materiali (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Codice VARCHAR(50) DEFAULT '',
  Descrizione VARCHAR(255) DEFAULT '',
  id_categoria INT DEFAULT 0,
  id_iva INT DEFAULT 0,
  id_um INT DEFAULT 0,
  PrezzoA DECIMAL(12,3) DEFAULT 0,
  PrezzoV DECIMAL(12,3) DEFAULT 0,
  Scorta DECIMAL(12,3) DEFAULT 0,
  quantita DECIMAL(12,3) DEFAULT 0,
  Note TEXT DEFAULT '',
  id_usr INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- Tipo 'C' carico (id_des = fornitori), 'S' scarico (id_des = clienti), 'A' allineamento
CREATE TABLE materiali_documenti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  Tipo CHAR(1) DEFAULT '',
  id_cau INT DEFAULT 0,
  id_dep INT DEFAULT 0,
  id_des INT DEFAULT 0,
  riferimento VARCHAR(100) DEFAULT '',
  riferimento_data DATE NULL,
  Note TEXT DEFAULT '',
  id_usr INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- stock movements; Tab_rif 'CARMAG', 'SCAMAG', 'ALLMAG'
CREATE TABLE materiali_documenti_item (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Id_rif INT DEFAULT 0,
  Tab_rif VARCHAR(10) DEFAULT '',
  tipo CHAR(1) DEFAULT '',
  id_mat INT DEFAULT 0,
  id_dep INT DEFAULT 0,
  data DATE NULL,
  Destinatario VARCHAR(150) DEFAULT '',
  prezzo DECIMAL(12,3) DEFAULT 0,
  quantita DECIMAL(12,3) DEFAULT 0,
  Note TEXT DEFAULT '',
  id_usr INT DEFAULT 0
);

CREATE TABLE materiali_listino_clienti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_mat INT DEFAULT 0,
  id_cli INT DEFAULT 0,
  Listino DECIMAL(12,3) DEFAULT 0
);

CREATE TABLE materiali_listino_fornitori (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_mat INT DEFAULT 0,
  id_for INT DEFAULT 0,
  Listino DECIMAL(12,3) DEFAULT 0
);

CREATE TABLE ordini_fornitori (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Anno INT DEFAULT 0,
  Numero INT DEFAULT 0,
  Data DATE NULL,
  Id_for INT DEFAULT 0,
  id_pag INT DEFAULT 0,
  id_vet INT DEFAULT 0,
  id_spe INT DEFAULT 0,
  data_consegna DATE NULL,
  note TEXT DEFAULT '',
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- id_mat 0 = free-text row (text in note)
CREATE TABLE ordini_fornitori_materiali (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_ord INT DEFAULT 0,
  id_mat INT DEFAULT 0,
  Quantita DECIMAL(12,3) DEFAULT 0,
  Prezzo DECIMAL(12,3) DEFAULT 0,
  posizione INT DEFAULT 0,
  note TEXT DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- subcontractor returns
CREATE TABLE ricezione_ct (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  data DATE NULL,
  ddt VARCHAR(50) DEFAULT '',
  data_ddt DATE NULL,
  coc VARCHAR(100) DEFAULT '',
  ciclo VARCHAR(100) DEFAULT '',
  id_for INT DEFAULT 0,
  id_lav INT DEFAULT 0,
  qnt_ricevuta INT DEFAULT 0,
  note TEXT DEFAULT '',
  flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- ---------------------------------------------------------------- quality, instruments, statistics

CREATE TABLE strumenti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  ordine VARCHAR(50) DEFAULT '',
  matricola VARCHAR(50) DEFAULT '',
  strumento VARCHAR(100) DEFAULT '',
  grandezza VARCHAR(100) DEFAULT '',
  frequenza_taratura INT DEFAULT 0,
  tarato_da VARCHAR(100) DEFAULT '',
  reparto VARCHAR(100) DEFAULT '',
  in_uso INT DEFAULT 0,
  sogg_taratura INT DEFAULT 0,
  data_scadenza DATE NULL,
  tarato_con VARCHAR(100) DEFAULT '',
  note TEXT DEFAULT '',
  id_usr INT DEFAULT 0,
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

CREATE TABLE test_report (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_acc INT DEFAULT 0,
  tipo VARCHAR(50) DEFAULT '',
  data DATE NULL,
  numero INT DEFAULT 0,
  partita VARCHAR(100) DEFAULT '',
  fase VARCHAR(100) DEFAULT '',
  sn VARCHAR(100) DEFAULT '',
  prodotto VARCHAR(100) DEFAULT '',
  aspetto VARCHAR(100) DEFAULT '',
  spessore_richiesto VARCHAR(100) DEFAULT '',
  spessore_rilevato VARCHAR(100) DEFAULT '',
  controllo_adesione VARCHAR(100) DEFAULT '',
  esito VARCHAR(50) DEFAULT '',
  id_usr INT DEFAULT 0,
  operatore VARCHAR(100) DEFAULT ''
);

-- read only (frmStatiticaTestDurometro); filled outside this program
CREATE TABLE registrazioni_durometro (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Scala VARCHAR(20) DEFAULT '',
  Tolleranza VARCHAR(20) DEFAULT '',
  Lettura1 DECIMAL(12,3) DEFAULT 0,
  Lettura2 DECIMAL(12,3) DEFAULT 0,
  Lettura3 DECIMAL(12,3) DEFAULT 0,
  Media DECIMAL(12,3) DEFAULT 0,
  Data DATE NULL,
  id_col INT DEFAULT 0,
  Note TEXT DEFAULT ''
);

CREATE TABLE statistica_convalida (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Data_Dal DATE NULL,
  Data_Al DATE NULL,
  Operatore VARCHAR(100) DEFAULT ''
);

-- ---------------------------------------------------------------- users, permissions, numbering, options

-- Password in plain text (frmTabUtenti); Profilo 'A' admin, 'U' user, 'C' collaudatore
CREATE TABLE utenti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  `User` VARCHAR(50) DEFAULT '',
  Password VARCHAR(50) DEFAULT '',
  Nome VARCHAR(100) DEFAULT '',
  Profilo CHAR(1) DEFAULT '',
  controllo_qualita INT(10) DEFAULT 0,
  eliminazione_doc INT(10) DEFAULT 0,
  Matricola VARCHAR(20) DEFAULT '',
  Badge VARCHAR(50) DEFAULT '',
  Timbro VARCHAR(255) DEFAULT '',
  Flag CHAR(1) NOT NULL DEFAULT 'A'
);

-- permission codes M01..M73, D00 (delete)
CREATE TABLE utenti_moduli (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_usr INT DEFAULT 0,
  modulo VARCHAR(10) DEFAULT ''
);

-- (1) counters by tipo in progressivo ('IVA', 'FOR'; update only, so the rows must exist);
-- (2) one row per numbered item (tipo 'SEG-ANO': id_rif, anno, numero), inserted by the code
CREATE TABLE progressivi (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(20) DEFAULT '',
  progressivo INT DEFAULT 0,
  id_rif INT DEFAULT 0,
  anno INT DEFAULT 0,
  numero INT DEFAULT 0
);

CREATE TABLE tab_opzioni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  update_software VARCHAR(255) DEFAULT ''
);

-- same columns as the CREATE TABLE in UpdateDatabase
CREATE TABLE tab_opzioni_invio_report (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  tipologia_invio VARCHAR(10) DEFAULT '',
  smtp_server VARCHAR(150) DEFAULT '',
  smtp_port VARCHAR(10) DEFAULT '',
  smtp_user VARCHAR(150) DEFAULT '',
  smtp_password VARCHAR(150) DEFAULT '',
  email_invio VARCHAR(255) DEFAULT '',
  data_invio DATE NULL,
  status VARCHAR(5) DEFAULT ''
);

-- ---------------------------------------------------------------- SDI purchase-invoice import only
-- (frmReportFatturePA.SaveReceivingInvoice; nothing in the program fills tab_iva / tab_pagamenti)

CREATE TABLE fatture_acquisti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  IdCausale INT DEFAULT 0,
  data VARCHAR(30) DEFAULT '',
  Protocollo INT DEFAULT 0,
  numero VARCHAR(50) DEFAULT '',
  IdFornitore INT DEFAULT 0,
  IdConto INT DEFAULT 0,
  IdPagamento INT DEFAULT 0,
  Note TEXT DEFAULT '',
  Nota_Credito INT DEFAULT 0,
  Imponibile DECIMAL(12,3) DEFAULT 0,
  Iva DECIMAL(12,3) DEFAULT 0,
  Totale DECIMAL(12,3) DEFAULT 0,
  sdi_uuid VARCHAR(50) DEFAULT '',
  sdi_data VARCHAR(30) DEFAULT '',
  sdi_stato VARCHAR(10) DEFAULT ''
);

CREATE TABLE fatture_acquisti_descrizioni (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_fat INT DEFAULT 0,
  Importo DECIMAL(12,3) DEFAULT 0,
  id_iva INT DEFAULT 0,
  iva DECIMAL(12,3) DEFAULT 0,
  descrizione TEXT DEFAULT '',
  quantita VARCHAR(30) DEFAULT ''
);

CREATE TABLE tab_iva (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  Aliquota DECIMAL(5,2) DEFAULT 0
);

CREATE TABLE tab_pagamenti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  CodiceFattura VARCHAR(10) DEFAULT ''
);

-- ---------------------------------------------------------------- read by code that never finds rows
-- documenti: frmSdiStato reads getRecord("Documenti", "id_sys", ..., "sdi_stato") under On Error Resume Next
CREATE TABLE documenti (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  sdi_stato VARCHAR(50) NULL
);

-- tab_dati: mdlDatabaseUpdate.UpdateClientiDicitura (never called)
CREATE TABLE tab_dati (
  id_sys INT AUTO_INCREMENT PRIMARY KEY,
  id_orig INT DEFAULT 0,
  tipo VARCHAR(20) DEFAULT ''
);

-- ================================================================ seed rows

-- administrator: User ADMIN, password admin (stored in plain text, as frmTabUtenti saves it)
INSERT INTO utenti (id_sys, `User`, Password, Nome, Profilo, controllo_qualita, eliminazione_doc, Flag)
VALUES (1, 'ADMIN', 'admin', 'Amministratore', 'A', 1, 1, 'A');

-- update_software empty: no automatic update
INSERT INTO tab_opzioni (id_sys, update_software) VALUES (1, '');

-- e-mail report options: empty SMTP settings (EmailSend reads WHERE id_sys=1 and stops on an empty server)
INSERT INTO tab_opzioni_invio_report (id_sys, tipologia_invio, smtp_server, smtp_port, smtp_user, smtp_password, email_invio)
VALUES (1, '', '', '', '', '', '');

-- counters updated by setProgressivo(conn, tipo): new VAT codes (frmTabIva) and imported suppliers
INSERT INTO progressivi (tipo, progressivo) VALUES ('IVA', 0), ('FOR', 0);
