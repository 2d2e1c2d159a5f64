-- vbdaten.mdb, the read-only reference data (banks KI, funds Fonds, shares WP, insurance risks), copied into
-- the data folder by DBank.ProgrammStart. Built like vb2.sql through the Jet stand-in; the tables start empty.

CREATE TABLE [Fonds] (
    [Bezeichnung] TEXT(255),
    [Fondsgesellschaft] TEXT(255),
    [ISIN] TEXT(255),
    [Waehrung] TEXT(255),
    [WKN] TEXT(255)
);
CREATE TABLE [KI] (
    [Bankleitzahl] LONG,
    [Bezeichnung] TEXT(255),
    [BIC] TEXT(255),
    [Kurzbezeichnung] TEXT(255),
    [Ort] TEXT(255),
    [PLZ] TEXT(255)
);
CREATE TABLE [VersRisikoArt] (
    [ID] GUID,
    [jn__jnEingabe1] YESNO,
    [jn__jnEingabe2] YESNO,
    [txt_Bezeichnung] TEXT(255),
    [txt_BezeichnungE1] TEXT(255),
    [txt_BezeichnungE2] TEXT(255),
    [txt_Kategorie] TEXT(255),
    CONSTRAINT [PK_VersRisikoArt] PRIMARY KEY ([ID])
);
CREATE TABLE [WP] (
    [Bezeichnung] TEXT(255),
    [ISIN] TEXT(255),
    [Kuerzel] TEXT(255),
    [WKN] TEXT(255)
);
CREATE TABLE [Zuordnungen] (
    [ID] GUID,
    [byt_Art] BYTE,
    [ID__1] GUID,
    [ID__2] GUID,
    [lon_1] LONG,
    [lon_2] LONG,
    CONSTRAINT [PK_Zuordnungen] PRIMARY KEY ([ID])
);
