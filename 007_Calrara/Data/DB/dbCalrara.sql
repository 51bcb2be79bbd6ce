-- Schema of dbCalrara.mdb, written for SQLite (the Access/Jet engine is replaced by stubs/ADODB).
-- Create the database with:  sqlite3 dbCalrara.mdb < dbCalrara.sql
-- Declared types are read back by the ADODB stand-in: DATETIME -> Date, BOOLEAN -> Boolean,
-- INTEGER -> Integer (Jet Long), DOUBLE -> Double, TEXT -> String, BLOB -> Byte().
-- Text compares without case, as in Jet.
-- Yes/No columns are never Null in Jet, so each BOOLEAN defaults to 0 (False).
-- Column order is kept where the code reads or writes fields by position.

-- Customers, employees, users -----------------------------------------------------------------

CREATE TABLE tblClienti (
  cod_cli INTEGER PRIMARY KEY AUTOINCREMENT, nome TEXT COLLATE NOCASE, cognome TEXT COLLATE NOCASE, telefono TEXT COLLATE NOCASE, cellulare TEXT COLLATE NOCASE,
  fax TEXT COLLATE NOCASE, codfis TEXT COLLATE NOCASE, piva TEXT COLLATE NOCASE, ndoc TEXT COLLATE NOCASE, email TEXT COLLATE NOCASE, indirizzo TEXT COLLATE NOCASE, citta TEXT COLLATE NOCASE, provincia TEXT COLLATE NOCASE,
  cap TEXT COLLATE NOCASE, note TEXT COLLATE NOCASE, foto TEXT COLLATE NOCASE, cancellato BOOLEAN DEFAULT 0, dataiscrizione DATETIME,
  data_prima_iscrizione DATETIME, idtemplate TEXT COLLATE NOCASE, idimpronta INTEGER, nTessera TEXT COLLATE NOCASE);

CREATE TABLE tblDipendenti (
  cod_cli INTEGER PRIMARY KEY AUTOINCREMENT, nome TEXT COLLATE NOCASE, cognome TEXT COLLATE NOCASE, telefono TEXT COLLATE NOCASE, cellulare TEXT COLLATE NOCASE,
  fax TEXT COLLATE NOCASE, codfis TEXT COLLATE NOCASE, qualifica TEXT COLLATE NOCASE, ndoc TEXT COLLATE NOCASE, email TEXT COLLATE NOCASE, indirizzo TEXT COLLATE NOCASE, citta TEXT COLLATE NOCASE,
  provincia TEXT COLLATE NOCASE, cap TEXT COLLATE NOCASE, note TEXT COLLATE NOCASE, foto TEXT COLLATE NOCASE, cancellato BOOLEAN DEFAULT 0, dataiscrizione DATETIME,
  data_prima_iscrizione DATETIME, idtemplate TEXT COLLATE NOCASE, idimpronta INTEGER);

-- One row per person; the program adds and drops the p_<name> columns itself.
CREATE TABLE tblCampiPersonaliClienti (cod_cli INTEGER);
CREATE TABLE tblCampiPersonaliDipendenti (cod_cli INTEGER);

CREATE TABLE tblCertificati (
  cod_cli INTEGER, data_cert DATETIME, data_presentazione DATETIME, ora_presentazione DATETIME,
  scadenza_certificato DATETIME);

CREATE TABLE tblQualifica (id INTEGER PRIMARY KEY, descrizione TEXT COLLATE NOCASE);

CREATE TABLE tblTessereOvali (cod_tessera_cliente DOUBLE, cod_cli INTEGER, tessera TEXT COLLATE NOCASE, tipo_utente INTEGER);

