-- SytaVan picking: the tables the picking screen reads and writes (SQLite).
-- Every table carries codditt (the company). Numbers with decimals are DOUBLE: Mono.Data.Sqlite reads REAL as single precision.

CREATE TABLE SETTINGS (codditt TEXT NOT NULL DEFAULT '', programma TEXT, sezione TEXT, sottosez TEXT, chiave TEXT, valore TEXT);

-- warehouses (tb_gestubi = 'S': the warehouse uses locations) and their locations
CREATE TABLE TABMAGA (codditt TEXT, tb_codmaga INTEGER, tb_desmaga TEXT, tb_gestubi TEXT DEFAULT 'N');
CREATE TABLE ANAUBIC (codditt TEXT, ub_magaz INTEGER, ub_ubicaz TEXT, ub_descr TEXT);

-- articles, sizes, lots, barcodes, job orders
CREATE TABLE ARTICO (codditt TEXT, ar_codart TEXT, ar_descr TEXT, ar_unmis TEXT, ar_unmis2 TEXT DEFAULT '', ar_confez2 TEXT DEFAULT '',
  ar_gesfasi TEXT DEFAULT 'N', ar_gescomm TEXT DEFAULT 'N', ar_geslotti TEXT DEFAULT 'N', ar_gesmatr TEXT DEFAULT 'N',
  ar_gesubic TEXT DEFAULT 'N', ar_codtagl INTEGER DEFAULT 0, ar_codnomc TEXT DEFAULT '');
CREATE TABLE ARTFASI (codditt TEXT, af_codart TEXT, af_fase INTEGER, af_descr TEXT);
CREATE TABLE TABTAGL (codditt TEXT, tb_codtagl INTEGER, tb_destagl TEXT,
  tb_dest01 TEXT DEFAULT '', tb_dest02 TEXT DEFAULT '', tb_dest03 TEXT DEFAULT '', tb_dest04 TEXT DEFAULT '', tb_dest05 TEXT DEFAULT '', tb_dest06 TEXT DEFAULT '',
  tb_dest07 TEXT DEFAULT '', tb_dest08 TEXT DEFAULT '', tb_dest09 TEXT DEFAULT '', tb_dest10 TEXT DEFAULT '', tb_dest11 TEXT DEFAULT '', tb_dest12 TEXT DEFAULT '',
  tb_dest13 TEXT DEFAULT '', tb_dest14 TEXT DEFAULT '', tb_dest15 TEXT DEFAULT '', tb_dest16 TEXT DEFAULT '', tb_dest17 TEXT DEFAULT '', tb_dest18 TEXT DEFAULT '',
  tb_dest19 TEXT DEFAULT '', tb_dest20 TEXT DEFAULT '', tb_dest21 TEXT DEFAULT '', tb_dest22 TEXT DEFAULT '', tb_dest23 TEXT DEFAULT '', tb_dest24 TEXT DEFAULT '');
CREATE TABLE ANALOTTI (codditt TEXT, alo_codart TEXT, alo_lotto INTEGER, alo_lottox TEXT);
CREATE TABLE BARCODE (codditt TEXT, bc_code TEXT, bc_codart TEXT, bc_unmis TEXT, bc_fase INTEGER DEFAULT 0, bc_tagl TEXT DEFAULT '', bc_quant DOUBLE DEFAULT 1);
CREATE TABLE COMMESS (codditt TEXT, co_comme INTEGER, co_descr1 TEXT);

-- stock by warehouse and location (eu_ubicaz = '' where the warehouse has no locations); eu_dtultcar = last load date
CREATE TABLE ESISTUBI (codditt TEXT, eu_codart TEXT, eu_magaz INTEGER, eu_ubicaz TEXT DEFAULT '', eu_lotto INTEGER DEFAULT 0,
  eu_commeca INTEGER DEFAULT 0, eu_tctaglia TEXT DEFAULT '', eu_quant DOUBLE DEFAULT 0, eu_dtultcar TEXT DEFAULT '');

-- load units (UdC) scanned at picking: one row per article held; ud_bloccata = 'S' once processed
CREATE TABLE UDC (codditt TEXT, ud_codudc TEXT, ud_codart TEXT, ud_lotto INTEGER DEFAULT 0, ud_quant DOUBLE DEFAULT 1, ud_bloccata TEXT DEFAULT 'N');

-- customers, carriers, destinations
-- an_scorpo = 'S': prices including VAT; an_valuta = currency code, 0 = the company's
CREATE TABLE ANAGRA (codditt TEXT, an_conto INTEGER, an_descr1 TEXT, an_cap TEXT, an_citta TEXT, an_scorpo TEXT DEFAULT 'N', an_valuta INTEGER DEFAULT 0);
CREATE TABLE TABVETT (codditt TEXT, tb_codvett INTEGER, tb_desvett TEXT);
CREATE TABLE DESTDIV (codditt TEXT, dd_conto INTEGER, dd_coddest INTEGER, dd_nomdest TEXT, dd_cap TEXT, dd_citta TEXT);

