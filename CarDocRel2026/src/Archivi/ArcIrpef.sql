-- ArcIrpef.mdb: the tax tables (scaglioni IRPEF, detrazioni, deduzioni, ritenute).
-- Made into a SQLite file at build time (sqlite3 CLI); read by the program through the
-- stand-in of the Jet OLE DB provider (stubs/). Amounts in euro, dates 'YYYY-MM-DD HH:MM:SS'.
BEGIN;

-- Brackets: ImpostaMassima is the tax due on the income below ImportoIniziale.
CREATE TABLE IRPEF (
    DataInizio      DATETIME NOT NULL,
    ImportoIniziale CURRENCY NOT NULL,
    ImportoFinale   CURRENCY NOT NULL,
    ImpostaMassima  CURRENCY NOT NULL,
    Percentuale     REAL NOT NULL,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO IRPEF VALUES
    ('2003-01-01 00:00:00',     0,     15000,     0, 23),
    ('2003-01-01 00:00:00', 15000.01,  29000,  3450, 29),
    ('2003-01-01 00:00:00', 29000.01,  32600,  7510, 31),
    ('2003-01-01 00:00:00', 32600.01,  70000,  8626, 39),
    ('2003-01-01 00:00:00', 70000.01, 999999999, 23212, 45),
    ('2007-01-01 00:00:00',     0,     15000,     0, 23),
    ('2007-01-01 00:00:00', 15000.01,  28000,  3450, 27),
    ('2007-01-01 00:00:00', 28000.01,  55000,  6960, 38),
    ('2007-01-01 00:00:00', 55000.01,  75000, 17220, 41),
    ('2007-01-01 00:00:00', 75000.01, 999999999, 25420, 43),
    ('2022-01-01 00:00:00',     0,     15000,     0, 23),
    ('2022-01-01 00:00:00', 15000.01,  28000,  3450, 25),
    ('2022-01-01 00:00:00', 28000.01,  50000,  6700, 35),
    ('2022-01-01 00:00:00', 50000.01, 999999999, 14400, 43),
    ('2024-01-01 00:00:00',     0,     28000,     0, 23),
    ('2024-01-01 00:00:00', 28000.01,  50000,  6440, 35),
    ('2024-01-01 00:00:00', 50000.01, 999999999, 14140, 43);

-- Regional surcharge (addizionale regionale), same columns plus the region.
CREATE TABLE IrpefRegionale (
    CodiceRegione   VARCHAR(2) NOT NULL COLLATE NOCASE,
    DataInizio      DATETIME NOT NULL,
    ImportoIniziale CURRENCY NOT NULL,
    ImportoFinale   CURRENCY NOT NULL,
    ImpostaMassima  CURRENCY NOT NULL,
    Percentuale     REAL NOT NULL,
    PRIMARY KEY (CodiceRegione, DataInizio, ImportoIniziale)
);
INSERT INTO IrpefRegionale VALUES
    ('12', '2022-01-01 00:00:00',     0,     15000,      0, 1.73),
    ('12', '2022-01-01 00:00:00', 15000.01,  28000,  259.5, 2.73),
    ('12', '2022-01-01 00:00:00', 28000.01, 999999999, 614.4, 3.33),
    ('03', '2022-01-01 00:00:00',     0,     15000,      0, 1.23),
    ('03', '2022-01-01 00:00:00', 15000.01,  28000,  184.5, 1.58),
    ('03', '2022-01-01 00:00:00', 28000.01, 999999999, 389.9, 1.73);

-- Deductions for dependants (no tax family area), 2005-2006.
CREATE TABLE NotaxFamiglia (
    DataInizio                 DATETIME NOT NULL PRIMARY KEY,
    BaseCalcoloDeduzione       CURRENCY NOT NULL,
    DeduzioneConiuge           CURRENCY NOT NULL,
    Deduzioneperfiglio         CURRENCY NOT NULL,
    Deduzionefigliomenotreanni CURRENCY NOT NULL,
    Deduzionealtrifamiliari    CURRENCY NOT NULL
);
INSERT INTO NotaxFamiglia VALUES ('2005-01-01 00:00:00', 78000, 3200, 2900, 3450, 2900);

-- Reductions (ritenute) on salary and contingenza: amount x PercDi x PercSu / 10000. The pay
-- slip shows one line each for TES/OPR, INP, FCR and the others, so from 2007 the pension
-- contribution is INP.
CREATE TABLE TipoRiduzioni (
    CodiceRiduzione VARCHAR(3) NOT NULL COLLATE NOCASE PRIMARY KEY,
    NomeRiduzione   VARCHAR(60)
);
INSERT INTO TipoRiduzioni VALUES
    ('TES', 'Ritenuta conto Tesoro (pensione)'),
    ('INP', 'Contributo INPDAP'),
    ('OPR', 'Opera di previdenza (TFS)'),
    ('FCR', 'Fondo credito'),
    ('GES', 'Contributo GESCAL'),
    ('ASS', 'Assistenza sanitaria'),
    ('ENA', 'Contributo ENAM');

CREATE TABLE Riduzioni (
    CodiceRiduzione   VARCHAR(3) NOT NULL COLLATE NOCASE REFERENCES TipoRiduzioni (CodiceRiduzione),
    DataInizio        DATETIME NOT NULL,
    PercStipendio     REAL NOT NULL,
    PercSuStipendio   REAL NOT NULL,
    PercContingenza   REAL NOT NULL,
    PercSuContingenza REAL NOT NULL,
    PRIMARY KEY (CodiceRiduzione, DataInizio)
);
INSERT INTO Riduzioni VALUES
    ('TES', '1996-01-01 00:00:00', 8.80, 100, 8.80, 100),
    ('OPR', '1996-01-01 00:00:00', 2.50,  80, 2.50,  80),
    ('FCR', '1996-01-01 00:00:00', 0.35, 100, 0.35, 100),
    ('ENA', '1996-01-01 00:00:00', 0.80,  80, 0.80,  80),
    ('INP', '2007-01-01 00:00:00', 8.80, 100, 8.80, 100),
    ('OPR', '2007-01-01 00:00:00', 2.50,  80, 2.50,  80),
    ('FCR', '2007-01-01 00:00:00', 0.35, 100, 0.35, 100);

-- Detrazioni: bands ImportoIniziale <= income < ImportoFinale. From 2007 the amount tapers
-- (DetrazioneMinima + ImportoDetrazione x (Finale - income) / (Finale - Iniziale)).
CREATE TABLE DetrazioniLavoro (
    DataInizio        DATETIME NOT NULL,
    ImportoIniziale   CURRENCY NOT NULL,
    ImportoFinale     CURRENCY NOT NULL,
    ImportoDetrazione CURRENCY NOT NULL,
    DetrazioneMinima  CURRENCY NOT NULL DEFAULT 0,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO DetrazioniLavoro VALUES
    ('2002-01-01 00:00:00',     0,     27000,  1146.53, 0),
    ('2002-01-01 00:00:00', 27000,  999999999,  0, 0),
    ('2007-01-01 00:00:00',     0,      8000,    0, 1840),
    ('2007-01-01 00:00:00',  8000,     15000,  502, 1338),
    ('2007-01-01 00:00:00', 15000,     55000, 1338, 0),
    ('2007-01-01 00:00:00', 55000,  999999999,   0, 0),
    ('2014-01-01 00:00:00',     0,      8000,    0, 1880),
    ('2014-01-01 00:00:00',  8000,     28000,  902, 978),
    ('2014-01-01 00:00:00', 28000,     55000,  978, 0),
    ('2014-01-01 00:00:00', 55000,  999999999,   0, 0),
    ('2022-01-01 00:00:00',     0,     15000,    0, 1880),
    ('2022-01-01 00:00:00', 15000,     28000, 1190, 1910),
    ('2022-01-01 00:00:00', 28000,     50000, 1910, 0),
    ('2022-01-01 00:00:00', 50000,  999999999,   0, 0);

CREATE TABLE DetrazioniPensioni (
    DataInizio        DATETIME NOT NULL,
    ImportoIniziale   CURRENCY NOT NULL,
    ImportoFinale     CURRENCY NOT NULL,
    ImportoDetrazione CURRENCY NOT NULL,
    DetrazioneMinima  CURRENCY NOT NULL DEFAULT 0,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO DetrazioniPensioni VALUES
    ('2007-01-01 00:00:00',     0,      7500,    0, 1725),
    ('2007-01-01 00:00:00',  7500,     15000,  470, 1255),
    ('2007-01-01 00:00:00', 15000,     55000, 1255, 0),
    ('2007-01-01 00:00:00', 55000,  999999999,   0, 0);

CREATE TABLE DetrazioniMoglie (
    DataInizio        DATETIME NOT NULL,
    ImportoIniziale   CURRENCY NOT NULL,
    ImportoFinale     CURRENCY NOT NULL,
    ImportoDetrazione CURRENCY NOT NULL DEFAULT 0,
    DetrazioneMinima  CURRENCY NOT NULL DEFAULT 0,
    DetrazioneMoglie  CURRENCY NOT NULL,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO DetrazioniMoglie VALUES
    ('2002-01-01 00:00:00',        0, 15493.71, 0, 0, 546.18),
    ('2002-01-01 00:00:00', 15493.71, 30987.41, 0, 0, 496.60),
    ('2002-01-01 00:00:00', 30987.41, 51645.69, 0, 0, 459.42),
    ('2002-01-01 00:00:00', 51645.69, 999999999, 0, 0, 422.23),
    ('2007-01-01 00:00:00',        0,    15000, 0, 690, 800),
    ('2007-01-01 00:00:00',    15000,    40000, 0, 690, 690),
    ('2007-01-01 00:00:00',    40000,    80000, 0,   0, 690),
    ('2007-01-01 00:00:00',    80000, 999999999, 0,  0,   0);

CREATE TABLE DetrazioniFigli (
    DataInizio        DATETIME NOT NULL,
    ImportoIniziale   CURRENCY NOT NULL,
    ImportoFinale     CURRENCY NOT NULL,
    ImportoDetrazione CURRENCY NOT NULL DEFAULT 0,
    DetrazioneMinima  CURRENCY NOT NULL DEFAULT 0,
    DetrazioneFiglio  CURRENCY NOT NULL,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO DetrazioniFigli VALUES
    ('2002-01-01 00:00:00',        0, 36151.98, 0, 0, 516.46),
    ('2002-01-01 00:00:00', 36151.98, 999999999, 0, 0, 285.08),
    ('2007-01-01 00:00:00',        0,    95000, 0, 0, 800),
    ('2007-01-01 00:00:00',    95000, 999999999, 0, 0,  0),
    ('2013-01-01 00:00:00',        0,    95000, 0, 0, 950),
    ('2013-01-01 00:00:00',    95000, 999999999, 0, 0,  0);

CREATE TABLE Detrazionialtrifamiliari (
    DataInizio        DATETIME NOT NULL,
    ImportoIniziale   CURRENCY NOT NULL,
    ImportoFinale     CURRENCY NOT NULL,
    ImportoDetrazione CURRENCY NOT NULL DEFAULT 0,
    DetrazioneMinima  CURRENCY NOT NULL DEFAULT 0,
    DetrazioneAltri   CURRENCY NOT NULL DEFAULT 0,
    PRIMARY KEY (DataInizio, ImportoIniziale)
);
INSERT INTO Detrazionialtrifamiliari VALUES
    ('2002-01-01 00:00:00',        0, 999999999, 285.08, 0,   0),
    ('2007-01-01 00:00:00',        0,     80000,      0, 0, 750),
    ('2007-01-01 00:00:00',    80000, 999999999,      0, 0,   0);

-- Not read by the code that runs; kept so the tables exist.
CREATE TABLE IndiciIstat (
    Anno          SMALLINT NOT NULL PRIMARY KEY,
    Media         REAL,
    CoeffRaccordo REAL
);
INSERT INTO IndiciIstat VALUES (2020, 102.5, 1), (2021, 104.5, 1), (2022, 113.2, 1), (2023, 119.0, 1);

CREATE TABLE CoefficienteRaccordo (
    AnnoBase     SMALLINT NOT NULL,
    AnnoInizio   SMALLINT NOT NULL,
    AnnoFine     SMALLINT,
    Coefficiente REAL NOT NULL,
    PRIMARY KEY (AnnoBase, AnnoInizio)
);
INSERT INTO CoefficienteRaccordo VALUES (2015, 2016, 2099, 1.000);

CREATE TABLE TipoNormativaRiscatto (
    CodiceNormativa SMALLINT NOT NULL PRIMARY KEY,
    Normativa       VARCHAR(80)
);
INSERT INTO TipoNormativaRiscatto VALUES
    (1, 'Riscatto ai fini pensionistici (DPR 1092/1973)'),
    (2, 'Riscatto laurea (D.Lgs. 184/1997)'),
    (3, 'Ricongiunzione (L. 29/1979)');

COMMIT;