-- x1 user name, x2 password, x3 enabled, x4 administrator, x5 built-in (cannot be deleted), x6 shown name
CREATE TABLE tblUtenti (
  id INTEGER PRIMARY KEY AUTOINCREMENT, x1 TEXT COLLATE NOCASE, x2 TEXT COLLATE NOCASE, x3 BOOLEAN DEFAULT 0, x4 BOOLEAN DEFAULT 0,
  x5 BOOLEAN DEFAULT 0, x6 TEXT COLLATE NOCASE);

CREATE TABLE tblAbilitazioniUtenti (idutente INTEGER, idapplicazione INTEGER);

CREATE TABLE tblIntestazione (
  nome TEXT COLLATE NOCASE, indirizzo TEXT COLLATE NOCASE, citta TEXT COLLATE NOCASE, tel TEXT COLLATE NOCASE, fax TEXT COLLATE NOCASE, piva TEXT COLLATE NOCASE, pathlogo TEXT COLLATE NOCASE);

-- Applications, installation, shared folders ----------------------------------------------------

CREATE TABLE tblApplicazioni (
  id INTEGER PRIMARY KEY, applicazione TEXT COLLATE NOCASE, nTab INTEGER, bInstallato BOOLEAN DEFAULT 0, sfondo TEXT COLLATE NOCASE,
  dalle DATETIME, alle DATETIME);

CREATE TABLE tblApplicazioniInstallazioni (idapplicazione INTEGER, idinstallazione INTEGER);

CREATE TABLE tblInstallazioni (
  id INTEGER PRIMARY KEY, applicazione TEXT COLLATE NOCASE, pathassoluto TEXT COLLATE NOCASE, pathrelativo TEXT COLLATE NOCASE, nomeserver TEXT COLLATE NOCASE,
  pathdb TEXT COLLATE NOCASE, nomedb TEXT COLLATE NOCASE);

CREATE TABLE tblCartelleCondivise (
  variabile TEXT PRIMARY KEY, pathAssoluto TEXT COLLATE NOCASE, pathRelativo TEXT COLLATE NOCASE, nomeServer TEXT COLLATE NOCASE);

-- Bookings, price lists, map ------------------------------------------------------------------

CREATE TABLE tblPrenotazioni (
  idpren INTEGER PRIMARY KEY AUTOINCREMENT, cod_cli INTEGER, note TEXT COLLATE NOCASE, giornaliero BOOLEAN DEFAULT 0,
  periodo BOOLEAN DEFAULT 0, stagionale BOOLEAN DEFAULT 0, dal DATETIME, al DATETIME,
  dataprenotazione DATETIME, totale TEXT COLLATE NOCASE, saldato BOOLEAN DEFAULT 0, terminata BOOLEAN DEFAULT 0,
  nTab INTEGER, idrif INTEGER, bConfermata BOOLEAN DEFAULT 0, bBloccata BOOLEAN DEFAULT 0,
  noteBlocco TEXT COLLATE NOCASE, nIngressi INTEGER, nIngressiRimanenti INTEGER, nAzzeramento INTEGER,
  bGiorniSelezionati BOOLEAN DEFAULT 0, nGiorni INTEGER, bOra BOOLEAN DEFAULT 0, ora_da DATETIME,
  ora_a DATETIME);

CREATE TABLE tblPrenotazioniArticoli (
  idpren INTEGER, idlistino INTEGER, descrizione TEXT COLLATE NOCASE, nquant INTEGER, prezzo DOUBLE, dalle TEXT COLLATE NOCASE,
  alle TEXT COLLATE NOCASE, bOmaggio BOOLEAN DEFAULT 0);

CREATE TABLE tblPrenotazioniPosti (
  idpren INTEGER, idlistino INTEGER, idarticolo INTEGER, posto TEXT COLLATE NOCASE, idoccupanti TEXT COLLATE NOCASE,
  idreferente TEXT COLLATE NOCASE, bOmaggio BOOLEAN DEFAULT 0);

CREATE TABLE tblPrenotazioniDate (idpren INTEGER, data DATETIME);

CREATE TABLE tblPrenotazioniAccessori (idpren INTEGER, idlistino INTEGER, nquant INTEGER);

