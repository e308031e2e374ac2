-- ArcDip.mdb: the employees archive (anagrafica, servizi pre-ruolo, dati utili, date carriera).
-- Made into a SQLite file at build time (sqlite3 CLI); read by the program through the
-- stand-in of the Jet OLE DB provider (stubs/). No employee rows are shipped.
-- Dates are stored as 'YYYY-MM-DD HH:MM:SS' and booleans as 0/1, the forms Mono.Data.Sqlite
-- binds, because the command builder compares every original value.
PRAGMA foreign_keys = ON;
BEGIN;

CREATE TABLE Anagrafe (
    CodiceLavoratore         VARCHAR(7) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Cognome                  VARCHAR(50),
    Nome                     VARCHAR(50),
    DataNascita              DATETIME,
    Sesso                    VARCHAR(1),
    CodiceComuneNasc         VARCHAR(4),
    SiglaProvinciaNasc       VARCHAR(2),
    CodiceMansioneImmissione SMALLINT,
    Ruolo                    VARCHAR(50),
    DataImmissioneGiuridica  DATETIME,
    DataImmissioneEconomica  DATETIME,
    DataCalcoloStipendio     DATETIME,
    DataCalcolo              DATETIME,
    AnniPreruolo             SMALLINT DEFAULT 0,
    MesiPreruolo             SMALLINT DEFAULT 0,
    GiorniPreruolo           SMALLINT DEFAULT 0,
    Domicilio                VARCHAR(100),
    CodiceFiscale            VARCHAR(16),
    CodiceComuneRes          VARCHAR(4),
    DataConfermaInRuolo      DATETIME,
    CKOrfanoDiGuerra         BIT DEFAULT 0,
    MeseCalcolo              SMALLINT,
    AnnoCalcolo              SMALLINT
);

CREATE TABLE ServiziPreruolo (
    CodiceLavoratore              VARCHAR(7) NOT NULL COLLATE NOCASE
                                  REFERENCES Anagrafe (CodiceLavoratore) ON UPDATE CASCADE ON DELETE CASCADE,
    Numero_Riga                   INT NOT NULL,
    NumeroRiga                    INT NOT NULL DEFAULT 0,
    CodiceTipoNomina              VARCHAR(5) NOT NULL,
    CodiceMansione                SMALLINT NOT NULL,
    DataInizio                    DATETIME NOT NULL,
    DataFine                      DATETIME NOT NULL,
    OrarioSvolto                  SMALLINT NOT NULL DEFAULT 0,
    CodiceTipoScuola              VARCHAR(5) NOT NULL,
    PossessoTitolo                BIT NOT NULL DEFAULT 0,
    RagioniStrutturali            BIT NOT NULL DEFAULT 0,
    OrarioMansione                SMALLINT,
    CodiceAnno                    SMALLINT,
    Anni                          SMALLINT DEFAULT 0,
    Mesi                          SMALLINT DEFAULT 0,
    Giorni                        SMALLINT DEFAULT 0,
    GiorniComplessiviTraleDueDate INT DEFAULT 0,
    AnnoScolastico                VARCHAR(9),
    PRIMARY KEY (CodiceLavoratore, Numero_Riga)
);

-- Loaded into the typed table "DatiUtili".
CREATE TABLE DatiUtiliPreruolo (
    Numero_Riga                 INT NOT NULL DEFAULT 0,
    CodiceLavoratore            VARCHAR(7) NOT NULL COLLATE NOCASE
                                REFERENCES Anagrafe (CodiceLavoratore) ON UPDATE CASCADE ON DELETE CASCADE,
    CodiceAnno                  SMALLINT NOT NULL,
    CodiceMansione              SMALLINT NOT NULL,
    GiorniComplessivi           SMALLINT DEFAULT 0,
    GiorniTotIncarichi          SMALLINT DEFAULT 0,
    OrarioSvolto                SMALLINT DEFAULT 0,
    ScuolaStatale               BIT DEFAULT 1,
    RagioniStrutturali          BIT DEFAULT 0,
    PossessoTitolo              BIT DEFAULT 0,
    ValidoCarriera              BIT DEFAULT 0,
    CodiceMotivazione           SMALLINT,
    CodiceMotivazione_Derivato  SMALLINT,
    ValidoCarriera_Ricavato     BIT DEFAULT 0,
    C_Mesi                      SMALLINT DEFAULT 0,
    C_Giorni                    VARCHAR(10) DEFAULT '0',
    MesiUtili_Scatti            SMALLINT DEFAULT 0,
    MesiUtili_Carriera          SMALLINT DEFAULT 0,
    AnnoUtile_Scatti            VARCHAR(10),
    AnnoUtile_Carriera          VARCHAR(10),
    GiorniSupplenze             SMALLINT DEFAULT 0,
    GiorniTotDetratti           SMALLINT DEFAULT 0,
    GiorniComplessiviEffettivi  SMALLINT,
    GiorniTotIncarichiEffettivi SMALLINT,
    CodiceTipoScuola            VARCHAR(5) NOT NULL DEFAULT 'ScSta',
    NumeroRiga                  INT NOT NULL DEFAULT 0,
    Valido_Scatti               BIT DEFAULT 0,
    Valido_carriera             BIT DEFAULT 0,
    PRIMARY KEY (CodiceLavoratore, CodiceAnno, CodiceMansione)
);

