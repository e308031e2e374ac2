-- ArcStip.mdb: the salary tables of the school sector (tabelle stipendiali) and the lookup tables.
-- Made into a SQLite file at build time (sqlite3 CLI); read by the program through the
-- stand-in of the Jet OLE DB provider (stubs/). The "Q..." objects are the saved Access queries
-- the program reads as tables, here views.
-- Amounts: Stipendi, Funzione and CompensoAggiuntivo are yearly, Contingenza and VacaAumenti
-- monthly; in lire before 2002 and in euro from 01/01/2002. Dates are 'YYYY-MM-DD HH:MM:SS'.
PRAGMA foreign_keys = ON;
BEGIN;

-- Mansioni: 25-29 are the religion teachers the career reconstruction accepts.
-- TipoContratto 1 = scuola (rows used for salaries), 4 = dirigenza. Names fit the 30 characters
-- the career tables give the role name (C_MansioneStipendio).
CREATE TABLE TabMansione (
    CodiceMansione   SMALLINT NOT NULL PRIMARY KEY,
    Codice           VARCHAR(10),
    NomeMansione     VARCHAR(80),
    TipoMansione     VARCHAR(20),
    OreMansione      SMALLINT NOT NULL DEFAULT 18,
    LivelloStipendio SMALLINT NOT NULL,
    TipoContratto    SMALLINT NOT NULL DEFAULT 1
);
INSERT INTO TabMansione VALUES
    (21, 'DOCINF', 'Docente scuola infanzia',        'Docente', 25, 6, 1),
    (22, 'DOCPRI', 'Docente scuola primaria',        'Docente', 24, 6, 1),
    (23, 'DOCMED', 'Docente secondaria I grado',     'Docente', 18, 7, 1),
    (24, 'DOCSUP', 'Docente secondaria II grado',    'Docente', 18, 8, 1),
    (25, 'RELINF', 'Religione scuola infanzia',      'Docente', 25, 6, 1),
    (26, 'RELPRI', 'Religione scuola primaria',      'Docente', 24, 6, 1),
    (27, 'RELMED', 'Religione secondaria I grado',   'Docente', 18, 7, 1),
    (28, 'RELSUP', 'Religione secondaria II grado',  'Docente', 18, 8, 1),
    (29, 'RELDIP', 'Religione diplomato II grado',   'Docente', 18, 7, 1),
    (40, 'DIRSCO', 'Dirigente scolastico',           'Dirigente', 36, 10, 4);

-- Stipendio tabellare: one row per livello, classe (Anno) and contract start (DataInizio).
-- Every date after 1995 is looked up on the 01/01/1996 table, so that one must be there.
CREATE TABLE Stipendi (
    Livello    SMALLINT NOT NULL,
    Anno       SMALLINT NOT NULL,
    DataInizio DATETIME NOT NULL,
    Classe     VARCHAR(10),
    Importo    CURRENCY NOT NULL,
    PRIMARY KEY (Livello, Anno, DataInizio)
);
WITH
  Basi (Livello, DataInizio, Base) AS (VALUES
    (6, '1996-01-01 00:00:00', 15000000), (7, '1996-01-01 00:00:00', 16800000), (8, '1996-01-01 00:00:00', 17900000),
    (6, '2002-01-01 00:00:00', 15600),    (7, '2002-01-01 00:00:00', 17400),    (8, '2002-01-01 00:00:00', 18300),
    (6, '2008-01-01 00:00:00', 18100),    (7, '2008-01-01 00:00:00', 19900),    (8, '2008-01-01 00:00:00', 20900),
    (6, '2018-03-01 00:00:00', 19650),    (7, '2018-03-01 00:00:00', 21500),    (8, '2018-03-01 00:00:00', 22600),
    (6, '2024-01-01 00:00:00', 21300),    (7, '2024-01-01 00:00:00', 23300),    (8, '2024-01-01 00:00:00', 24500)),
  Classi (Anno, Fattore) AS (VALUES
    (0, 1.00), (3, 1.05), (9, 1.17), (15, 1.30), (21, 1.42), (28, 1.52), (35, 1.58))
INSERT INTO Stipendi (Livello, Anno, DataInizio, Classe, Importo)
SELECT b.Livello, c.Anno, b.DataInizio, printf('%d-%d', c.Anno, c.Anno + 2), ROUND(b.Base * c.Fattore, 0)
FROM Basi b CROSS JOIN Classi c;