CREATE TABLE tblSconti (idpren INTEGER, bPerc BOOLEAN DEFAULT 0, sconto TEXT COLLATE NOCASE, ricarico TEXT COLLATE NOCASE, pagato TEXT COLLATE NOCASE);

-- Columns after idrif are copied by position and compared by type (text, long or yes/no only).
CREATE TABLE tblListino (
  idlistino INTEGER PRIMARY KEY AUTOINCREMENT, idrif INTEGER, descrizione TEXT COLLATE NOCASE, idarticolo TEXT COLLATE NOCASE,
  quantita TEXT COLLATE NOCASE, ore INTEGER, idfascia INTEGER, idformula INTEGER, giorno INTEGER, idsettore INTEGER,
  bore BOOLEAN DEFAULT 0, bfascia BOOLEAN DEFAULT 0, bformula BOOLEAN DEFAULT 0, bgiorno BOOLEAN DEFAULT 0,
  bsettore BOOLEAN DEFAULT 0, bpacco BOOLEAN DEFAULT 0, bprezzofisso BOOLEAN DEFAULT 0, prezzo1 TEXT COLLATE NOCASE,
  prezzo2 TEXT COLLATE NOCASE, prezzo3 TEXT COLLATE NOCASE, nTab INTEGER);

CREATE TABLE tblListaListini (
  id INTEGER, descrizione TEXT COLLATE NOCASE, dataCreazione DATETIME, bAttivo BOOLEAN DEFAULT 0, nTab INTEGER);

CREATE TABLE tblFasceOrarie (
  id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, dalle DATETIME, alle DATETIME, sconto TEXT COLLATE NOCASE,
  bPerc BOOLEAN DEFAULT 0);

-- The seven day columns are the third to ninth columns (written by position).
CREATE TABLE tblFormule (
  id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, lun BOOLEAN DEFAULT 0, mar BOOLEAN DEFAULT 0,
  mer BOOLEAN DEFAULT 0, gio BOOLEAN DEFAULT 0, ven BOOLEAN DEFAULT 0, sab BOOLEAN DEFAULT 0,
  dom BOOLEAN DEFAULT 0, sconto TEXT COLLATE NOCASE, bPerc BOOLEAN DEFAULT 0, ngiorni INTEGER);

CREATE TABLE tblCategorieArticoli (id INTEGER, descrizione TEXT COLLATE NOCASE, nTab INTEGER);

-- The program adds icoOccupato_pagato and icoOccupato_nonpagato itself when they are missing.
CREATE TABLE tblArticoliPrenotazione (
  idaccessorio INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, colore TEXT COLLATE NOCASE, quantita INTEGER,
  bNumero BOOLEAN DEFAULT 0, bDisattivato BOOLEAN DEFAULT 0, usaIcona INTEGER, icolibero TEXT COLLATE NOCASE,
  icooccupato TEXT COLLATE NOCASE, max_occupanti INTEGER, idcat INTEGER, nTab INTEGER);

CREATE TABLE tblSituazioneAccessori (
  riga INTEGER, colonna INTEGER, tipo INTEGER, cod_accessorio INTEGER, visualizzato TEXT COLLATE NOCASE,
  occupato BOOLEAN DEFAULT 0, idpren INTEGER, bModificato BOOLEAN DEFAULT 0, nTab INTEGER);

CREATE TABLE tblSettori (
  idsettore INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, colore TEXT COLLATE NOCASE, nTab INTEGER);

CREATE TABLE tblSettoriAccessori (riga INTEGER, colonna INTEGER, settore INTEGER, nTab INTEGER);

-- dal1/al1/dal2/al2 are "dd/MM" text without a year.
CREATE TABLE tblStagioni (
  idstagione INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, dal1 TEXT COLLATE NOCASE, al1 TEXT COLLATE NOCASE, dal2 TEXT COLLATE NOCASE,
  al2 TEXT COLLATE NOCASE, attiva1 BOOLEAN DEFAULT 0, attiva2 BOOLEAN DEFAULT 0, nTab INTEGER);

