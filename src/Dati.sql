-- Dati.mdb on SQLite: the tables of DatiDataSet and DataSet1 and the rows a fresh install holds.
-- Build: sqlite3 Dati.mdb < Dati.sql. Booleans are 0/1, dates 'yyyy-MM-dd HH:mm:ss' (times on 1899-12-30).
BEGIN;

CREATE TABLE Nodo (ID_Nodo INTEGER PRIMARY KEY AUTOINCREMENT, Numero TINYINT, Sedi INTEGER, Descrizione TEXT,
  A_In1 BOOLEAN, A_In2 BOOLEAN, A_In3 BOOLEAN, A_In4 BOOLEAN, Tipo_Nodo TEXT,
  Allarme_1 TEXT, Allarme_2 TEXT, Allarme_3 TEXT, Allarme_4 TEXT, Out_1 TEXT, Out_2 TEXT);

CREATE TABLE Periferiche (ID_Periferiche INTEGER PRIMARY KEY AUTOINCREMENT, Tipo TEXT, Numero TINYINT, Descrizione TEXT,
  Nodo INTEGER, Seriale TINYINT, Attuatore INTEGER, Nuovo_Inserimento BOOLEAN,
  Posizione_X TEXT, Posizione_Y TEXT, Posizione_XM TEXT, Posizione_YM TEXT, Classe TEXT);

CREATE TABLE Azione (ID_Azione INTEGER PRIMARY KEY AUTOINCREMENT, Nodo TINYINT, Periferica TINYINT,
  Dato_H TEXT, Dato_L TEXT, ID_Periferica INTEGER);

CREATE TABLE Elenco_Scenari (ID_Elenco_Scenari INTEGER PRIMARY KEY AUTOINCREMENT, Nodo TINYINT, Periferica TINYINT,
  Dato_H TEXT, Dato_L TEXT, ID_Scenario INTEGER);

CREATE TABLE Scenari (ID_Scenari INTEGER PRIMARY KEY AUTOINCREMENT, Descrizione TEXT, Orario DATETIME,
  Set1 BOOLEAN, Set2 BOOLEAN, Set3 BOOLEAN, Set4 BOOLEAN, Set5 BOOLEAN, Set6 BOOLEAN, Set7 BOOLEAN,
  [Time] BOOLEAN, Tipo TEXT, Web BOOLEAN, Numero INTEGER, Password BOOLEAN, Abilita_Badge BOOLEAN, Sede INTEGER);

CREATE TABLE Personale (Intestazione TEXT, Societa TEXT, Qualifica TEXT, Matricola TEXT, Codice_fiscale TEXT,
  Indirizzo TEXT, Cap TEXT, Citta TEXT, Telefono TEXT, Cellulare TEXT, Mail TEXT, Password INTEGER, Foto TEXT,
  Orario_Accessi INTEGER, Menu_Accessi BOOLEAN, Menu_Lavoro BOOLEAN, Amministratore BOOLEAN, Interno_Gsm TEXT,
  Interno_Centralino TEXT, Numero_richiamata TEXT, Display_Citotel BOOLEAN,
  ID_Personale INTEGER PRIMARY KEY AUTOINCREMENT, Impronta TEXT);