-- Indennita' integrativa speciale (monthly); only rows with Anno = 0 are read.
CREATE TABLE Contingenza (
    Livello    SMALLINT NOT NULL,
    Anno       SMALLINT NOT NULL DEFAULT 0,
    DataInizio DATETIME NOT NULL,
    Importo    CURRENCY NOT NULL,
    PRIMARY KEY (Livello, Anno, DataInizio)
);
INSERT INTO Contingenza VALUES
    (6, 0, '1996-01-01 00:00:00', 1020000), (7, 0, '1996-01-01 00:00:00', 1046000), (8, 0, '1996-01-01 00:00:00', 1063000),
    (6, 0, '2002-01-01 00:00:00', 527),     (7, 0, '2002-01-01 00:00:00', 540),     (8, 0, '2002-01-01 00:00:00', 549);

-- Compenso aggiuntivo (yearly), paid from 01/07/1999.
CREATE TABLE CompensoAggiuntivo (
    Livello    SMALLINT NOT NULL,
    Anno       SMALLINT NOT NULL DEFAULT 0,
    DataInizio DATETIME NOT NULL,
    Importo    CURRENCY NOT NULL,
    PRIMARY KEY (Livello, Anno, DataInizio)
);
INSERT INTO CompensoAggiuntivo VALUES
    (6, 0, '1999-07-01 00:00:00', 1200000), (7, 0, '1999-07-01 00:00:00', 1400000), (8, 0, '1999-07-01 00:00:00', 1500000),
    (6, 0, '2002-01-01 00:00:00', 620),     (7, 0, '2002-01-01 00:00:00', 720),     (8, 0, '2002-01-01 00:00:00', 775);

-- Indennita' di funzione docente (yearly), 1989-1995 only.
CREATE TABLE Funzione (
    Livello    SMALLINT NOT NULL,
    Anno       SMALLINT NOT NULL DEFAULT 0,
    DataInizio DATETIME NOT NULL,
    Importo    CURRENCY NOT NULL,
    PRIMARY KEY (Livello, Anno, DataInizio)
);
INSERT INTO Funzione VALUES
    (6, 0, '1990-01-01 00:00:00', 900000), (7, 0, '1990-01-01 00:00:00', 1100000), (8, 0, '1990-01-01 00:00:00', 1200000);

-- Aumenti ('Au') and vacanza contrattuale ('Va'), monthly, valid DataInizio <= d < DataTermine.
CREATE TABLE VacaAumenti (
    Livello     SMALLINT NOT NULL,
    Anno        SMALLINT NOT NULL DEFAULT 0,
    DataInizio  DATETIME NOT NULL,
    DataTermine DATETIME NOT NULL,
    TipoAumento VARCHAR(4) NOT NULL,
    Importo     CURRENCY NOT NULL,
    PRIMARY KEY (Livello, Anno, DataInizio, TipoAumento)
);
INSERT INTO VacaAumenti VALUES
    (6, 0, '2022-04-01 00:00:00', '2024-01-01 00:00:00', 'Va', 13),
    (7, 0, '2022-04-01 00:00:00', '2024-01-01 00:00:00', 'Va', 14),
    (8, 0, '2022-04-01 00:00:00', '2024-01-01 00:00:00', 'Va', 15);

-- Tables the external pension library reads; kept with plain columns.
CREATE TABLE FasceStipendio (
    Livello   SMALLINT NOT NULL,
    Anno      SMALLINT NOT NULL,
    AnnoFine  SMALLINT,
    PRIMARY KEY (Livello, Anno)
);
INSERT INTO FasceStipendio
SELECT l.Livello, c.Anno, c.AnnoFine
FROM (SELECT 6 AS Livello UNION ALL SELECT 7 UNION ALL SELECT 8) l
CROSS JOIN (SELECT 0 AS Anno, 2 AS AnnoFine UNION ALL SELECT 3, 8 UNION ALL SELECT 9, 14
            UNION ALL SELECT 15, 20 UNION ALL SELECT 21, 27 UNION ALL SELECT 28, 34 UNION ALL SELECT 35, 99) c;

CREATE TABLE TipoNormativaRiscatto (
    CodiceNormativa SMALLINT NOT NULL PRIMARY KEY,
    Normativa       VARCHAR(80)
);
INSERT INTO TipoNormativaRiscatto VALUES
    (1, 'Riscatto ai fini pensionistici (DPR 1092/1973)'),
    (2, 'Riscatto laurea (D.Lgs. 184/1997)'),
    (3, 'Ricongiunzione (L. 29/1979)');