-- Accounts and movements ----------------------------------------------------------------------

CREATE TABLE tblTotali (
  idpren INTEGER, totale DOUBLE, ntipo INTEGER, cod_cli INTEGER, strTipo TEXT COLLATE NOCASE, nTab INTEGER,
  abbuono DOUBLE);

CREATE TABLE tblAcconti (
  idpren INTEGER, acconto DOUBLE, data DATETIME, ora DATETIME, ntipo INTEGER, cod_cli INTEGER,
  nTab INTEGER);

CREATE TABLE tblIscrizioni (
  id INTEGER PRIMARY KEY AUTOINCREMENT, cod_cli INTEGER, dataiscrizione DATETIME, dal DATETIME,
  al DATETIME, totale DOUBLE, saldato BOOLEAN DEFAULT 0, terminata BOOLEAN DEFAULT 0, idattivita TEXT COLLATE NOCASE,
  quota DOUBLE, nIngressi INTEGER, nIngressiRimanenti INTEGER, nAzzeramento INTEGER, nTab INTEGER);

CREATE TABLE tblNoleggi (
  idnoleggio INTEGER PRIMARY KEY AUTOINCREMENT, cod_cli INTEGER, saldato BOOLEAN DEFAULT 0,
  terminata BOOLEAN DEFAULT 0, data DATETIME, totale DOUBLE, daora TEXT COLLATE NOCASE, aora TEXT COLLATE NOCASE, tempo TEXT COLLATE NOCASE,
  idarticolonoleggio INTEGER, nTab INTEGER);

CREATE TABLE tblArticoliNoleggio (
  id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, prezzo DOUBLE, nTab INTEGER);

CREATE TABLE tblProgressiviStampe (ultima_ricevuta INTEGER, idpren INTEGER);

-- Entries, fingerprint readers, rules, activities ---------------------------------------------

-- idsala is 0 for entries that are not for an activity room.
CREATE TABLE tblIngressi (
  idingresso INTEGER PRIMARY KEY AUTOINCREMENT, cod_cli INTEGER, data DATETIME, oraIn DATETIME,
  oraOut DATETIME, prezzo DOUBLE, saldato BOOLEAN DEFAULT 0, note TEXT COLLATE NOCASE, nTab INTEGER,
  bImpronta BOOLEAN DEFAULT 0, bTessera BOOLEAN DEFAULT 0, nID TEXT COLLATE NOCASE, ndoc TEXT COLLATE NOCASE,
  idingressofisico INTEGER, idfim TEXT COLLATE NOCASE, terminata BOOLEAN DEFAULT 0, minuti_in INTEGER,
  idsala INTEGER DEFAULT 0);

CREATE TABLE tblIngressiGiornalieri (
  cod_cliente INTEGER, dalle DATETIME, alle DATETIME, idingresso INTEGER, idpren INTEGER,
  idimpronta TEXT COLLATE NOCASE, idtessera TEXT COLLATE NOCASE, noteBlocco TEXT COLLATE NOCASE, bBloccato BOOLEAN DEFAULT 0,
  bEntrato BOOLEAN DEFAULT 0, bUscito BOOLEAN DEFAULT 0, idinstallazione INTEGER, tipopren INTEGER,
  data DATETIME, idfim TEXT COLLATE NOCASE);

CREATE TABLE tblNotifiche (
  idnotifica INTEGER PRIMARY KEY AUTOINCREMENT, fonte TEXT COLLATE NOCASE, operazione INTEGER, data DATETIME,
  ora DATETIME, dato TEXT COLLATE NOCASE, risultato TEXT COLLATE NOCASE, destinazione TEXT COLLATE NOCASE, bLetto BOOLEAN DEFAULT 0,
  bResponso BOOLEAN DEFAULT 0, bElaborato BOOLEAN DEFAULT 0, idcliente INTEGER);

