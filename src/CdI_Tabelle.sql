-- Empty template of a municipality database, CdI_Tabelle.mdb: tables and lookup rows.
-- The build turns this text into the template in the program's folder.
CREATE TABLE ANA_Comuni (CodISTAT TEXT, CodISTATReg TEXT, CodISTATPro TEXT, CodISTATCom TEXT,
  Regione TEXT, Provincia TEXT, Comune TEXT,
  ovest DOUBLE, est DOUBLE, sud DOUBLE, nord DOUBLE);
INSERT INTO ANA_Comuni VALUES
  ('01001272', '01', '001', '272', 'Piemonte', 'Torino', 'Torino', 7.58, 7.77, 45.01, 45.14),
  ('01001999', '01', '001', '999', 'Piemonte', 'Torino', 'Comune non definito', NULL, NULL, NULL, NULL),
  ('01001156', '01', '001', '156', 'Piemonte', 'Torino', 'Moncalieri', 7.64, 7.78, 44.95, 45.03),
  ('12058091', '12', '058', '091', 'Lazio', 'Roma', 'Roma', 12.23, 12.86, 41.65, 42.14),
  ('12058120', '12', '058', '120', 'Lazio', 'Roma', 'Fiumicino', 12.13, 12.34, 41.72, 41.92),
  ('12057059', '12', '057', '059', 'Lazio', 'Rieti', 'Rieti', 12.75, 12.98, 42.33, 42.48),
  ('09048017', '09', '048', '017', 'Toscana', 'Firenze', 'Firenze', 11.15, 11.34, 43.72, 43.84);

CREATE TABLE Limiti (minp INTEGER, maxp INTEGER, minl INTEGER, maxl INTEGER);
INSERT INTO Limiti VALUES (1, 9999, 1, 9999);

CREATE TABLE Metadati (ID_Metadato TEXT PRIMARY KEY, resp_metadato_nome TEXT, resp_metadato_email TEXT,
  resp_metadato_sito TEXT, data_metadato TEXT, proprieta_dato_nome TEXT, proprieta_dato_email TEXT,
  proprieta_dato_sito TEXT, data_dato TEXT, desc_dato TEXT, contatto_dato_nome TEXT,
  contatto_dato_email TEXT, contatto_dato_sito TEXT, scala INTEGER, estensione_ovest DOUBLE,
  estensione_est DOUBLE, estensione_sud DOUBLE, estensione_nord DOUBLE, precisione DOUBLE, genealogia TEXT);

CREATE TABLE Sito_Puntuale (pkey_spu INTEGER PRIMARY KEY, ubicazione_prov TEXT, ubicazione_com TEXT,
  id_spu TEXT, indirizzo TEXT, coord_x DOUBLE, coord_y DOUBLE, mod_identcoord TEXT, desc_modcoord TEXT,
  quota_slm DOUBLE, modo_quota TEXT, data_sito TEXT, note_sito TEXT);

CREATE TABLE Sito_lineare (pkey_sln INTEGER PRIMARY KEY, ubicazione_prov TEXT, ubicazione_com TEXT,
  id_sln TEXT, acoord_x DOUBLE, acoord_y DOUBLE, bcoord_x DOUBLE, bcoord_y DOUBLE, mod_identcoord TEXT,
  desc_modcoord TEXT, aquota DOUBLE, bquota DOUBLE, data_sito TEXT, note_sito TEXT);

CREATE TABLE Indagini_puntuali (pkey_indpu INTEGER PRIMARY KEY, pkey_spu INTEGER, classe_ind TEXT,
  tipo_ind TEXT, id_indpu TEXT, id_indpuex TEXT, arch_ex TEXT, note_ind TEXT, prof_top DOUBLE,
  prof_bot DOUBLE, spessore DOUBLE, quota_slm_top DOUBLE, quota_slm_bot DOUBLE, data_ind TEXT,
  doc_pag TEXT, doc_ind TEXT);

CREATE TABLE Indagini_lineari (pkey_indln INTEGER PRIMARY KEY, pkey_sln INTEGER, classe_ind TEXT,
  tipo_ind TEXT, id_indln TEXT, id_indlnex TEXT, arch_ex TEXT, note_indln TEXT, data_ind TEXT,
  doc_pag TEXT, doc_ind TEXT);