CREATE TABLE Orario_Accessi (Etichetta TEXT,
  Lunedi_entrata DATETIME, Lunedi_pausa DATETIME, Lunedi_rientro DATETIME, Lunedi_uscita DATETIME,
  Martedi_entrata DATETIME, Martedi_pausa DATETIME, Martedi_rientro DATETIME, Martedi_uscita DATETIME,
  Mercoledi_entrata DATETIME, Mercoledi_pausa DATETIME, Mercoledi_rientro DATETIME, Mercoledi_uscita DATETIME,
  Giovedi_entrata DATETIME, Giovedi_pausa DATETIME, Giovedi_rientro DATETIME, Giovedi_uscita DATETIME,
  Venerdi_entrata DATETIME, Venerdi_pausa DATETIME, Venerdi_rientro DATETIME, Venerdi_uscita DATETIME,
  Sabato_entrata DATETIME, Sabato_pausa DATETIME, Sabato_rientro DATETIME, Sabato_uscita DATETIME,
  Domenica_entrata DATETIME, Domenica_pausa DATETIME, Domenica_rientro DATETIME, Domenica_uscita DATETIME,
  ID_Orario_Accessi INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE Sicurezza_Ingressi (ID_Ingressi INTEGER PRIMARY KEY AUTOINCREMENT, Ingresso INTEGER, Descrizione TEXT,
  Periferica INTEGER, Nodo INTEGER);

CREATE TABLE Sicurezza_Settori (ID_Settori INTEGER PRIMARY KEY AUTOINCREMENT, Settore INTEGER, Descrizione TEXT,
  Profilo INTEGER, Periferica INTEGER, Nodo INTEGER);

CREATE TABLE Gsm_Gestori (Nome TEXT, Numero_ric_credito TEXT, Mex_richiesta_credito TEXT, Numero_pin TEXT,
  Numero_Amministratore TEXT, Numero_centro_mes1 TEXT, Numero_centro_mes2 TEXT, Numero_centro_mes3 TEXT,
  Apn TEXT, Apn_User TEXT, Apn_Pass TEXT, ID_Gestore INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE Gsm_Uscite (Nome_Uscita TEXT, Mex_comando TEXT, Uscita_tipo TEXT, Timer INTEGER, Tipo_Id_chiamata BOOLEAN,
  ID_Uscita INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE Azioni_Gsm (ID_Azione_gsm_service INTEGER PRIMARY KEY AUTOINCREMENT, Messaggio TEXT,
  Tel1 BOOLEAN, Tel2 BOOLEAN, Tel3 BOOLEAN, Tel4 BOOLEAN, Tel5 BOOLEAN, Tel6 BOOLEAN, Tel7 BOOLEAN, Tel8 BOOLEAN);

CREATE TABLE Sedi (ID_Sede INTEGER PRIMARY KEY AUTOINCREMENT, Sede TEXT, Com TEXT, Dato_L_master_AL INTEGER,
  Dato_H_master_AL INTEGER, Periferica_master_AL INTEGER, Nodo_master_AL INTEGER, Rele_master BOOLEAN,
  Lan_allarmi BOOLEAN, Porta_lan TEXT, Mittente_indirizzo TEXT, Mittente_nome TEXT, IP_Provaider_posta TEXT,
  Porta_posta TEXT, User_posta TEXT, Pw_posta TEXT, Accesso_autenticato BOOLEAN, Notifiche_allarmi BOOLEAN,
  SIC_Abinata_Nodo INTEGER, SIC_Abinata_Periferica INTEGER);

CREATE TABLE Azioni_Sinottico (ID_Azione_Sinottico INTEGER PRIMARY KEY AUTOINCREMENT, Nodo TINYINT, Periferica TINYINT,
  Password BOOLEAN, Abilita_Badge BOOLEAN, Classe TEXT, ID_Periferica INTEGER, N_Nodo_App INTEGER);

CREATE TABLE Impianti (ID_Impianti INTEGER PRIMARY KEY AUTOINCREMENT, Impianto TEXT, Localita TEXT, Codice INTEGER,
  Installatore TEXT);

CREATE TABLE Gsm_Ingressi (Ingresso INTEGER, Escluso BOOLEAN, Settore1 BOOLEAN, Settore2 BOOLEAN, Settore3 BOOLEAN,
  Settore4 BOOLEAN, Preallarme INTEGER, Mex_On TEXT, Mex_Off TEXT, Fonia_On TEXT, Fonia_Off TEXT,
  Abilita_mex_on BOOLEAN, Abilita_mex_off BOOLEAN, Ingresso_Tipo TEXT, Invio_fonia BOOLEAN, Invio_Mex BOOLEAN,
  Invio_Out1 BOOLEAN, Invio_Out2 BOOLEAN,
  Tel1 INTEGER, Tel2 INTEGER, Tel3 INTEGER, Tel4 INTEGER, Tel5 INTEGER, Tel6 INTEGER, Tel7 INTEGER, Tel8 INTEGER,
  Sms1 INTEGER, Sms2 INTEGER, Sms3 INTEGER, Sms4 INTEGER, Sms5 INTEGER, Sms6 INTEGER, Sms7 INTEGER, Sms8 INTEGER,
  ID_Ingressi INTEGER PRIMARY KEY AUTOINCREMENT);

CREATE TABLE Setup (ID_Setup INTEGER PRIMARY KEY AUTOINCREMENT, Gsm_durata_mex_audio INTEGER,
  Gsm_cicli_chiamata_audio INTEGER, Gestore INTEGER, Applicazione TEXT, Installatore TEXT, Data_progetto DATETIME,
  Utente_progetto TEXT, File_progetto TEXT,
  Pulsante1 SMALLINT, Pulsante2 SMALLINT, Pulsante3 SMALLINT, Pulsante4 SMALLINT,
  Pulsante5 SMALLINT, Pulsante6 SMALLINT, Pulsante7 SMALLINT, Pulsante8 SMALLINT, Mic_liv INTEGER, Altop_liv INTEGER,
  TipoTastiera1 SMALLINT, TipoTastiera2 SMALLINT, TipoTastiera3 SMALLINT, TipoTastiera4 SMALLINT,
  TipoTastiera5 SMALLINT, TipoTastiera6 SMALLINT, TipoTastiera7 SMALLINT, TipoTastiera8 SMALLINT,
  Azione_CodPass1 INTEGER, Azione_CodPass2 INTEGER, Azione_CodPass3 INTEGER, Azione_CodPass4 INTEGER,
  Password1 INTEGER, Password2 INTEGER, Password3 INTEGER, Password4 INTEGER,
  Tempo_uscita_settori INTEGER, Porta_lan INTEGER, Nome_Blutooth TEXT);

CREATE TABLE Azioni_Gsm_Interne (ID_Azioni_Bus_Int INTEGER PRIMARY KEY AUTOINCREMENT, Messaggio TEXT, Nome_Out TEXT,
  Periferica INTEGER, Tipo INTEGER);

CREATE TABLE Servizio ([ID Servizi] INTEGER PRIMARY KEY AUTOINCREMENT, Porta_Seriale TEXT, Licenza_Intestazione TEXT,
  Sede TEXT, Licenza_Codice TEXT, Password TEXT, Data DATETIME, Percorso_BK TEXT, Percorso_DB TEXT,
  Applicativo_2_Badge TEXT, Applicativo_3_Badge TEXT, Applicativo_4_Badge TEXT, Applicativo_5_Badge TEXT,
  Applicativo_2_Tel TEXT, Applicativo_3_Tel TEXT,
  Code_Applicativo_2_Badge INTEGER, Code_Applicativo_3_Badge INTEGER, Code_Applicativo_4_Badge INTEGER,
  Code_Applicativo_5_Badge INTEGER, Code_Applicativo_2_Tel INTEGER, Code_Applicativo_3_Tel INTEGER,
  Porta_Programmatore TEXT, Impronta BOOLEAN);

-- Deleting a node deletes its peripherals, and deleting a peripheral deletes its actions.
CREATE TRIGGER Nodo_Elimina_Periferiche AFTER DELETE ON Nodo BEGIN
  DELETE FROM Periferiche WHERE Nodo = OLD.ID_Nodo;
END;
CREATE TRIGGER Periferiche_Elimina_Azioni AFTER DELETE ON Periferiche BEGIN
  DELETE FROM Azione WHERE ID_Periferica = OLD.ID_Periferiche;
  DELETE FROM Azioni_Sinottico WHERE ID_Periferica = OLD.ID_Periferiche;
END;

-- Factory rows (values of the reset routines Form_Gsm.Ripristino_valori_default and Form_MappeNodi.Elimina_dati_database); n holds the numbers 1 to 40.
CREATE TEMP TABLE n AS WITH RECURSIVE c(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM c WHERE i < 40) SELECT i FROM c;
INSERT INTO Setup (Gsm_durata_mex_audio, Gsm_cicli_chiamata_audio, Gestore, Tempo_uscita_settori, Porta_lan,
  Azione_CodPass1, Azione_CodPass2, Azione_CodPass3, Azione_CodPass4, TipoTastiera1, TipoTastiera2, TipoTastiera3,
  TipoTastiera4, TipoTastiera5, TipoTastiera6, TipoTastiera7, TipoTastiera8)
  VALUES (20, 1, 1, 10, 747, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);

INSERT INTO Orario_Accessi (Etichetta, Lunedi_entrata, Lunedi_uscita, Martedi_entrata, Martedi_uscita,
  Mercoledi_entrata, Mercoledi_uscita, Giovedi_entrata, Giovedi_uscita, Venerdi_entrata, Venerdi_uscita,
  Sabato_entrata, Sabato_uscita, Domenica_entrata, Domenica_uscita)
  SELECT 'Profilo 1', e, u, e, u, e, u, e, u, e, u, e, u, e, u
  FROM (SELECT '1899-12-30 00:00:00' AS e, '1899-12-30 23:59:00' AS u);
INSERT INTO Orario_Accessi (Etichetta) VALUES ('Profilo 2'), ('Profilo 3'), ('Profilo 4'), ('Disabilitato');

INSERT INTO Gsm_Gestori (Nome, Numero_ric_credito, Mex_richiesta_credito, Numero_centro_mes1, Apn) VALUES
  ('Nessun Gest', NULL, NULL, NULL, NULL),
  ('TIM', '40916', 'PRECRESIN', '40916', 'ibox.tim.it'),
  ('WIND', '4155', 'SALDO', '7596+646', 'internet.wind'),
  ('VODAFONE', '0000', NULL, NULL, 'mobile.vodafone.it'),
  ('FASTWEB', '4046', NULL, NULL, 'apn.fastweb.it');

INSERT INTO Gsm_Ingressi (Ingresso, Escluso, Settore1, Settore2, Settore3, Settore4, Preallarme, Abilita_mex_on,
  Abilita_mex_off, Ingresso_Tipo, Invio_fonia, Invio_Mex, Invio_Out1, Invio_Out2,
  Tel1, Tel2, Tel3, Tel4, Tel5, Tel6, Tel7, Tel8, Sms1, Sms2, Sms3, Sms4, Sms5, Sms6, Sms7, Sms8)
  SELECT i, 0, 0, 0, 0, 0, 0, 0, 0, 'Commutato', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0
  FROM n WHERE i <= 8;

INSERT INTO Gsm_Uscite (Nome_Uscita, Uscita_tipo, Timer, Tipo_Id_chiamata) VALUES
  ('Out1', 'Impulsivo', 1, 0), ('Out2', 'Impulsivo', 1, 0), ('Out3', NULL, NULL, 0), ('Out4', NULL, NULL, 0);

INSERT INTO Azioni_Gsm (Messaggio, Tel1, Tel2, Tel3, Tel4, Tel5, Tel6, Tel7, Tel8)
  SELECT CASE i WHEN 1 THEN 'Mancanza Energia' WHEN 2 THEN 'Energia Attiva' WHEN 3 THEN 'Batteria Scarica' END,
    0, 0, 0, 0, 0, 0, 0, 0
  FROM n WHERE i <= 20;

INSERT INTO Azioni_Gsm_Interne (Periferica, Tipo) SELECT 0, 0 FROM n WHERE i <= 10;

INSERT INTO Sicurezza_Ingressi (Ingresso, Descrizione) SELECT i, 'Ingresso' || i FROM n WHERE i <= 8;

INSERT INTO Sicurezza_Settori (Settore, Descrizione, Profilo)
  SELECT i, 'Settore' || i, (SELECT MAX(ID_Orario_Accessi) FROM Orario_Accessi) FROM n WHERE i <= 4;

INSERT INTO Sedi (Sede, Com, Rele_master, Lan_allarmi, Mittente_nome, Porta_posta, Accesso_autenticato,
  Notifiche_allarmi)
  SELECT 'Sede-' || i, CASE i WHEN 1 THEN 'ATTIVA' END, 0, 1, 'Web Control', '25', 1, 0 FROM n WHERE i <= 10;

INSERT INTO Scenari (Numero, Tipo, Set1, Set2, Set3, Set4, Set5, Set6, Set7, [Time], Web, Password, Abilita_Badge)
  SELECT i, 'Non in Uso', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0 FROM n;

COMMIT;