CREATE TABLE tblHost (idhost TEXT PRIMARY KEY, ultimoIDnotifica INTEGER);

CREATE TABLE tblImpostazioni (
  idfim TEXT COLLATE NOCASE, nomeFIM TEXT COLLATE NOCASE, direzione_in BOOLEAN DEFAULT 0, porta_com TEXT COLLATE NOCASE, bAperto BOOLEAN DEFAULT 0);

CREATE TABLE tblComunicazioniCliente (
  idcomunicazione INTEGER PRIMARY KEY AUTOINCREMENT, cod_cliente INTEGER, comunicazione TEXT COLLATE NOCASE,
  idimpronta TEXT COLLATE NOCASE, bAudio BOOLEAN DEFAULT 0, bVideo BOOLEAN DEFAULT 0, bPositiva BOOLEAN DEFAULT 0,
  bIngresso BOOLEAN DEFAULT 0, bUscita BOOLEAN DEFAULT 0, bSoloMessaggio BOOLEAN DEFAULT 0,
  bPrivato BOOLEAN DEFAULT 0, bComunicata BOOLEAN DEFAULT 0, bComunicazionePersonale BOOLEAN DEFAULT 0,
  data DATETIME, ora TEXT COLLATE NOCASE);

CREATE TABLE tblRegole (
  idregola INTEGER PRIMARY KEY, descrizione TEXT COLLATE NOCASE, funz_controllo TEXT COLLATE NOCASE, pan_parametri TEXT COLLATE NOCASE,
  bSoloMessaggio BOOLEAN DEFAULT 0, bBloccaSeNegativo BOOLEAN DEFAULT 0);

CREATE TABLE tblRegoleUtenti (idutente INTEGER, idregola INTEGER, bAbilitato BOOLEAN DEFAULT 0, valore TEXT COLLATE NOCASE);

CREATE TABLE tblRegoleNote (
  idregola INTEGER, bPositivo BOOLEAN DEFAULT 0, descrizione TEXT COLLATE NOCASE, bAttiva BOOLEAN DEFAULT 0,
  bAudio BOOLEAN DEFAULT 0, bVideo BOOLEAN DEFAULT 0, bIngresso BOOLEAN DEFAULT 0,
  bUscita BOOLEAN DEFAULT 0, bPrivato BOOLEAN DEFAULT 0, bSoloMessaggio BOOLEAN DEFAULT 0);

-- A single row, only ever updated.
CREATE TABLE tblFiltriIngresso (margine_in INTEGER, margine_out INTEGER, com_gen_ok TEXT COLLATE NOCASE, com_gen_not_ok TEXT COLLATE NOCASE);

CREATE TABLE tblAttivita (
  id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, responsabile1 TEXT COLLATE NOCASE, responsabile2 TEXT COLLATE NOCASE,
  responsabile3 TEXT COLLATE NOCASE, prezzo DOUBLE, nmax INTEGER, nTab INTEGER);

CREATE TABLE tblCalendari (id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, nTab INTEGER);

-- daora and aora are "HH:mm" text.
CREATE TABLE tblCalendarioAttivita (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idcalendario INTEGER, idattivita INTEGER, giorno INTEGER,
  daora TEXT COLLATE NOCASE, aora TEXT COLLATE NOCASE, nTab INTEGER);

CREATE TABLE tblCalendarioValidita (
  idcalendario INTEGER, idsala INTEGER, dal DATETIME, al DATETIME, nTab INTEGER);

CREATE TABLE tblSale (id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT COLLATE NOCASE, nTab INTEGER);

-- Police and ISTAT guest registration ---------------------------------------------------------