CREATE TABLE PercentualiPrima95 (
    Anni        SMALLINT NOT NULL PRIMARY KEY,
    Percentuale DOUBLE NOT NULL
);
INSERT INTO PercentualiPrima95 VALUES (15, 35.0), (20, 44.0), (25, 56.0), (30, 68.0), (35, 80.0), (40, 80.0);

-- Coefficienti di trasformazione of the contributory pension.
CREATE TABLE PercentualiDopo95 (
    DataInizio  DATETIME NOT NULL,
    Eta         SMALLINT NOT NULL,
    Coefficiente DOUBLE NOT NULL,
    PRIMARY KEY (DataInizio, Eta)
);
INSERT INTO PercentualiDopo95 VALUES
    ('2019-01-01 00:00:00', 62, 4.790), ('2019-01-01 00:00:00', 65, 5.245), ('2019-01-01 00:00:00', 67, 5.604),
    ('2023-01-01 00:00:00', 62, 4.770), ('2023-01-01 00:00:00', 65, 5.220), ('2023-01-01 00:00:00', 67, 5.575);

CREATE TABLE IndicePIL (
    Anno   SMALLINT NOT NULL,
    Indice DOUBLE NOT NULL
);
INSERT INTO IndicePIL VALUES (2019, 1.019119), (2020, 1.000000), (2021, 1.000000), (2022, 1.023082), (2023, 1.061202);

CREATE TABLE ElementoPerequativo (
    Livello    SMALLINT NOT NULL,
    DataInizio DATETIME NOT NULL,
    DataFine   DATETIME,
    Importo    CURRENCY NOT NULL
);
INSERT INTO ElementoPerequativo VALUES
    (6, '2018-03-01 00:00:00', '2018-12-31 00:00:00', 20), (7, '2018-03-01 00:00:00', '2018-12-31 00:00:00', 18),
    (8, '2018-03-01 00:00:00', '2018-12-31 00:00:00', 16);

CREATE TABLE Vacanza_Contratto (
    DataInizio  DATETIME NOT NULL,
    DataFine    DATETIME,
    Percentuale DOUBLE NOT NULL
);
INSERT INTO Vacanza_Contratto VALUES ('2022-04-01 00:00:00', '2022-06-30 00:00:00', 0.3), ('2022-07-01 00:00:00', '2023-12-31 00:00:00', 0.5);

-- The saved Access queries read as tables.
CREATE VIEW QDateStipendi AS SELECT DISTINCT DataInizio FROM Stipendi;
CREATE VIEW qdatefunzione AS SELECT DISTINCT DataInizio FROM Funzione;
CREATE VIEW qdatevacaaumenti AS SELECT DISTINCT DataInizio, TipoAumento FROM VacaAumenti;
CREATE VIEW qdatecontingenza AS SELECT DISTINCT DataInizio FROM Contingenza;
CREATE VIEW qdatecompensoaggiuntivo AS SELECT DISTINCT DataInizio FROM CompensoAggiuntivo;
CREATE VIEW QDatePercentualePensioneContributivo AS SELECT DISTINCT DataInizio FROM PercentualiDopo95;

-- Lookup tables. The program builds its own copies of these in memory (VBCaricaArchivi); the
-- rows here carry the same codes.
CREATE TABLE TabMotivazione (
    CodiceMotivazione SMALLINT NOT NULL PRIMARY KEY,
    NomeMotivazione   VARCHAR(120),
    Tipo              VARCHAR(3),
    Motivazione       VARCHAR(255)
);
INSERT INTO TabMotivazione (CodiceMotivazione, NomeMotivazione, Tipo) VALUES
    (30, 'Cambio Classe Stipendio', 'N'), (31, 'Cambio tabella stipendio', 'N'),
    (33, 'Aumenti contrattuali', 'N'), (34, 'Vacanze contrattuali', 'N'),
    (35, 'Fine Vacanza e/o degli aumenti', 'N'), (36, 'Cambio IIS', 'N'),
    (40, 'Inizio compenso aggiuntivo', 'N'),
    (100, 'Nessuna', 'C'), (101, 'Immissione in ruolo', 'C'),
    (102, 'Immissione in ruolo Giuridica', 'C'), (103, 'Immissione in ruolo Economica', 'C'),
    (104, 'Conferma in ruolo', 'C'), (105, 'Inquadramento iniziale', 'C'),
    (109, 'Fine validità contratto 1995', 'C'), (110, 'Inizio validità contratto 1996', 'C'),
    (170, 'Data Ricostruzione Carriera', 'C'),
    (200, 'Dati Carriera Inseriti', 'DC0'),
    (201, 'Data Possesso Titolo Studio Elementare', 'DCP'),
    (202, 'Data Possesso Titolo Studio Media', 'DCP'),
    (203, 'Data Calcolo Ricostruzione Carriera', 'DCR'),
    (204, 'Data Calcolo Temporizzazione', 'DCR'),
    (228, 'Anno Scolastico Valido ', 'AS'), (229, 'Anno Scolastico Non Valido ', 'AS');