CREATE TABLE Parametri_puntuali (pkey_parpu INTEGER PRIMARY KEY, pkey_indpu INTEGER, tipo_parpu TEXT,
  id_parpu TEXT, prof_top DOUBLE, prof_bot DOUBLE, spessore DOUBLE, quota_slm_top DOUBLE,
  quota_slm_bot DOUBLE, valore TEXT, attend_mis TEXT, tab_curve TEXT, note_par TEXT, data_par TEXT);

CREATE TABLE Parametri_lineari (pkey_parln INTEGER PRIMARY KEY, pkey_indln INTEGER, tipo_parln TEXT,
  id_parln TEXT, prof_top DOUBLE, prof_bot DOUBLE, spessore DOUBLE, quota_slm_top DOUBLE,
  quota_slm_bot DOUBLE, valore TEXT, attend_mis TEXT, note_par TEXT, data_par TEXT);

CREATE TABLE Curve (pkey_curve INTEGER PRIMARY KEY, pkey_parpu INTEGER, cond_curve TEXT,
  varx DOUBLE, vary DOUBLE);

CREATE TABLE des_tipo_coor (des_tipo_coor TEXT, leg_tipo_coor TEXT);
INSERT INTO des_tipo_coor VALUES ('Rilievo GPS', 'GPS'), ('Da cartografia', 'CTR');

CREATE TABLE des_tipo_quota (des_tipo_coor TEXT, leg_tipo_coor TEXT);
INSERT INTO des_tipo_quota VALUES ('Rilievo GPS', 'GPS'), ('Da cartografia', 'CTR'), ('Da DTM', 'DTM');

CREATE TABLE DES_classe_indagine (sig_classe_indagine TEXT, des_classe_indagine TEXT);
INSERT INTO DES_classe_indagine VALUES ('S', 'Sondaggio'), ('IG', 'Indagine idrogeologica'),
  ('SG', 'Indagine geofisica');

CREATE TABLE DES_tipo_indagine (sig_tipo_indagine TEXT, des_tipo_indagine TEXT);
INSERT INTO DES_tipo_indagine VALUES ('SD', 'Sondaggio a carotaggio continuo'), ('SP', 'Piezometrica'),
  ('SR', 'Sismica a rifrazione'), ('MASW', 'MASW');

-- '-------' comes first, so a class and type whose parameter list starts with it show Panel9.
CREATE TABLE DES_parametri (tipo_par TEXT, descr_par TEXT, val_min DOUBLE, val_max DOUBLE, u_misura TEXT);
INSERT INTO DES_parametri VALUES ('-------', '-------', NULL, NULL, NULL),
  ('L', 'Litologia', NULL, NULL, NULL), ('LID', 'Litologia di dettaglio', NULL, NULL, NULL),
  ('VS', 'Velocità onde S', 50, 3000, 'm/s'), ('VP', 'Velocità onde P', 100, 6000, 'm/s'),
  ('LF', 'Livello di falda', 0, 200, 'm');

CREATE TABLE ANA_Parametri (id_gen TEXT, id_cla TEXT, id_tip TEXT, id_par TEXT,
  top_bottom_ind BOOLEAN, top_bottom_par BOOLEAN);
INSERT INTO ANA_Parametri VALUES ('L', 'SG', 'MASW', '-------', 0, 0),
  ('P', 'S', 'SD', 'L', 1, 1), ('P', 'S', 'SD', 'LID', 1, 1), ('P', 'S', 'SD', 'VS', 1, 0),
  ('P', 'IG', 'SP', 'LF', 0, 0), ('L', 'SG', 'SR', 'VP', 0, 1), ('L', 'SG', 'MASW', 'VS', 0, 0);

CREATE TABLE DES_strati_lito (id_s_lito TEXT, des_s_lito TEXT);
INSERT INTO DES_strati_lito VALUES ('GH', 'Ghiaia'), ('SA', 'Sabbia'), ('LI', 'Limo'), ('AR', 'Argilla');

CREATE TABLE DES_aff_misura (id_aff_mis TEXT, des_aff_mis TEXT);
INSERT INTO DES_aff_misura VALUES ('A', 'Alta'), ('M', 'Media'), ('B', 'Bassa');