-- Columns 1 to 19 are written by position.
CREATE TABLE tblAlloggiatiSchedeAlloggiati (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idcliente INTEGER, tipo_alloggiato TEXT COLLATE NOCASE, cognome TEXT COLLATE NOCASE,
  nome TEXT COLLATE NOCASE, sesso TEXT COLLATE NOCASE, data_nascita DATETIME, comune_nascita TEXT COLLATE NOCASE, prov_nascita TEXT COLLATE NOCASE, stato_nascita TEXT COLLATE NOCASE,
  cittadinanza TEXT COLLATE NOCASE, comune_residenza TEXT COLLATE NOCASE, prov_residenza TEXT COLLATE NOCASE, stato_residenza TEXT COLLATE NOCASE, indirizzo TEXT COLLATE NOCASE,
  tipo_doc TEXT COLLATE NOCASE, numero_doc TEXT COLLATE NOCASE, luogo_rilascio_doc TEXT COLLATE NOCASE, prov_rilascio_doc TEXT COLLATE NOCASE,
  bcapo BOOLEAN DEFAULT 0);

-- Dates are kept as 'dd/MM/yyyy' text.
CREATE TABLE tblAlloggiatiCheck (
  idcont INTEGER PRIMARY KEY AUTOINCREMENT, id INTEGER, data_in TEXT COLLATE NOCASE, ora_in TEXT COLLATE NOCASE, data_out TEXT COLLATE NOCASE,
  ora_out TEXT COLLATE NOCASE, bUsato_in BOOLEAN DEFAULT 0, bUsato_out BOOLEAN DEFAULT 0);

CREATE TABLE tblAlloggiatiSchedePS (idscheda INTEGER, data TEXT COLLATE NOCASE, id INTEGER, idcheck INTEGER);

CREATE TABLE tblAlloggiatiSchedeIstat (
  idprog INTEGER, data TEXT COLLATE NOCASE, anno INTEGER, arrivati INTEGER, partiti INTEGER);

CREATE TABLE tblAlloggiatiIntestazioneIstat (
  comune TEXT COLLATE NOCASE, tipo_esercizio TEXT COLLATE NOCASE, denominazione TEXT COLLATE NOCASE, n_stelle TEXT COLLATE NOCASE, nTab INTEGER);

CREATE TABLE Stati (idstato TEXT COLLATE NOCASE, stato TEXT COLLATE NOCASE);
CREATE TABLE Comuni (idcomune TEXT COLLATE NOCASE, comune TEXT COLLATE NOCASE, prov TEXT COLLATE NOCASE);
CREATE TABLE Documenti (iddocumento TEXT COLLATE NOCASE, documento TEXT COLLATE NOCASE);
CREATE TABLE Codici_TipoAlloggiato (idtipo_alloggiato TEXT COLLATE NOCASE, tipo_alloggiato TEXT COLLATE NOCASE);

-- Saved queries -------------------------------------------------------------------------------
-- Like Jet, a column name that two joined sources share is given as "source.column".

CREATE VIEW queryArticoliCategorie AS
  SELECT tblArticoliPrenotazione.*, tblCategorieArticoli.descrizione AS categoria
  FROM tblArticoliPrenotazione LEFT JOIN tblCategorieArticoli
    ON tblArticoliPrenotazione.idcat = tblCategorieArticoli.id
   AND tblArticoliPrenotazione.nTab = tblCategorieArticoli.nTab;