INSERT INTO TabMotivazione VALUES
    (350, 'Assenza per malattia', 'PNR', 'Assenza per malattia oltre i 18 mesi'),
    (351, 'Aspettativa famiglia ecc.', 'PNR', 'Aspettativa per motivi di famiglia, lavoro personali di studio'),
    (359, 'Anno sabbatico', 'PNR', 'Anno sabbatico interessa docenti e dirigenti');

CREATE TABLE TipoScuola (
    CodiceTipoScuola VARCHAR(5) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Scuola           VARCHAR(50),
    ValidoCarriera   BIT NOT NULL DEFAULT 0
);
INSERT INTO TipoScuola VALUES
    ('ScSta', 'Statale', 1), ('ScPar', 'Paritaria', 1), ('ScNPa', 'NON Paritaria', 0),
    ('ScPri', 'Privata', 0), ('ScSus', 'Sussidiata', 0), ('ScPaf', 'Parificata', 0), ('ScLRi', 'Legalmente Ronosciuta', 0);

CREATE TABLE TipoNomina (
    CodiceTipoNomina VARCHAR(5) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Nomina           VARCHAR(50)
);
INSERT INTO TipoNomina VALUES
    ('IncAn', 'Incarico Annuale'), ('SupTe', 'Suppl. Temporanea'), ('SupFA', 'Suppl. Fino Fine Anno');

CREATE TABLE TipoOrdineScuola (
    CodiceOrdineScuola VARCHAR(5) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Scuola             VARCHAR(50)
);
INSERT INTO TipoOrdineScuola VALUES
    ('ScuIn', 'Scuola infanzia'), ('ScuEl', 'Scuola elementare'), ('ScuMe', 'Scuola Media'), ('ScuSu', 'Scuola Superiore');

CREATE TABLE DatiMesi (
    NumeroMese  INT NOT NULL PRIMARY KEY,
    NomeMese    VARCHAR(20),
    TipoCalcolo VARCHAR(1)
);
INSERT INTO DatiMesi VALUES
    (1, 'Gennaio', 'M'), (2, 'Febbraio', 'M'), (3, 'Marzo', 'M'), (4, 'Aprile', 'M'),
    (5, 'Maggio', 'M'), (6, 'Giugno', 'M'), (7, 'Luglio', 'M'), (8, 'Agosto', 'M'),
    (9, 'Settembre', 'M'), (10, 'Ottobre', 'M'), (11, 'Novembre', 'M'), (12, 'Dicembre', 'M'),
    (13, 'Tredicesima', 'T'), (14, 'Quattordicesima', 'Q');

-- School years as the program builds them: 01/10-29/09 from 1970 to 1974, 10/09-09/09 from
-- 1975 to 1984, 01/09-31/08 from 1985. CodiceAnno is the starting year.
CREATE TABLE AnniScolastici (
    CodiceAnno     SMALLINT NOT NULL PRIMARY KEY,
    AnnoScolastico VARCHAR(9),
    DataInizio     DATETIME NOT NULL,
    DataFine       DATETIME NOT NULL
);
WITH RECURSIVE Anni (A) AS (SELECT 1970 UNION ALL SELECT A + 1 FROM Anni WHERE A < 2060)
INSERT INTO AnniScolastici
SELECT A, A || '/' || (A + 1),
       CASE WHEN A <= 1974 THEN A || '-10-01 00:00:00'
            WHEN A <= 1984 THEN A || '-09-10 00:00:00'
            ELSE A || '-09-01 00:00:00' END,
       CASE WHEN A <= 1974 THEN (A + 1) || '-09-29 00:00:00'
            WHEN A <= 1984 THEN (A + 1) || '-09-09 00:00:00'
            ELSE (A + 1) || '-08-31 00:00:00' END
FROM Anni;

COMMIT;
