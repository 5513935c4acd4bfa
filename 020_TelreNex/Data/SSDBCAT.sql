-- Schema of the catalogue template SSDBCAT.mdg (copied for each new catalogue),
-- made from the typed DataSet DsCatalogue
-- in 020_TelreNex/src (tables, columns, types, primary keys).
-- Here an Access file is a SQLite file (see stubs/OleDb): column types are written with Access
-- type names, which the OleDb stand-in maps back to the DataSets' .NET types; text columns
-- compare without case, as in Access. The DataSets keep their relations themselves.
-- setup.sh at the root makes the file from this script.

CREATE TABLE [Article Tarifs] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [Information] VARCHAR(255) COLLATE NOCASE DEFAULT '',
    [NoTarif] VARCHAR(20) COLLATE NOCASE DEFAULT '',
    [URL] LONGTEXT COLLATE NOCASE DEFAULT '',
    [IdList] INTEGER DEFAULT 0,
    [IdYear] SMALLINT DEFAULT 0,
    PRIMARY KEY ([Tarif])
);

CREATE TABLE [Article Texte] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [NoArticle] VARCHAR(15) NOT NULL COLLATE NOCASE DEFAULT '',
    [TarifSSIV] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    [NoSSIV] REAL DEFAULT 0,
    [EDVSSIV] INTEGER DEFAULT 0,
    [TarifCAN] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    [NoCAN] REAL DEFAULT 0,
    [NoFabriquant] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    [Désignation] VARCHAR(255) COLLATE NOCASE DEFAULT '',
    [Libellé] LONGTEXT COLLATE NOCASE DEFAULT '',
    [Unité] VARCHAR(10) COLLATE NOCASE DEFAULT '',
    [Indice1] VARCHAR(20) COLLATE NOCASE DEFAULT '',
    [Indice2] VARCHAR(20) COLLATE NOCASE DEFAULT '',
    [Indice3] VARCHAR(20) COLLATE NOCASE DEFAULT '',
    [ArticlePourcent] BIT DEFAULT 0,
    [Symbole] VARCHAR(255) COLLATE NOCASE DEFAULT '',
    [Vue] VARCHAR(255) COLLATE NOCASE DEFAULT '',
    [NoUSGBS] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    [NoST] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    [UnitéId] SMALLINT DEFAULT 0,
    [GenreMatérielID] VARCHAR(10) COLLATE NOCASE DEFAULT '',
    [GenreMatériel] VARCHAR(50) COLLATE NOCASE DEFAULT '',
    PRIMARY KEY ([Tarif], [NoArticle])
);

CREATE TABLE [Article Prix] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [NoArticle] VARCHAR(15) NOT NULL COLLATE NOCASE DEFAULT '',
    [EDV] SMALLINT NOT NULL DEFAULT 0,
    [NoTabelle] SMALLINT DEFAULT 0,
    [NoSSIV] REAL DEFAULT 0,
    [NoCAN] REAL DEFAULT 0,
    [Dimension] VARCHAR(50) COLLATE NOCASE DEFAULT '',
    [Dimension1] VARCHAR(50) COLLATE NOCASE DEFAULT '',
    [Saisie] VARCHAR(10) COLLATE NOCASE DEFAULT '',
    [Unité] VARCHAR(10) COLLATE NOCASE DEFAULT '',
    [RabaisNet] REAL DEFAULT 0,
    [FacteurAchat] REAL DEFAULT 1.298,
    [TempsPréparation] REAL DEFAULT 0,
    [TempsFabrication] REAL DEFAULT 0,
    [TempsMontage] REAL DEFAULT 0,
    [PrixNet] REAL DEFAULT 0,
    [PrixRégie] REAL DEFAULT 0,
    [PrixHeure] REAL DEFAULT 0,
    [PrixMetré] REAL DEFAULT 0,
    [PrixBrut] REAL DEFAULT 0,
    [PrixPrefab] REAL DEFAULT 0,
    [PrixFixe] BIT DEFAULT 0,
    [FacteurMatériel] REAL,
    PRIMARY KEY ([Tarif], [NoArticle], [EDV])
);

CREATE TABLE [Article Unité] (
    [NoUnité] SMALLINT NOT NULL DEFAULT 0,
    [Unité] VARCHAR(6) COLLATE NOCASE DEFAULT '',
    PRIMARY KEY ([NoUnité])
);

CREATE TABLE [Article Dimension] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [EDV] SMALLINT NOT NULL DEFAULT 0,
    [Saisie] VARCHAR(10) COLLATE NOCASE DEFAULT '',
    [Dimension] VARCHAR(50) COLLATE NOCASE DEFAULT '',
    PRIMARY KEY ([Tarif], [EDV])
);

CREATE TABLE [Article Tabelles] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [NoTabelle] SMALLINT NOT NULL DEFAULT 0,
    [MFmNet] REAL DEFAULT 1,
    [MFmFG] REAL DEFAULT 0.18,
    [MFmRB] REAL DEFAULT 0.1,
    [MFmTVA] REAL DEFAULT 0,
    [MFmVc] REAL DEFAULT 0,
    [MFmFacteur] REAL DEFAULT 0,
    [MSnSN] REAL DEFAULT 29,
    [MSnCs] REAL DEFAULT 0.4,
    [MSnFG] REAL DEFAULT 1.17053,
    [MSnRB] REAL DEFAULT 0.1,
    [MSnTVA] REAL DEFAULT 0,
    [MSnVc] REAL DEFAULT 0,
    [MFSnFacteur] REAL DEFAULT 0,
    [RFmNet] REAL DEFAULT 1,
    [RFmFG] REAL DEFAULT 0.18,
    [RFmRB] REAL DEFAULT 0.1,
    [RFmTVA] REAL DEFAULT 0,
    [RFmVc] REAL DEFAULT 0,
    [RFmFacteur] REAL DEFAULT 0,
    [RSnSN] REAL DEFAULT 29,
    [RSnCs] REAL DEFAULT 0.4,
    [RSnFG] REAL DEFAULT 1.17053,
    [RSnRB] REAL DEFAULT 0.1,
    [RSnTVA] REAL DEFAULT 0,
    [RSnVc] REAL DEFAULT 0,
    [RFSnFacteur] REAL DEFAULT 0,
    PRIMARY KEY ([Tarif], [NoTabelle])
);

CREATE TABLE [Article Tarifs Settings] (
    [Tarif] VARCHAR(50) NOT NULL COLLATE NOCASE DEFAULT '',
    [DefNoTabelle] SMALLINT DEFAULT 0,
    [DefNoEDV] SMALLINT DEFAULT 0,
    [DefNoUnité] SMALLINT DEFAULT 0,
    [DefTarifCAN] VARCHAR(15) COLLATE NOCASE DEFAULT '',
    PRIMARY KEY ([Tarif])
);