-- A price-list row lists its articles in idarticolo as "-3;-7;".
CREATE VIEW queryListinoArticoliCategorie AS
  SELECT l.idlistino, l.idrif, l.descrizione AS "tblListino.descrizione", l.idarticolo,
    l.quantita AS "tblListino.quantita", l.ore, l.idfascia, l.idformula, l.giorno, l.idsettore,
    l.bore, l.bfascia, l.bformula, l.bgiorno, l.bsettore, l.bpacco, l.bprezzofisso, l.prezzo1,
    l.prezzo2, l.prezzo3, l.nTab AS "tblListino.nTab",
    a.idaccessorio, a.descrizione AS "queryArticoliCategorie.descrizione", a.colore,
    a.quantita AS "queryArticoliCategorie.quantita", a.bNumero, a.bDisattivato, a.usaIcona,
    a.icolibero, a.icooccupato, a.max_occupanti, a.idcat, a.nTab AS "queryArticoliCategorie.nTab",
    a.categoria
  FROM tblListino AS l INNER JOIN queryArticoliCategorie AS a
    ON instr(l.idarticolo, '-' || a.idaccessorio || ';') > 0;

CREATE VIEW queryPrenotazioniSconti AS
  SELECT p.idpren AS "tblPrenotazioni.idpren", p.cod_cli, p.note, p.giornaliero, p.periodo,
    p.stagionale, p.dal, p.al, p.dataprenotazione, p.totale, p.saldato, p.terminata, p.nTab, p.idrif,
    p.bConfermata, p.bBloccata, p.noteBlocco, p.nIngressi, p.nIngressiRimanenti, p.nAzzeramento,
    p.bGiorniSelezionati, p.nGiorni, p.bOra, p.ora_da, p.ora_a,
    s.idpren AS "tblSconti.idpren", s.bPerc, s.sconto, s.ricarico, s.pagato
  FROM tblPrenotazioni AS p LEFT JOIN tblSconti AS s ON p.idpren = s.idpren;

-- Map cells with the booking, customer, seat occupants and sector colour that they show.
CREATE VIEW queryPrenotazioniSettori AS
  SELECT sa.riga, sa.colonna, sa.tipo, sa.cod_accessorio, sa.visualizzato, sa.occupato, sa.idpren,
    sa.bModificato, sa.nTab, p.cod_cli, p.dal, p.al, p.note, c.nome, c.cognome, pp.idoccupanti,
    pp.idreferente, st.idsettore, st.colore
  FROM ((((tblSituazioneAccessori AS sa
    LEFT JOIN tblPrenotazioni AS p ON sa.idpren = p.idpren)
    LEFT JOIN tblClienti AS c ON p.cod_cli = c.cod_cli)
    LEFT JOIN tblPrenotazioniPosti AS pp
      ON pp.idpren = sa.idpren AND pp.idarticolo = sa.tipo AND pp.posto = sa.visualizzato)
    LEFT JOIN tblSettoriAccessori AS se
      ON se.riga = sa.riga AND se.colonna = sa.colonna AND se.nTab = sa.nTab)
    LEFT JOIN tblSettori AS st ON st.idsettore = se.settore AND st.nTab = se.nTab;

-- People in each room now: today's entries with no exit time (the stand-in stores dates as
-- 'yyyy-MM-dd HH:mm:ss').
CREATE VIEW queryPresenze AS
  SELECT idsala, COUNT(*) AS presenze FROM tblIngressi
  WHERE oraOut IS NULL AND date(data) = date('now', 'localtime')
  GROUP BY idsala;

-- Start rows ------------------------------------------------------------------------------------

-- The built-in administrator (the demo start logs in as Amministratore with no password).
INSERT INTO tblUtenti (id, x1, x2, x3, x4, x5, x6) VALUES (1, 'Amministratore', '', 1, 1, 1, 'Amministratore');

-- The application tabs: id = nTab = 1..8, in the order of frmMain's imgLstApp icons. The licence
-- decides which ones are installed (bInstallato is set at the first start). The background is
-- Data/IMG/sfondo.png, a blank placeholder shipped with the program, in the pictures folder.
INSERT INTO tblApplicazioni (id, applicazione, nTab, sfondo) VALUES
  (1, 'Gestione 1', 1, 'sfondo.png'), (2, 'Gestione 2', 2, 'sfondo.png'), (3, 'Gestione 3', 3, 'sfondo.png'),
  (4, 'Gestione 4', 4, 'sfondo.png'), (5, 'Gestione 5', 5, 'sfondo.png'), (6, 'Gestione 6', 6, 'sfondo.png'),
  (7, 'Gestione 7', 7, 'sfondo.png'), (8, 'Gestione 8', 8, 'sfondo.png');

