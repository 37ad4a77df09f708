-- Demo data standing in for the rest of the ERP (articles, warehouses, stock, customers, pickings ready to pick).
INSERT INTO TABMAGA VALUES ('PROVA', 1, 'Magazzino centrale', 'S'), ('PROVA', 2, 'Negozio', 'N');
INSERT INTO ANAUBIC VALUES ('PROVA', 1, 'A-01-01', 'Scaffale A, ripiano 1'), ('PROVA', 1, 'A-01-02', 'Scaffale A, ripiano 2'),
  ('PROVA', 1, 'B-02-01', 'Scaffale B, ripiano 1');
INSERT INTO ARTICO (codditt, ar_codart, ar_descr, ar_unmis, ar_unmis2, ar_confez2, ar_gesfasi, ar_gescomm, ar_geslotti, ar_gesmatr, ar_gesubic, ar_codtagl) VALUES
  ('PROVA', 'A001', 'Vite M6 inox', 'PZ', 'CF', '', 'N', 'N', 'N', 'N', 'S', 0),
  ('PROVA', 'A002', 'Vernice bianca 1L', 'PZ', '', '', 'N', 'N', 'S', 'N', 'S', 0),
  ('PROVA', 'A003', 'Trapano a batteria', 'PZ', '', '', 'N', 'N', 'N', 'S', 'S', 0),
  ('PROVA', 'A004', 'Maglia da lavoro', 'PZ', '', 'CT', 'N', 'N', 'N', 'N', 'S', 1),
  ('PROVA', 'A005', 'Telaio su misura', 'PZ', '', '', 'S', 'S', 'N', 'N', 'N', 0),
  ('PROVA', 'A006', 'Guanti in nitrile', 'PZ', '', '', 'N', 'N', 'N', 'N', 'N', 0);
INSERT INTO ARTFASI VALUES ('PROVA', 'A005', 10, 'Taglio'), ('PROVA', 'A005', 20, 'Assemblaggio');
INSERT INTO TABTAGL (codditt, tb_codtagl, tb_destagl, tb_dest01, tb_dest02, tb_dest03, tb_dest04) VALUES ('PROVA', 1, 'Taglie abbigliamento', 'S', 'M', 'L', 'XL');
INSERT INTO ANALOTTI VALUES ('PROVA', 'A002', 1, 'L2026A'), ('PROVA', 'A002', 2, 'L2026B');
INSERT INTO BARCODE VALUES ('PROVA', '8001234567895', 'A001', 'PZ', 0, '', 1), ('PROVA', '8001234567901', 'A004', 'PZ', 0, 'M', 1),
  ('PROVA', '8001234567918', 'A002', 'PZ', 0, '', 1), ('PROVA', '8001234567925', 'A005', 'PZ', 20, '', 1);
INSERT INTO BARCODE VALUES ('PROVA', '8001234567932', 'A004', 'PZ', 0, 'L', 1);
INSERT INTO COMMESS VALUES ('PROVA', 10, 'Commessa cantiere Rossi'), ('PROVA', 11, 'Commessa officina Bianchi');
INSERT INTO ESISTUBI VALUES
  ('PROVA', 'A001', 1, 'A-01-01', 0, 0, '', 120, '2026-11-02'), ('PROVA', 'A001', 1, 'A-01-02', 0, 0, '', 30, '2026-12-01'),
  ('PROVA', 'A002', 1, 'A-01-02', 1, 0, '', 12, '2026-10-15'), ('PROVA', 'A002', 1, 'B-02-01', 2, 0, '', 8, '2026-11-20'),
  ('PROVA', 'A003', 1, 'B-02-01', 0, 0, '', 4, '2026-11-05'),
  ('PROVA', 'A004', 1, 'A-01-01', 0, 0, 'M', 10, '2026-09-30'), ('PROVA', 'A004', 1, 'A-01-01', 0, 0, 'L', 6, '2026-09-30'),
  ('PROVA', 'A005', 1, '', 0, 10, '', 3, '2026-12-03'),
  ('PROVA', 'A006', 2, '', 0, 0, '', 200, '2026-12-10'), ('PROVA', 'A001', 2, '', 0, 0, '', 50, '2026-12-10');
INSERT INTO UDC VALUES ('PROVA', 'U0001', 'A002', 1, 5, 'N'), ('PROVA', 'U0002', 'A001', 0, 10, 'N'), ('PROVA', 'U0002', 'A003', 0, 1, 'N'),
  ('PROVA', 'U0002', 'A006', 0, 4, 'N');
INSERT INTO ANAGRA VALUES ('PROVA', 1001, 'Rossi Costruzioni Spa', '20100', 'Milano', 'N', 2), ('PROVA', 1002, 'Bianchi Officine Srl', '10121', 'Torino', 'S', 0),
  ('PROVA', 1003, 'Verdi Ferramenta', '40121', 'Bologna', 'N', 0);
INSERT INTO TABVETT VALUES ('PROVA', 1, 'Corriere Veloce'), ('PROVA', 2, 'Trasporti Nord');
INSERT INTO DESTDIV VALUES ('PROVA', 1001, 1, 'Cantiere Rossi Monza', '20900', 'Monza');
INSERT INTO TESTPIC (codditt, tp_idpick, tp_rigapick, tp_conto, tp_codvett, tp_coddest, tp_magaz, tp_tiporkp, tp_note, tp_mxnumdoc, tp_mxserie, tp_datdoc) VALUES
  ('PROVA', 1, 1, 1001, 1, 1, 1, 'R', 'Consegna entro venerdi', 101, ' ', '2026-12-10'),
  ('PROVA', 1, 2, 1001, 1, 1, 1, 'R', '', 102, ' ', '2026-12-11'),
  ('PROVA', 2, 1, 1002, 2, 0, 1, 'R', 'Fragile', 103, ' ', '2026-12-12'),
  ('PROVA', 3, 1, 1003, 1, 0, 2, 'R', '', 104, ' ', '2026-12-12');
INSERT INTO MOVPIC (codditt, mp_idpick, mp_rigapick, mp_riga, mp_codart, mp_fase, mp_commeca, mp_lotto, mp_codalflot, mp_matric, mp_tctaglia, mp_ump, mp_unmis, mp_quant, mp_colli, mp_ubicaz) VALUES
  ('PROVA', 1, 1, 1, 'A001', 0, 0, 0, '', '', '', 'PZ', 'PZ', 10, 1, 'A-01-01'),
  ('PROVA', 1, 1, 2, 'A002', 0, 0, 1, 'L2026A', '', '', 'PZ', 'PZ', 3, 1, 'A-01-02'),
  ('PROVA', 1, 2, 1, 'A004', 0, 0, 0, '', '', 'M', 'PZ', 'PZ', 2, 1, 'A-01-01'),
  ('PROVA', 1, 2, 2, 'A005', 20, 10, 0, '', '', '', 'PZ', 'PZ', 1, 1, ''),
  ('PROVA', 2, 1, 1, 'A003', 0, 0, 0, '', '', '', 'PZ', 'PZ', 1, 1, 'B-02-01'),
  ('PROVA', 2, 1, 2, 'A001', 0, 0, 0, '', '', '', 'PZ', 'PZ', 5, 1, 'A-01-02'),
  ('PROVA', 3, 1, 1, 'A006', 0, 0, 0, '', '', '', 'PZ', 'PZ', 20, 2, ''),
  ('PROVA', 3, 1, 2, 'A001', 0, 0, 0, '', '', '', 'PZ', 'PZ', 4, 1, '');