-- pickings: one TESTPIC row per pick note of a picking; tp_stato '' = free, 'P' = taken, 'C' = completed;
-- tp_opnomest = the operator who took it
CREATE TABLE TESTPIC (codditt TEXT, tp_idpick INTEGER, tp_rigapick INTEGER, tp_conto INTEGER, tp_codvett INTEGER DEFAULT 0, tp_coddest INTEGER DEFAULT 0,
  tp_magaz INTEGER, tp_tiporkp TEXT, tp_note TEXT DEFAULT '', tp_mxnumdoc INTEGER DEFAULT 0, tp_mxserie TEXT DEFAULT ' ', tp_datdoc TEXT,
  tp_flchiusa TEXT DEFAULT 'N', tp_totcoll DOUBLE DEFAULT 0, tp_peso DOUBLE DEFAULT 0, tp_pesonetto DOUBLE DEFAULT 0, tp_aspetto TEXT DEFAULT '',
  tp_opnomest TEXT DEFAULT '', tp_stato TEXT DEFAULT '');
-- picking rows; mp_pacco = code of the package the row sits in ('' = none yet)
CREATE TABLE MOVPIC (codditt TEXT, mp_idpick INTEGER, mp_rigapick INTEGER, mp_riga INTEGER, mp_codart TEXT, mp_fase INTEGER DEFAULT 0,
  mp_commeca INTEGER DEFAULT 0, mp_lotto INTEGER DEFAULT 0, mp_codalflot TEXT DEFAULT '', mp_matric TEXT DEFAULT '', mp_tctaglia TEXT DEFAULT '',
  mp_ump TEXT DEFAULT '', mp_unmis TEXT DEFAULT '', mp_quant DOUBLE DEFAULT 0, mp_quantriscr DOUBLE DEFAULT 0, mp_colli DOUBLE DEFAULT 0,
  mp_colliriscr DOUBLE DEFAULT 0, mp_ubicaz TEXT DEFAULT '', mp_pacco TEXT DEFAULT '');
-- the pick notes of a picking as they were when it was taken, put back when it is deleted
CREATE TABLE TESTPICINIZ AS SELECT * FROM TESTPIC WHERE 0;
CREATE TABLE MOVPICINIZ AS SELECT * FROM MOVPIC WHERE 0;
-- packages of a picking; a negative code is the picking's fictitious package (pack after picking)
CREATE TABLE PACPICK (codditt TEXT, pp_idpick INTEGER, pp_codpacco TEXT, pp_despall TEXT DEFAULT '', pp_codcvuo INTEGER DEFAULT 0, pp_multiprod TEXT DEFAULT 'N');

-- documents created on completion
CREATE TABLE TESTMAG (codditt TEXT, tm_tipork TEXT, tm_anno INTEGER, tm_serie TEXT, tm_numdoc INTEGER, tm_datdoc TEXT, tm_conto INTEGER,
  tm_coddest INTEGER DEFAULT 0, tm_codvett INTEGER DEFAULT 0, tm_magaz INTEGER, tm_totcoll DOUBLE DEFAULT 0, tm_peso DOUBLE DEFAULT 0,
  tm_pesonetto DOUBLE DEFAULT 0, tm_aspetto TEXT DEFAULT '', tm_scorpo TEXT DEFAULT 'N', tm_valuta INTEGER DEFAULT 0, tm_idpick INTEGER);
CREATE TABLE MOVMAG (codditt TEXT, mm_tipork TEXT, mm_anno INTEGER, mm_serie TEXT, mm_numdoc INTEGER, mm_riga INTEGER, mm_codart TEXT,
  mm_descr TEXT, mm_unmis TEXT, mm_quant DOUBLE, mm_fase INTEGER DEFAULT 0, mm_commeca INTEGER DEFAULT 0, mm_lotto INTEGER DEFAULT 0,
  mm_matric TEXT DEFAULT '', mm_tctaglia TEXT DEFAULT '', mm_ubicaz TEXT DEFAULT '', mm_magaz INTEGER, mm_stasino TEXT DEFAULT 'N');
CREATE TABLE KEYMAG (codditt TEXT, km_tipork TEXT, km_anno INTEGER, km_serie TEXT, km_numdoc INTEGER, km_magaz INTEGER);

-- print work tables
CREATE TABLE TTSTCO (codditt TEXT, instid INTEGER, tt_riga INTEGER, tt_codart TEXT, tt_descr TEXT, tt_barcode TEXT DEFAULT '',
  tt_pacco TEXT DEFAULT '', tt_despall TEXT DEFAULT '', tt_numpacco INTEGER DEFAULT 0, tt_quant DOUBLE DEFAULT 0, tt_unmis TEXT DEFAULT '', tt_conto INTEGER DEFAULT 0);
CREATE TABLE TTMOVPAC (codditt TEXT, instid INTEGER, tt_riga INTEGER, tt_pacco TEXT, tt_despall TEXT DEFAULT '', tt_numpacco INTEGER DEFAULT 0,
  tt_codart TEXT, tt_descr TEXT, tt_unmis TEXT, tt_quant DOUBLE, tt_lotto TEXT DEFAULT '', tt_matric TEXT DEFAULT '', tt_tctaglia TEXT DEFAULT '', tt_conto INTEGER DEFAULT 0);