-- Amministratore may use every application.
INSERT INTO tblAbilitazioniUtenti (idutente, idapplicazione) VALUES
  (1, 1), (1, 2), (1, 3), (1, 4), (1, 5), (1, 6), (1, 7), (1, 8);

-- The shared folders; the demo start fills in their paths.
INSERT INTO tblCartelleCondivise (variabile) VALUES
  ('pathFotoClienti'), ('pathFotoDipendenti'), ('pathImgArticoli'), ('pathImgPersonalizzate'),
  ('pathDBclienti'), ('pathDBdipendenti'), ('pathFileImpronte');

INSERT INTO tblFiltriIngresso (margine_in, margine_out, com_gen_ok, com_gen_not_ok) VALUES (0, 0, '', '');

-- A few lookup rows so that a guest card can be filled (sample rows, not the full official lists).
INSERT INTO Stati (idstato, stato) VALUES ('100000100', 'ITALIA'), ('100000215', 'FRANCIA'),
  ('100000216', 'GERMANIA');
INSERT INTO Comuni (idcomune, comune, prov) VALUES ('412058091', 'ROMA', 'RM'),
  ('403015146', 'MILANO', 'MI'), ('415063049', 'NAPOLI', 'NA');
INSERT INTO Documenti (iddocumento, documento) VALUES ('IDENT', 'CARTA DI IDENTITA'''),
  ('PASOR', 'PASSAPORTO ORDINARIO'), ('PATEN', 'PATENTE DI GUIDA');
INSERT INTO Codici_TipoAlloggiato (idtipo_alloggiato, tipo_alloggiato) VALUES
  ('16', 'OSPITE SINGOLO'), ('17', 'CAPO FAMIGLIA'), ('18', 'CAPO GRUPPO'), ('19', 'FAMILIARE'),
  ('20', 'MEMBRO GRUPPO');

-- The entry rules (idregola = EnumConstFiltriIngresso, funz_controllo its name, pan_parametri the
-- panel of frmFiltriIngresso holding its parameters) and one positive and one negative message each.
INSERT INTO tblRegole (idregola, descrizione, funz_controllo, pan_parametri, bSoloMessaggio, bBloccaSeNegativo) VALUES
  (1, 'Orario apertura', 'ORARIO_ATTIVITA', '', 0, 1), (2, 'Saldo conti', 'SALDO_CONTI', '', 0, 1),
  (3, 'Saluto ingresso', 'SALUTO_IN', '', 1, 0), (4, 'Saluto uscita', 'SALUTO_OUT', '', 1, 0),
  (5, 'Comunicazione servizio', 'COM_SERVIZIO', 'panComunicazioneServizio', 1, 0),
  (6, 'Saldo gestione', 'SALDO_GESTIONE', '', 0, 1), (7, 'Dati profilo', 'DATI_PROFILO', 'panDatiMancanti', 0, 1),
  (8, 'Scadenza iscrizione', 'ISCRIZ_SCADENZA', 'panScadenza', 0, 1),
  (9, 'Scadenza certificato', 'CERT_SCADENZA', 'panScadenza', 0, 1),
  (10, 'Margine orario', 'MARGINE_ORARIO', 'panMargineIngressoUscita', 0, 1),
  (11, 'Passaggio libero', 'PASS_LIBERO', '', 1, 0);
INSERT INTO tblRegoleNote (idregola, bPositivo, descrizione, bAttiva, bSoloMessaggio)
  SELECT idregola, 1, '', 0, bSoloMessaggio FROM tblRegole UNION ALL SELECT idregola, 0, '', 0, bSoloMessaggio FROM tblRegole;