CREATE TABLE ServiziDetratti (
    CodiceLavoratore              VARCHAR(7) NOT NULL COLLATE NOCASE
                                  REFERENCES Anagrafe (CodiceLavoratore) ON UPDATE CASCADE ON DELETE CASCADE,
    Numero_Riga                   INT NOT NULL,
    NumeroRiga                    INT NOT NULL DEFAULT 0,
    DataInizio                    DATETIME NOT NULL,
    DataFine                      DATETIME NOT NULL,
    CodiceMotivazione             SMALLINT,
    CodiceAnno                    SMALLINT,
    Anni                          SMALLINT DEFAULT 0,
    Mesi                          SMALLINT DEFAULT 0,
    Giorni                        SMALLINT DEFAULT 0,
    AnnoScolastico                VARCHAR(9),
    GiorniComplessiviTraleDueDate INT DEFAULT 0,
    PRIMARY KEY (CodiceLavoratore, Numero_Riga)
);

-- CodiceMotivazione 201/202: date of the school-leaving title (elementare/media);
-- 203: date of the career reconstruction, with its CodiceMansione.
CREATE TABLE DateCarriera (
    CodiceLavoratore  VARCHAR(7) NOT NULL COLLATE NOCASE
                      REFERENCES Anagrafe (CodiceLavoratore) ON UPDATE CASCADE ON DELETE CASCADE,
    CodiceMotivazione SMALLINT NOT NULL,
    DataCorrente      DATETIME NOT NULL,
    CodiceMansione    SMALLINT,
    NumeroRiga        INT DEFAULT 0,
    Progressivo       VARCHAR(10),
    PRIMARY KEY (CodiceLavoratore, CodiceMotivazione, DataCorrente)
);

CREATE TABLE DatiPeriodiPensione (
    CodiceLavoratore VARCHAR(7) NOT NULL COLLATE NOCASE
                     REFERENCES Anagrafe (CodiceLavoratore) ON UPDATE CASCADE ON DELETE CASCADE,
    NumeroRiga       INT NOT NULL,
    DataInizio       DATETIME,
    DataFine         DATETIME,
    CodiceMotivazione SMALLINT,
    Anni             SMALLINT DEFAULT 0,
    Mesi             SMALLINT DEFAULT 0,
    Giorni           SMALLINT DEFAULT 0,
    PRIMARY KEY (CodiceLavoratore, NumeroRiga)
);

CREATE TABLE Regioni (
    CodiceRegione VARCHAR(2) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Regione       VARCHAR(50)
);

CREATE TABLE Province (
    Sigla         VARCHAR(2) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Provincia     VARCHAR(50),
    CodiceRegione VARCHAR(2)
);

-- CodiceComune is the 4-character cadastral code (codice catastale).
CREATE TABLE Comuni (
    CodiceComune VARCHAR(4) NOT NULL COLLATE NOCASE PRIMARY KEY,
    Comune       VARCHAR(60),
    Sigla        VARCHAR(2),
    CAP          VARCHAR(5)
);

INSERT INTO Regioni (CodiceRegione, Regione) VALUES
    ('01', 'Piemonte'), ('03', 'Lombardia'), ('05', 'Veneto'), ('08', 'Emilia-Romagna'),
    ('09', 'Toscana'), ('12', 'Lazio'), ('15', 'Campania'), ('16', 'Puglia'), ('19', 'Sicilia');

INSERT INTO Province (Sigla, Provincia, CodiceRegione) VALUES
    ('TO', 'Torino', '01'), ('MI', 'Milano', '03'), ('VE', 'Venezia', '05'),
    ('BO', 'Bologna', '08'), ('FI', 'Firenze', '09'), ('RM', 'Roma', '12'),
    ('NA', 'Napoli', '15'), ('BA', 'Bari', '16'), ('PA', 'Palermo', '19');

INSERT INTO Comuni (CodiceComune, Comune, Sigla, CAP) VALUES
    ('L219', 'Torino', 'TO', '10100'), ('F205', 'Milano', 'MI', '20100'),
    ('L736', 'Venezia', 'VE', '30100'), ('A944', 'Bologna', 'BO', '40100'),
    ('D612', 'Firenze', 'FI', '50100'), ('H501', 'Roma', 'RM', '00100'),
    ('F839', 'Napoli', 'NA', '80100'), ('A662', 'Bari', 'BA', '70100'),
    ('G273', 'Palermo', 'PA', '90100');

COMMIT;
