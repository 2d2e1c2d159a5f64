-- vb2.mdb, the template of the user's database (copied into the data folder by DBank.ProgrammStart),
-- at database version 18. The build runs it through the Jet stand-in (stubs/Jet/MakeDB). One statement
-- per execute: statements end with ";" at the end of a line, lines starting with "--" are comments.

CREATE TABLE [Aenderungsdaten] (
    [ID] GUID,
    [byt_Art] BYTE,
    [Dat_Datum] DATETIME,
    [dat_DatumBis] DATETIME,
    [ID__idVermVerb] GUID,
    [jn__Aend] YESNO,
    [txt_Art] TEXT(255),
    [wae_Wert] CURRENCY,
    [wae_Wert2] CURRENCY,
    CONSTRAINT [PK_Aenderungsdaten] PRIMARY KEY ([ID])
);
CREATE TABLE [Aktien] (
    [ID] GUID,
    [byt_Art] BYTE,
    [byt_Art2] BYTE,
    [byt_Branche] BYTE,
    [byt_Ertragsverwendung] BYTE,
    [byt_Land] BYTE,
    [byt_Rating] BYTE,
    [byt_Ziel] BYTE,
    [dbl_Kurs] DOUBLE,
    [dbl_Stueck] DOUBLE,
    [ID__Gruppe] GUID,
    [txt_Bemerkungen] TEXT(255),
    [txt_Bezeichnung] TEXT(255),
    [txt_ISIN] TEXT(255),
    [txt_Kuerzel] TEXT(255),
    [wae_Kurswert] CURRENCY,
    CONSTRAINT [PK_Aktien] PRIMARY KEY ([ID])
);
CREATE TABLE [Benutzer] (
    [ID] GUID,
    [byt_Rechte] BYTE,
    [jn__Admin] YESNO,
    [jn__geloescht] YESNO,
    [jn__HauptUser] YESNO,
    [jn__HerrFrau] YESNO,
    [jn__jnChef] YESNO,
    [txt_Name] TEXT(50),
    [txt_pw] TEXT(255),
    [txt_Vorname] TEXT(50),
    CONSTRAINT [PK_Benutzer] PRIMARY KEY ([ID])
);
CREATE TABLE [Benutzereinstellungen] (
    [ID] GUID,
    [ID__idBenutzer] GUID,
    [txt_Art] TEXT(50),
    [txt_Bezeichnung] TEXT(50),
    [txt_Einstellung] TEXT(50),
    CONSTRAINT [PK_Benutzereinstellungen] PRIMARY KEY ([ID])
);
CREATE TABLE [Cash] (
    [ID] GUID,
    [dat_Datum] DATETIME,
    [ID__idDepot] GUID,
    [ID__IDKaufVerkauf] GUID,
    [jn__loe] YESNO,
    [jn__Werbungskosten] YESNO,
    [txt_Text] TEXT(255),
    [wae_Haben] CURRENCY,
    [wae_Soll] CURRENCY,
    [wae_Stand] CURRENCY,
    CONSTRAINT [PK_Cash] PRIMARY KEY ([ID])
);
CREATE TABLE [CSVEinstellungen] (
    [ID] GUID,
    [int_EinlesenAbZeile] LONG,
    [jn__DecimalKomma] YESNO,
    [jn__FeldbezIn1Zeile] YESNO,
    [txt_Art] TEXT(20),
    [txt_Bezeichnung] TEXT(50),
    [txt_Feldzuordnung] TEXT(255),
    [txt_Importdatei] TEXT(50),
    [txt_Importverzeichnis] TEXT(255),
    [txt_Spaltentrennzeichen] TEXT(1),
    [txt_Textencoding] TEXT(30),
    [txt_Texterkennungszeichen] TEXT(1),
    [txt_Url] TEXT(255),
    [txt_UserKW] TEXT(50),
    CONSTRAINT [PK_CSVEinstellungen] PRIMARY KEY ([ID])
);
CREATE TABLE [Daten] (
    [Bemerkung] TEXT(255),
    [int_lfdNr] SHORT,
    [lon_Zahl] LONG,
    [txt_Text] TEXT(255)
);
CREATE TABLE [Depottoepfe] (
    [ID] GUID,
    [byt_Inhaber] BYTE,
    [dat_Kaufdatum] DATETIME,
    [dat_Steuerdatum] DATETIME,
    [dat_Verkaufsdatum] DATETIME,
    [ID__idDepot] GUID,
    [ID__idKI] GUID,
    [ID__idKunde] GUID,
    [ID__idWPSatzV] GUID,
    [txt_KontoNr] TEXT(255),
    [txt_sKI] TEXT(255),
    [txt_Wertpapier] TEXT(255),
    [wae_GVAktienSpeku] CURRENCY,
    [wae_Stueckzins] CURRENCY,
    CONSTRAINT [PK_Depottoepfe] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailBausparvertrag] (
    [ID] GUID,
    [dbl_Abschlussgebuehr] DOUBLE,
    [dbl_Mindesguthaben] DOUBLE,
    [dbl_PDarlehen] DOUBLE,
    [dbl_PGuthabenzins] DOUBLE,
    [jn__zugeteilt] YESNO,
    [lon_Bewertungszahl] LONG,
    [lon_Mindestsparzeit] LONG,
    [wae_DarlRate] CURRENCY,
    [wae_Regelsparrate] CURRENCY,
    CONSTRAINT [PK_DetailBausparvertrag] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailDarlehen] (
    [ID] GUID,
    [byt_Darlehensart] BYTE,
    [byt_StartIntervall] BYTE,
    [byt_Zinsberechnungsart] BYTE,
    [dat_StartZinsfestBis] DATETIME,
    [dat_vorDarlEnde] DATETIME,
    [dat_ZinsFestBis] DATETIME,
    [dbl_StartEffektivZins] DOUBLE,
    [dbl_StartZinssatz] DOUBLE,
    [dbl_Zinssatz] DOUBLE,
    [wae_Ausbezahlt] CURRENCY,
    [wae_Darlehensbetrag] CURRENCY,
    [wae_Disagio] CURRENCY,
    [wae_Gebuehr1] CURRENCY,
    [wae_Gebuehr2] CURRENCY,
    [wae_StartAnnuitaet] CURRENCY,
    CONSTRAINT [PK_DetailDarlehen] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailGirokonto] (
    [ID] GUID,
    [byt_Habenzinsberechnung] BYTE,
    [byt_SollzinsBerechnung] BYTE,
    [byt_SollzinsBerechnung2] BYTE,
    [dbl_Dispozinssatz] DOUBLE,
    [dbl_Habenzinssatz] DOUBLE,
    [dbl_Ueberziehungszinssatz] DOUBLE,
    [id__idUmsatzImportEinstellung] GUID,
    [jn__Habenzins] YESNO,
    [wae_Dispo] CURRENCY,
    [wae_HabenzinsDSKtoStand] CURRENCY,
    [wae_SollzinsDSKtoStand] CURRENCY,
    [wae_SollzinsPausch] CURRENCY,
    CONSTRAINT [PK_DetailGirokonto] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailImmobilie] (
    [ID] GUID,
    [byt_JahreZinsAnpassung] BYTE,
    [dbl_ProzentErhoehung] DOUBLE,
    [ID__VermVerb] GUID,
    [txt_Adresse] TEXT(255),
    [txt_Bilddatei] TEXT(255),
    [txt_GBDaten] TEXT(255),
    CONSTRAINT [PK_DetailImmobilie] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailRatenkredit] (
    [ID] GUID,
    [byt_proMoJa] BYTE,
    [dat_datgeb1] DATETIME,
    [dat_datgeb2] DATETIME,
    [dbl_Zinssatz] DOUBLE,
    [int_Ratenanzahl] SHORT,
    [jn__gebuehr1] YESNO,
    [jn__gebuehr2] YESNO,
    [jn__RSBerAuto] YESNO,
    [wae_AbwErsteRate] CURRENCY,
    [wae_AbwLetzteRate] CURRENCY,
    [wae_geb1] CURRENCY,
    [wae_geb2] CURRENCY,
    CONSTRAINT [PK_DetailRatenkredit] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailSparprodukt] (
    [ID] GUID,
    [byt_Kuendigungssperrfrist] BYTE,
    [byt_Zinsfaelligkeit] BYTE,
    [dat_DatumKontostand] DATETIME,
    [dbl_Zinssatz] DOUBLE,
    [jn__EinZins] YESNO,
    [jn__jnDSKontostand] YESNO,
    [jn__Laufzeitunbefristet] YESNO,
    [jn__MonatFrei] YESNO,
    [jn__QuartalFrei] YESNO,
    [jn__Raten] YESNO,
    [jn__ZinsFest] YESNO,
    [jn__Zinskapitalisierung] YESNO,
    [jn__Zusatzzins] YESNO,
    [txt_Jahreszinssaetze] TEXT(255),
    [txt_LaufzeitJMT] TEXT(255),
    [txt_Zusatzinfo] TEXT(255),
    [wae_DSKontostand] CURRENCY,
    [wae_gekuendigt] CURRENCY,
    [wae_Kontostand] CURRENCY,
    [wae_Mindestanlagebetrag] CURRENCY,
    CONSTRAINT [PK_DetailSparprodukt] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailVersicherung] (
    [ID] GUID,
    [byt_bBeguenstigter] BYTE,
    [byt_bVersichertePersonen] BYTE,
    [dat_RegelAltersGrenze] DATETIME,
    [txt_Beguenstigter] TEXT(50),
    [wae_RenteErwMindg] CURRENCY,
    [wae_RenteMitWE] CURRENCY,
    [wae_RenteOhneWE] CURRENCY,
    CONSTRAINT [PK_DetailVersicherung] PRIMARY KEY ([ID])
);
CREATE TABLE [DetailWertpapier] (
    [ID] GUID,
    [dat_gesperrt_bis] DATETIME,
    [dbl_AktKurs] DOUBLE,
    [dbl_DSKSpesen] DOUBLE,
    [dbl_Einstandskurs] DOUBLE,
    [dbl_Gewinnschwelle] DOUBLE,
    [dbl_GSteuersatz] DOUBLE,
    [dbl_GVp] DOUBLE,
    [dbl_Quellensteuersatz] DOUBLE,
    [dbl_Rendite] DOUBLE,
    [dbl_StopMKurs] DOUBLE,
    [dbl_StopMProzent] DOUBLE,
    [dbl_StopPKurs] DOUBLE,
    [dbl_StopPProzent] DOUBLE,
    [dbl_Stueck] DOUBLE,
    [dbl_Stueckverkauft] DOUBLE,
    [ID__IDDepot] GUID,
    [mem_Notizen] MEMO,
    [txt_Portfolio] TEXT(255),
    [txt_StopHinweis] TEXT(255),
    [wae_ErtragB] CURRENCY,
    [wae_GewinnVerlust] CURRENCY,
    [wae_GV] CURRENCY,
    [wae_GVgesamt] CURRENCY,
    [wae_GVrealisiert] CURRENCY,
    [wae_invest] CURRENCY,
    [wae_investiert] CURRENCY,
    [wae_investiertoG] CURRENCY,
    [wae_Kaufspesen] CURRENCY,
    [wae_maxSteuerabzug] CURRENCY,
    [wae_Rueckkaufswert] CURRENCY,
    [wae_Stand] CURRENCY,
    [wae_Stand_St] CURRENCY,
    [wae_Stand_vS] CURRENCY,
    [wae_Stand_vS_St] CURRENCY,
    [wae_std] CURRENCY,
    [wae_StopMGewinn] CURRENCY,
    [wae_StopPGewinn] CURRENCY,
    [wae_Stueckzins] CURRENCY,
    [wae_vsVerkSpesen] CURRENCY,
    CONSTRAINT [PK_DetailWertpapier] PRIMARY KEY ([ID])
);
CREATE TABLE [Dokumente] (
    [ID] GUID,
    [dat_Datum] DATETIME,
    [ID__Vertrag] GUID,
    [jn__anKunde] YESNO,
    [jn__Verknuepfung] YESNO,
    [txt_Art] TEXT(255),
    [txt_Bezeichnung] TEXT(255),
    [txt_Pfaddatei] TEXT(255),
    CONSTRAINT [PK_Dokumente] PRIMARY KEY ([ID])
);
CREATE TABLE [EinAus] (
    [ID] GUID,
    [Byt_ArtBerechnung] BYTE,
    [byt_bKat] BYTE,
    [Byt_Dialogseite] BYTE,
    [Byt_DynIntervall] BYTE,
    [byt_FreiBetragsart] BYTE,
    [byt_IntervallAllMon] BYTE,
    [byt_lfdNr] BYTE,
    [byt_Pers] BYTE,
    [byt_Zahlungsart] BYTE,
    [DAT_AB] DATETIME,
    [DAT_BIS] DATETIME,
    [Dat_DynStart] DATETIME,
    [Dat_Faellig] DATETIME,
    [DBL_DynProz] DOUBLE,
    [dbl_Quellensteuersatz] DOUBLE,
    [ID__idKunde] GUID,
    [ID__KONTONR] GUID,
    [ID__LV_VermVerb] GUID,
    [ID__VERTRAG] GUID,
    [JN__EINAUS] YESNO,
    [jn__thesaurierend] YESNO,
    [JN__VARIABEL] YESNO,
    [jn__ZAST] YESNO,
    [jn__ZASTimmer] YESNO,
    [LON_ART] LONG,
    [lon_waehrung] LONG,
    [TXT_BEZEICHNUNG] TEXT(255),
    [txt_sonstiges] TEXT(100),
    [WAE_BETRAG] CURRENCY,
    [wae_Betrag_WHRG] CURRENCY,
    [wae_DynStartBetrag] CURRENCY,
    [wae_jahrBetrag] DOUBLE,
    [wae_jahrNetto] DOUBLE,
    [wae_SteuerBrutto] DOUBLE,
    [wae_Steuerfreibetrag] CURRENCY,
    CONSTRAINT [PK_EinAus] PRIMARY KEY ([ID])
);
CREATE TABLE [EinAusEinzeln] (
    [ID] GUID,
    [byt_ArtText] BYTE,
    [byt_Inhaber] BYTE,
    [dat_Datum] DATETIME,
    [dbl_QuellensteuerP] DOUBLE,
    [dbl_WKurs] DOUBLE,
    [ID__idFremd] GUID,
    [ID__idKI] GUID,
    [ID__idKunde] GUID,
    [jn__einaus] YESNO,
    [lon_Art] LONG,
    [txt_Bezeichnung] TEXT(255),
    [txt_sKI] TEXT(255),
    [txt_sKontoNr] TEXT(50),
    [txt_waehrung] TEXT(255),
    [wae_Brutto] CURRENCY,
    [wae_eBrutto] CURRENCY,
    [wae_Netto] CURRENCY,
    [wae_wBrutto] CURRENCY,
    CONSTRAINT [PK_EinAusEinzeln] PRIMARY KEY ([ID])
);
CREATE TABLE [EinAusUnreg] (
    [ID] GUID,
    [byt_GarantieMon] BYTE,
    [byt_GewLstMon] BYTE,
    [byt_PersNr] BYTE,
    [dat_Datum] DATETIME,
    [dat_Garantie] DATETIME,
    [dat_GewLst] DATETIME,
    [ID__idKunde] GUID,
    [jn__Anschaffung] YESNO,
    [jn__EinAus] YESNO,
    [jn__Hausrat] YESNO,
    [jn__keinDSchnittRechnen] YESNO,
    [jn__Steuerrelevant] YESNO,
    [txt_Bezeichnung] TEXT(255),
    [txt_Geschaeft] TEXT(255),
    [txt_Kategorie] TEXT(255),
    [txt_Zahlungsart] TEXT(255),
    [wae_Betrag] CURRENCY,
    CONSTRAINT [PK_EinAusUnreg] PRIMARY KEY ([ID])
);
CREATE TABLE [Freistellungsauftraege] (
    [ID] GUID,
    [byt_Person] BYTE,
    [dat_erteiltAm] DATETIME,
    [dat_gueltigAb] DATETIME,
    [dat_gueltigBis] DATETIME,
    [ID__Pers] GUID,
    [ID__VP] GUID,
    [wae_Freistellungsbetrag] CURRENCY,
    CONSTRAINT [PK_Freistellungsauftraege] PRIMARY KEY ([ID])
);
CREATE TABLE [Grundbuch] (
    [ID] GUID,
    [byt_Abteilung] BYTE,
    [byt_Art] BYTE,
    [byt_Rangstelle] BYTE,
    [dat_DatumBis] DATETIME,
    [dat_DatumEintrag] DATETIME,
    [ID__GSGlaeubiger] GUID,
    [ID__GSGlaeubiger1] GUID,
    [ID__VVHuG] GUID,
    [txt_sText] TEXT(255),
    [wae_beansprucht] CURRENCY,
    [wae_Betrag] CURRENCY,
    [wae_Wertminderung] CURRENCY,
    CONSTRAINT [PK_Grundbuch] PRIMARY KEY ([ID])
);
CREATE TABLE [intern] (
    [ID] GUID,
    [int_lfdNr] LONG,
    [mem_mText] MEMO,
    CONSTRAINT [PK_intern] PRIMARY KEY ([ID])
);
CREATE TABLE [KaufVerkauf] (
    [ID] GUID,
    [byt_Kauf] BYTE,
    [dat_Datum] DATETIME,
    [dbl_Kurs] DOUBLE,
    [dbl_Stueck] DOUBLE,
    [dbl_WhrgKurs] DOUBLE,
    [ID__idVermVerb] GUID,
    [txt_Art] TEXT(255),
    [txt_ISIN] TEXT(255),
    [txt_Timestamp] TEXT(255),
    [wae_Abgeltungssteuer] CURRENCY,
    [wae_Boni] CURRENCY,
    [wae_Gesamt] CURRENCY,
    [wae_Kirchensteuer] CURRENCY,
    [wae_soEAEUR] CURRENCY,
    [wae_soEAGesamt] CURRENCY,
    [wae_soEAWhrg] CURRENCY,
    [wae_Soli] CURRENCY,
    [wae_SpesenEUR] CURRENCY,
    [wae_SpesenGesamt] CURRENCY,
    [wae_SpesenWhrg] CURRENCY,
    [wae_Stueckzins] CURRENCY,
    CONSTRAINT [PK_KaufVerkauf] PRIMARY KEY ([ID])
);
CREATE TABLE [Kunden] (
    [ID] GUID,
    [byt_bkategorie] BYTE,
    [dat_aktualisiert] DATETIME,
    [dat_Anlage] DATETIME,
    [dat_LAenderung] DATETIME,
    [id__idBetreuer] GUID,
    [txt_kategorie] TEXT(30),
    [txt_LUser] TEXT(50),
    [txt_name] TEXT(100),
    [txt_UserAnlage] TEXT(50),
    CONSTRAINT [PK_Kunden] PRIMARY KEY ([ID])
);
CREATE TABLE [Kurse] (
    [ID] COUNTER,
    [dat_Datum] DATETIME,
    [dbl_Erster] DOUBLE,
    [dbl_Hoch] DOUBLE,
    [dbl_Kurs] DOUBLE,
    [dbl_Schluss] DOUBLE,
    [dbl_Tief] DOUBLE,
    [ID__IDWP] GUID,
    [lon_Anzahl] LONG,
    CONSTRAINT [PK_Kurse] PRIMARY KEY ([ID])
);
CREATE TABLE [KVE] (
    [ID] COUNTER,
    [byt_lfdNr] BYTE,
    [dat_Kaufdatum] DATETIME,
    [dat_Verkaufdatum] DATETIME,
    [dbl_KaufKurs] DOUBLE,
    [dbl_KaufStueck] DOUBLE,
    [dbl_KaufWKurs] DOUBLE,
    [dbl_Rendite] DOUBLE,
    [dbl_RenditeGesLfz] DOUBLE,
    [dbl_StxWKurs] DOUBLE,
    [dbl_VerkaufKurs] DOUBLE,
    [dbl_VerkaufWKurs] DOUBLE,
    [jn__verkauft] YESNO,
    [txt_fueller] TEXT(255),
    [wae_Ertrag] CURRENCY,
    [wae_GewinnSteuer] CURRENCY,
    [wae_GVrealisiert] CURRENCY,
    [wae_GVzuVersteuern] CURRENCY,
    [wae_KaufGesamt] CURRENCY,
    [wae_KaufKursWert] CURRENCY,
    [wae_KaufKursWertWhrg] CURRENCY,
    [wae_KaufSoEA] CURRENCY,
    [wae_KaufSpesen] CURRENCY,
    [wae_KaufStueckzins] CURRENCY,
    [wae_VerkaufGesamt] CURRENCY,
    [wae_VerkaufKursWert] CURRENCY,
    [wae_VerkaufSoEA] CURRENCY,
    [wae_VerkaufSpesen] CURRENCY,
    [wae_VerkaufStueckzins] CURRENCY,
    CONSTRAINT [PK_KVE] PRIMARY KEY ([ID])
);
CREATE TABLE [Laender] (
    [ISONum] LONG,
    [EU] YESNO,
    [KursBrief] DOUBLE,
    [KursGeld] DOUBLE,
    [Land] TEXT(255),
    [Regionen] YESNO,
    [sort] SHORT,
    [WHRG] TEXT(255),
    [WK] YESNO,
    CONSTRAINT [PK_Laender] PRIMARY KEY ([ISONum])
);
CREATE TABLE [Liste] (
    [lon_lID] COUNTER,
    [int_Zahl] SHORT,
    [txt_K1] TEXT(255),
    [txt_K2] TEXT(255),
    [txt_Kategorie] TEXT(255),
    [txt_Text] TEXT(255),
    CONSTRAINT [PK_Liste] PRIMARY KEY ([lon_lID])
);
CREATE TABLE [Listen] (
    [byt_Nr] BYTE,
    [lon_IdentNr] LONG,
    [txt_kategorie] TEXT(255),
    [txt_text] TEXT(255)
);
CREATE TABLE [ListenKategorie] (
    [byt_Dialog] BYTE,
    [byt_Nr] SHORT,
    [lon_identNr] LONG,
    [lon_KatNr] LONG,
    [lon_VNr] LONG,
    [txt_Beschreibung] TEXT(255),
    [txt_Kategorie] TEXT(255),
    [txt_Text] TEXT(255)
);
CREATE TABLE [Personen] (
    [ID] GUID,
    [byt_AnzKinder] BYTE,
    [byt_Kindvon] BYTE,
    [byt_PersNr] BYTE,
    [dat_beschaeftigtseit] DATETIME,
    [dat_GebDat] DATETIME,
    [dbl_Kirchensteuersatz] DOUBLE,
    [dbl_Spitzensteuersatz] DOUBLE,
    [ID__idKunden] GUID,
    [jn__K1] YESNO,
    [jn__K2] YESNO,
    [jn__K3] YESNO,
    [jn__KiSteuer] YESNO,
    [jn__MannFrau] YESNO,
    [jn__Steuerauslaender] YESNO,
    [jn__ZASTFrei] YESNO,
    [txt_Arbeitgeber] TEXT(255),
    [txt_Beruf] TEXT(255),
    [txt_Berufsart] TEXT(255),
    [txt_email] TEXT(50),
    [txt_FamStand] TEXT(255),
    [txt_Fax] TEXT(50),
    [txt_Gueterstand] TEXT(255),
    [txt_Land] TEXT(255),
    [txt_Name] TEXT(255),
    [txt_Ort] TEXT(255),
    [txt_Partnerart] TEXT(255),
    [txt_PLZ] TEXT(255),
    [txt_sonstiges] TEXT(255),
    [txt_Staatsangeh] TEXT(255),
    [txt_Strasse] TEXT(255),
    [txt_telefon] TEXT(50),
    [txt_Titel] TEXT(20),
    [txt_Vorname] TEXT(255),
    [txt_Zusatz] TEXT(50),
    [wae_BruttoJahreseinkommen] CURRENCY,
    [wae_zuVerstEink] CURRENCY,
    CONSTRAINT [PK_Personen] PRIMARY KEY ([ID])
);
CREATE TABLE [Sicherheiten] (
    [ID] GUID,
    [byt_Art] BYTE,
    [dat_Vertragsdatum] DATETIME,
    [ID__Grundbuch] GUID,
    [ID__Verbindlichkeit] GUID,
    [ID__Vermoegen] GUID,
    [ID__Vertragspartner] GUID,
    [txt_Sicherheitenbeschreibung] TEXT(255),
    [txt_sText] TEXT(255),
    [wae_Betrag] CURRENCY,
    CONSTRAINT [PK_Sicherheiten] PRIMARY KEY ([ID])
);
CREATE TABLE [Splits] (
    [ID] GUID,
    [byt_V1] BYTE,
    [byt_V2] BYTE,
    [dat_Datum] DATETIME,
    [ID__IDWP] GUID,
    CONSTRAINT [PK_Splits] PRIMARY KEY ([ID])
);
CREATE TABLE [Termine] (
    [ID] GUID,
    [byt_lfdNr] BYTE,
    [byt_PersNr] BYTE,
    [dat_Datum] DATETIME,
    [ID__idKunde] GUID,
    [ID__idVertrag] GUID,
    [jn__erledigt] YESNO,
    [jn__intern] YESNO,
    [jn__manuell] YESNO,
    [lon_Tage] LONG,
    [mem_Memo] MEMO,
    [txt_Aktion] TEXT(30),
    [txt_Anlass] TEXT(30),
    [txt_sText] TEXT(255),
    [wae_Betrag] CURRENCY,
    CONSTRAINT [PK_Termine] PRIMARY KEY ([ID])
);
CREATE TABLE [Texte] (
    [ID] GUID,
    [dat_Datum] DATETIME,
    [ID__idKunde] GUID,
    [lon_lfdNr] LONG,
    [txt_Art] TEXT(255),
    [txt_InterneBeschreibung] TEXT(255),
    [txt_Memo] TEXT(255),
    [txt_uebs] TEXT(255),
    [txt_user] TEXT(255),
    CONSTRAINT [PK_Texte] PRIMARY KEY ([ID])
);
CREATE TABLE [Umsaetze] (
    [ID] GUID,
    [byt_tmpKZ] BYTE,
    [dat_Buchungsdatum] DATETIME,
    [dat_Datum] DATETIME,
    [dat_Valuta] DATETIME,
    [id__idKonto] GUID,
    [txt_BeguenstigterAuftraggeber] TEXT(60),
    [txt_BLZ] TEXT(8),
    [txt_Kategorie] TEXT(50),
    [txt_Konto] TEXT(10),
    [txt_Sonstiges] TEXT(110),
    [txt_Verwendungszweck] TEXT(110),
    [txt_Vorgang] TEXT(30),
    [txt_waehrung] TEXT(5),
    [wae_Betrag] CURRENCY,
    [wae_Saldo] CURRENCY,
    CONSTRAINT [PK_Umsaetze] PRIMARY KEY ([ID])
);
CREATE TABLE [VermEntwicklung] (
    [ID] GUID,
    [byt_bKategorie] BYTE,
    [byt_bPers] BYTE,
    [dat_Datum] DATETIME,
    [ID__idKunde] GUID,
    [ID__idVV] GUID,
    [jn__VermFord] YESNO,
    [lon_Art] LONG,
    [txt_Beschreibung] TEXT(50),
    [txt_Kategorie] TEXT(50),
    [wae_Wert] CURRENCY,
    [wae_Wert1] CURRENCY,
    [wae_Wert2] CURRENCY,
    CONSTRAINT [PK_VermEntwicklung] PRIMARY KEY ([ID])
);
CREATE TABLE [VermVerb] (
    [ID] GUID,
    [byt_Anlagedauer] BYTE,
    [byt_bA1] BYTE,
    [byt_bA2] BYTE,
    [byt_bA3] BYTE,
    [byt_bA4] BYTE,
    [byt_bKategorie] BYTE,
    [byt_Dialog] BYTE,
    [byt_DialogSeite] BYTE,
    [byt_Eigentuemer] BYTE,
    [byt_Intervall] BYTE,
    [byt_Liquiditaet] BYTE,
    [byt_Sicherheit] BYTE,
    [byt_Verwendung] BYTE,
    [dat_Enddatum] DATETIME,
    [dat_Startdatum] DATETIME,
    [dat_Verw_ZielDatum] DATETIME,
    [dat_Wertdatum] DATETIME,
    [dbl_Anteil1] DOUBLE,
    [dbl_Anteil2] DOUBLE,
    [dbl_Kurs] DOUBLE,
    [dbl_Rendite] DOUBLE,
    [dbl_RenditeAktuell] DOUBLE,
    [dbl_Zinssatz] DOUBLE,
    [ID__idDepot] GUID,
    [ID__idKunde] GUID,
    [ID__idWP] GUID,
    [int_iA1] SHORT,
    [int_iA2] SHORT,
    [int_iA3] SHORT,
    [int_iA4] SHORT,
    [JN__NichtMitzaehlen] YESNO,
    [jn__VermFord] YESNO,
    [jn__Vermoegen] YESNO,
    [lon_Art] LONG,
    [lon_Whrg] LONG,
    [mem_Memo] MEMO,
    [txt_Art1] TEXT(255),
    [txt_Art2] TEXT(255),
    [txt_Art3] TEXT(255),
    [txt_Bezeichnung] TEXT(255),
    [txt_Kategorie] TEXT(255),
    [txt_KontoNr] TEXT(255),
    [txt_Res1] TEXT(255),
    [txt_urlHomebanking] TEXT(255),
    [txt_VerwendungText] TEXT(255),
    [wae_Endwert] CURRENCY,
    [wae_Nominalbetrag] CURRENCY,
    [wae_Rate] CURRENCY,
    [wae_Startwert] CURRENCY,
    [wae_Verw_ZielBetrag] CURRENCY,
    [wae_Wert1] CURRENCY,
    [wae_Wert2] CURRENCY,
    [wae_WertAktuell] CURRENCY,
    [wae_WertAktuell_WHRG] CURRENCY,
    CONSTRAINT [PK_VermVerb] PRIMARY KEY ([ID])
);
CREATE TABLE [Versicherung] (
    [ID] GUID,
    [byt_lfdNr] BYTE,
    [dat_LeistungBis] DATETIME,
    [dbl_Dynamik] DOUBLE,
    [ID__idVertrag] GUID,
    [jn__BeitragsfreiBeiLeistung] YESNO,
    [jn__Pauschal] YESNO,
    [jn__VSunbegrenzt] YESNO,
    [lon_Progression] LONG,
    [lon_Versicherungsart] LONG,
    [txt_Bemerkung] TEXT(255),
    [txt_Deckung] TEXT(100),
    [txt_Leistungsintervall] TEXT(10),
    [txt_Selbstbeteiligung] TEXT(20),
    [txt_Tarif] TEXT(50),
    [wae_Beitrag] CURRENCY,
    [wae_Leistung] CURRENCY,
    [wae_VersSumme1] CURRENCY,
    [wae_VersSumme2] CURRENCY,
    [wae_VersSumme3] CURRENCY,
    CONSTRAINT [PK_Versicherung] PRIMARY KEY ([ID])
);
CREATE TABLE [Versicherungsangebote] (
    [ID] GUID,
    [ID__idVertragspartner] GUID,
    [jn__jnHauptleistung] YESNO,
    [jn__jnVSunbegrenzt] YESNO,
    [lon_VersArt] LONG,
    [lon_VSdynamik] LONG,
    [mem_Details] MEMO,
    [txt_Beschreibung] TEXT(255),
    [txt_Intervall] TEXT(255),
    [txt_Selbstbeteiligung] TEXT(255),
    [txt_Tarif] TEXT(255),
    [txt_Versicherungsart] TEXT(255),
    [wae_Beitrag_jaehrl] CURRENCY,
    [wae_Versicherungssumme] CURRENCY,
    CONSTRAINT [PK_Versicherungsangebote] PRIMARY KEY ([ID])
);
CREATE TABLE [VersRisiko] (
    [ID] GUID,
    [byt_bJN] BYTE,
    [ID__idVersicherung] GUID,
    [ID__idVersRisikoArt] GUID,
    [txt_Bezeichnung] TEXT(150),
    [txt_BezeichnungE1] TEXT(20),
    [txt_BezeichnungE2] TEXT(20),
    [txt_EText1] TEXT(20),
    [txt_EText2] TEXT(20),
    CONSTRAINT [PK_VersRisiko] PRIMARY KEY ([ID])
);
CREATE TABLE [VersRisikoArt] (
    [ID] GUID,
    [jn__jnEingabe1] YESNO,
    [jn__jnEingabe2] YESNO,
    [txt_Bezeichnung] TEXT(150),
    [txt_BezeichnungE1] TEXT(20),
    [txt_BezeichnungE2] TEXT(20),
    [txt_Kategorie] TEXT(20),
    CONSTRAINT [PK_VersRisikoArt] PRIMARY KEY ([ID])
);
CREATE TABLE [Vertrag] (
    [ID] GUID,
    [byt_Dialog] BYTE,
    [byt_DialogSeite] BYTE,
    [byt_KuendigungsfristMon] BYTE,
    [byt_Vertragseigner] BYTE,
    [dat_gekuendigtAm] DATETIME,
    [dat_gekuendigtZum] DATETIME,
    [dat_KuendFruehestens] DATETIME,
    [dat_Verlaengerungsdatum] DATETIME,
    [dat_Vertragsbeginn] DATETIME,
    [dat_Vertragsende] DATETIME,
    [ID__Depotbank] GUID,
    [ID__idKunde] GUID,
    [ID__VermVerb] GUID,
    [ID__Vertragsdetails] GUID,
    [ID__Vertragspartner] GUID,
    [int_VKategorie] SHORT,
    [jn__autoverlaengerung] YESNO,
    [jn__geloescht] YESNO,
    [lon_VArt] LONG,
    [mem_Memo] MEMO,
    [txt_KueMoeglZum] TEXT(255),
    [txt_Vertragsart1] TEXT(255),
    [txt_Vertragsart2] TEXT(255),
    [txt_Vertragsbezeichnung] TEXT(255),
    [txt_Vertragsnummer] TEXT(255),
    CONSTRAINT [PK_Vertrag] PRIMARY KEY ([ID])
);
CREATE TABLE [Vertragspartner] (
    [ID] GUID,
    [dat_ZASTFreibetragdatum] DATETIME,
    [jn__Auslandsbank] YESNO,
    [jn__jnKI] YESNO,
    [jn__jnVersich] YESNO,
    [lon_BLZ] LONG,
    [mem_Memo] MEMO,
    [txt_Anrede] TEXT(255),
    [txt_eMail] TEXT(255),
    [txt_Firma1] TEXT(255),
    [txt_Firma2] TEXT(255),
    [txt_Handy] TEXT(255),
    [txt_Kurzbezeichnung] TEXT(255),
    [txt_Land] TEXT(255),
    [txt_Ort] TEXT(255),
    [txt_PLZ] TEXT(255),
    [txt_Strasse] TEXT(255),
    [txt_Telefax] TEXT(255),
    [txt_Telefon] TEXT(255),
    [txt_Telefon2] TEXT(255),
    [txt_URL] TEXT(255),
    [txt_Zusatz] TEXT(255),
    [wae_ZASTFreibetrag] CURRENCY,
    CONSTRAINT [PK_Vertragspartner] PRIMARY KEY ([ID])
);
CREATE TABLE [VNR] (
    [lon_VNr] LONG,
    [byt_DialogNr] BYTE,
    [lon_SGzuo1] LONG,
    [lon_SGzuo2] LONG,
    [txt_VBezeichnung] TEXT(255)
);
CREATE TABLE [WKurse] (
    [ID] COUNTER,
    [dat_Datum] DATETIME,
    [dbl_Kurs] DOUBLE,
    [int_waehrung] SHORT,
    CONSTRAINT [PK_WKurse] PRIMARY KEY ([ID])
);
CREATE TABLE [WP] (
    [ID] GUID,
    [byt_ArtKursAktu] BYTE,
    [byt_bA1] BYTE,
    [byt_bA2] BYTE,
    [byt_bA3] BYTE,
    [byt_bA4] BYTE,
    [byt_Rating] BYTE,
    [byt_Zinsintervall] BYTE,
    [dat_ErsterZinsTermin] DATETIME,
    [dat_Ertragsdatum] DATETIME,
    [dat_faellig] DATETIME,
    [dat_Kursdatum] DATETIME,
    [dat_ZinslaufAb] DATETIME,
    [dbl_aktKurs] DOUBLE,
    [dbl_Quellensteuersatz] DOUBLE,
    [dbl_waehrungskurs] DOUBLE,
    [dbl_Zinssatz1] DOUBLE,
    [dbl_Zinssatz2] DOUBLE,
    [dbl_Zinssatz3] DOUBLE,
    [dbl_Zinssatz4] DOUBLE,
    [dbl_Zinssatz5] DOUBLE,
    [dbl_Zinssatz6] DOUBLE,
    [dbl_Zinssatz7] DOUBLE,
    [int_iA1] SHORT,
    [int_iA2] SHORT,
    [int_iA3] SHORT,
    [int_iA4] SHORT,
    [jn__JN1] YESNO,
    [jn__jnThesaurierend] YESNO,
    [lon_Boerse] LONG,
    [lon_Branche] LONG,
    [lon_KursProXNW] LONG,
    [lon_Region] LONG,
    [lon_Risiko] LONG,
    [lon_wahrung] LONG,
    [lon_WPArt1] LONG,
    [lon_WPArt2] LONG,
    [mem_Memo] MEMO,
    [mem_Notizen] MEMO,
    [txt_Bezeichnung] TEXT(255),
    [txt_BoersenKZ1] TEXT(255),
    [txt_BoersenKZ2] TEXT(255),
    [txt_ISIN] TEXT(255),
    [txt_KennNr] TEXT(255),
    [txt_KursAktu1] TEXT(255),
    [txt_KursAktu2] TEXT(255),
    [txt_UrlWPInfo] TEXT(255),
    [txt_waehrungskuerzel] TEXT(255),
    [txt_WPArt] TEXT(255),
    [txt_WPKZ1] TEXT(255),
    [txt_WPKZ2] TEXT(255),
    [txt_WPKZ3] TEXT(255),
    [wae_Ertrag] CURRENCY,
    [wae_Rueckkaufswert] CURRENCY,
    [wae_SteuerpflichtigerAnteil] CURRENCY,
    CONSTRAINT [PK_WP] PRIMARY KEY ([ID])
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
CREATE INDEX [idxIDV] ON [Umsaetze] ([id__idKonto]);

-- Daten: database version (row 17) and the settings rows the code reads and updates
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (17, '', 18, 'DB-Version');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (7, 'StopPKurs', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (8, 'StopPProzent', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (9, 'StopPGewinn', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (10, 'StopMKurs', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (11, 'StopMProzent', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [Bemerkung]) VALUES (12, 'StopMGewinn', 'Stop-Grenze');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (19, '', 14, 'Termine');
-- Daten: the report header (Class_Chartlaufzeiten.ReportHeader_EinLesen), as the database update writes it
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (20, 'ELRADOR-Vermögensbilanz  www.elrador.de', 0, 'Rep Fa');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (21, 'Vermögensbilanz', 0, 'Rep Text1');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (22, '', 0, 'Rep Text2');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (23, '', 0, 'Rep Text3');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (27, '', 0, 'Testversion Benutzer');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (28, '', 0, 'Startassistent');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (30, '', 0, 'Internetprüfung ausschalten');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (31, '', 0, 'Anzeige des Wertpapierwertes');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (33, '01.01.2000', 0, 'Daten aktualisiert am');
INSERT INTO [Daten] ([int_lfdNr], [txt_Text], [lon_Zahl], [Bemerkung]) VALUES (34, '', 0, '0=nein, 1=ja HH in ProfEdition');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (51, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (52, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (53, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (54, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (55, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (56, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (57, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (58, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (59, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (60, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (61, 0, 'überreicht durch', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (62, 0, 'Vermögensbilanz', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (63, 0, 'elradorSoftware', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (64, 0, '', 'Prof Fa Einstg Logodatei');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (65, 550, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (66, 1800, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (67, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (68, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (69, 0, '', 'Prof Fa Einstg');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (70, 1600, '', 'Prof Fa Einstg Linie');
INSERT INTO [Daten] ([int_lfdNr], [lon_Zahl], [txt_Text], [Bemerkung]) VALUES (71, -1, '', 'Prof Fa Einstg Logo autosize');

-- the main user (as the 9->10 step creates it, rights as 14->15 sets them for an admin); txt_pw: the start
-- password 'user' as Form_User writes it on a reset (Class_StringSchluessel with Class_Benutzer.GetSparbuch)
INSERT INTO [Benutzer] ([ID], [jn__HerrFrau], [txt_Name], [txt_Vorname], [jn__HauptUser], [jn__Admin], [byt_Rechte], [txt_pw], [jn__geloescht], [jn__jnChef]) VALUES ({guid {5E3C1B0A-2F4D-4C6B-9A8E-7D1F0B2C3A41}}, TRUE, 'admin', 'admin', TRUE, TRUE, 2, '4a+ckO56nS0rIGjiT0qm/MH2EB8c0uioK+GPffCwTP0=', FALSE, FALSE);

-- intern: the row int_lfdNr 1 (as 14->15 creates it)
INSERT INTO [intern] ([ID], [int_lfdNr], [mem_mText]) VALUES ({guid {0F6A2D7E-1B3C-4E5F-8A9B-C0D1E2F3A4B5}}, 1, ' ');

-- customer 1 (the own data of the private edition, Form_Main.PersonalVersKundeLaden) with its person 1
INSERT INTO [Kunden] ([ID], [txt_name], [txt_kategorie], [byt_bkategorie]) VALUES ({guid {764B6536-7FFB-4A3F-B277-56EB80EAFCBB}}, 'Eigene Daten', '', 0);
INSERT INTO [Personen] ([ID], [byt_PersNr], [txt_Vorname], [txt_Name], [ID__idKunden]) VALUES ({guid {2B8E4F61-9C0D-4A7E-B3F2-6D5A1C8E9F07}}, 1, '', '', {guid {764B6536-7FFB-4A3F-B277-56EB80EAFCBB}});

-- Laender: the standard currency (ISONum 0, preselected in the currency lists, e.g. Form_Girokonto)
INSERT INTO [Laender] ([ISONum], [Land], [WHRG], [WK], [KursBrief], [KursGeld]) VALUES (0, 'Euro', 'EUR', TRUE, 1, 1);

-- lists and codes as the upgrade steps write them
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Anlagedauer', 'kurzfristig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Anlagedauer', 'bis 1 Jahr');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Anlagedauer', '1-3 Jahre');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Anlagedauer', '3-6 Jahre');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Anlagedauer', 'ab 6 Jahre');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Anlagezweck', 'Zahlungsverkehr');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Anlagezweck', 'Eiserne Reserve');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Anlagezweck', 'Zwecksparen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Anlagezweck', 'Altersvorsorge');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Anlagezweck', 'Vermögen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 6, 'Anlagezweck', 'Spekulation');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 186, 'ArtAusgabeFondssparen', 'Ansparraten Fondssparen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 187, 'ArtAusgabeFondssparen', 'VL-Leistung auf Fondssparplan');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 181, 'ArtAusgabeLV', 'Beitrag LV');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 182, 'ArtAusgabeLV', 'VL-Leistung des Arbeitgebers auf LV');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 183, 'ArtAusgabeLV', 'Riesterzulage');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'ArtErtragSonst', 'inl. Zinsertrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 11, 'ArtErtragSonst', 'inl. Dividendenertrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 31, 'ArtErtragSonst', 'inl. Fondsertrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 99, 'ArtErtragSonst', 'sonst. Ertrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 209010000, 'Beteiligungen', 'Aktive Beteiligung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 209010100, 'Beteiligungen', '  Einzelunternehmen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 209010200, 'Beteiligungen', '  freiberufliche Tätigkeit');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 209010300, 'Beteiligungen', '  Akt. Beteilg. an Personengesellschaft');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 209010400, 'Beteiligungen', '  Akt. Beteilg. an Kapitalgesellschaft');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 209020000, 'Beteiligungen', 'Passive Beteiligung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (7, 209020100, 'Beteiligungen', '  Immobilien-Leasing-Fonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 209020200, 'Beteiligungen', '  Mobilien-Fonds (auch Leasing)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 209020300, 'Beteiligungen', '  Schiffsbeteiligungen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (10, 209020400, 'Beteiligungen', '  Private Equity/Venture Capital');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (11, 209030000, 'Beteiligungen', 'sonstige Unternehmensbeteiligungen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (12, 209030100, 'Beteiligungen', '  Mitarbeiterbeteiligungen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (13, 209039900, 'Beteiligungen', '  sonstige Direktbeteiligungen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'gesRV_A', 'Pflichtversicherungsbeitrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'gesRV_A', 'Freiwillige Rentenversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 603010100, 'gesRV_E', 'Altersrente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 603010200, 'gesRV_E', 'Erwerbsminderungsrente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 603010300, 'gesRV_E', 'Erziehungsrente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 603010400, 'gesRV_E', 'Witwen-/Witwer-Rente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 603010500, 'gesRV_E', 'Waisenrente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 603010900, 'gesRV_E', 'sonstige Rente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 31, 'SteuerFonds', 'inländische Erträge (ZAST, AbgSt.)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 33, 'SteuerFonds', 'ausl. Erträge, inl. Bank (Quellensteuer u. AbgSt.)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 32, 'SteuerFonds', 'ausl. Erträge, ausl. Bank (nur Quellensteuer)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 203010000, 'vermoegensgegenstaende', 'Uhren, Schmuck, Münzen, Edelmetalle');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 203070000, 'vermoegensgegenstaende', 'Edelmetalle, Münzen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 203060000, 'vermoegensgegenstaende', 'Schmuck, Uhren');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 203020000, 'vermoegensgegenstaende', 'Kunstgegenstände, Gemälde');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 203050000, 'vermoegensgegenstaende', 'Antiquitäten, Teppiche, etc.');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 203030000, 'vermoegensgegenstaende', 'KFZ');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (7, 203040000, 'vermoegensgegenstaende', 'Elektrogeräte, Fotoapparate');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 203990000, 'vermoegensgegenstaende', 'sonstiges');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 105030100, 'WPArtFonds', 'Geldmarktfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 105030200, 'WPArtFonds', 'Rentenfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 105030201, 'WPArtFonds', 'Rentenfonds steueropt.');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 105030300, 'WPArtFonds', 'Aktienfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 105030400, 'WPArtFonds', 'Indexfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 105030401, 'WPArtFonds', 'Indexfonds (ETF)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (7, 105030500, 'WPArtFonds', 'offene Immobilienfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 105030501, 'WPArtFonds', 'Reits (Immofonds)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 105030600, 'WPArtFonds', 'gemischte Fonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (10, 105030601, 'WPArtFonds', 'AS-Fonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (11, 105030700, 'WPArtFonds', 'Dachfonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (12, 105030800, 'WPArtFonds', 'Hedge Fonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (13, 105039900, 'WPArtFonds', 'sonstige Fonds');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (0, 0, 'Zahlungsart', ' ');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (8, 8, 11000, '', 'vermoegen', 'Beteiligungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150020, 21500, 603010100, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - Altersrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150021, 21500, 603010200, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - Erwerbsminderungsrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150022, 21500, 603010300, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - Erziehungsrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150023, 21500, 603010400, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - Witwen-/Witwer-Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150024, 21500, 603010500, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - Waisenrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 150025, 21500, 603010900, '', 'sonstige Einkommen', 'gesetzl. Rentenversichg - sonstige Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 202006, 22020, 604160000, '', 'Kommunikation', 'Handy-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 203001, 22030, 601070000, '', 'Auto KFZ', 'KFZ-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 203007, 22030, 605020000, '', 'Auto KFZ', 'KFZ-Teilkaskoversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 203008, 22030, 605030000, '', 'Auto KFZ', 'KFZ-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 15, 203015, 22030, 605040000, '', 'Auto KFZ', 'KFZ-Anhängerversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 16, 203016, 22030, 605050000, '', 'Auto KFZ', 'Auslandsschadenschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 17, 203017, 22030, 605060000, '', 'Auto KFZ', 'Fahrerunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 18, 203018, 22030, 605070000, '', 'Auto KFZ', 'Insassenunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 19, 203019, 22030, 605080000, '', 'Auto KFZ', 'KFZ-Schutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 204020, 22040, 601080000, '', 'Wohnen', 'Haus- und Grundbesitzerhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 204021, 22040, 604030000, '', 'Wohnen', 'Gebäudeversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 22, 204022, 22040, 604040000, '', 'Wohnen', 'Fahrradversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 23, 204023, 22040, 604050000, '', 'Wohnen', 'Glasbruchversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 26, 204026, 22040, 604090000, '', 'Wohnen', 'Elementarschadenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 29, 204029, 22040, 604120000, '', 'Wohnen', 'Versicherung gegen häusliche Notfälle');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 30, 204030, 22040, 604130000, '', 'Wohnen', 'Wohnungsschutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 31, 204031, 22040, 606040000, '', 'Wohnen', 'Wohnungs- u. Grundstücks-Rechtschutz');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 32, 204032, 22040, 604160000, '', 'Wohnen', 'Handy-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 33, 204033, 22040, 604170000, '', 'Wohnen', 'Laptop-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 205020, 22050, 607010000, '', 'Freizeit Hobby Urlaub', 'Auslandsreisekrankenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 205021, 22050, 607020000, '', 'Freizeit Hobby Urlaub', 'Reisegepäckversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 22, 205022, 22050, 607030000, '', 'Freizeit Hobby Urlaub', 'Reiserücktrittskostenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 23, 205023, 22050, 607040000, '', 'Freizeit Hobby Urlaub', 'Reise-/Urlaubs-Schutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 24, 205024, 22050, 607050000, '', 'Freizeit Hobby Urlaub', 'Mallorca-Police');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 206003, 22060, 606030000, '', 'Beruf Gewerbe', 'Berufsrechtsschutzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 206004, 22060, 601130000, '', 'Beruf Gewerbe', 'Berufshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 206020, 22060, 601110000, '', 'Beruf Gewerbe', 'Betriebshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 206021, 22060, 601090000, '', 'Beruf Gewerbe', 'Diensthaftpflichtversicherung (Ang. Öff. Dienst)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 22, 206022, 22060, 601120000, '', 'Beruf Gewerbe', 'Produkthaftpflichtzusatzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 23, 206023, 22060, 601140000, '', 'Beruf Gewerbe', 'Vermögensschadenhaftpflichtversicherung (gewerblich)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 24, 206024, 22060, 601100000, '', 'Beruf Gewerbe', 'Vermögensschadenhaftpflichtversicherung (Beamte)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 25, 206025, 22060, 606060000, '', 'Beruf Gewerbe', 'Firmenrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 26, 206026, 22060, 608010000, '', 'Beruf Gewerbe', 'Betriebsinventarversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 27, 206027, 22060, 608020000, '', 'Beruf Gewerbe', 'Betriebsunterbrechungsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 28, 206028, 22060, 608030000, '', 'Beruf Gewerbe', 'Elektronikversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 29, 206029, 22060, 608040000, '', 'Beruf Gewerbe', 'IT-/EDV-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 30, 206030, 22060, 608050000, '', 'Beruf Gewerbe', 'Maschinenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 31, 206031, 22060, 608060000, '', 'Beruf Gewerbe', 'Transportversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 208007, 22080, 602070000, '', 'Gesundheit', 'Pflegepflichtversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 208008, 22080, 602070100, '', 'Gesundheit', 'Pflegezusatzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 208009, 22080, 602080000, '', 'Gesundheit', 'Brillenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 209009, 22090, 603040100, '', 'Vorsorge, Sicherheit', 'Restkreditversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 209010, 22090, 603040200, '', 'Vorsorge, Sicherheit', 'Sterbegeldversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 209020, 22090, 603070000, '', 'Vorsorge, Sicherheit', 'Dread-Disease-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 209021, 22090, 603080000, '', 'Vorsorge, Sicherheit', 'Erwerbsunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 22, 209022, 22090, 603090000, '', 'Vorsorge, Sicherheit', 'Grundfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 23, 209023, 22090, 603100000, '', 'Vorsorge, Sicherheit', 'Kindervalidätsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 24, 209024, 22090, 603110000, '', 'Vorsorge, Sicherheit', 'Kinderunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 25, 209025, 22090, 603120000, '', 'Vorsorge, Sicherheit', 'Senioren-Unfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 26, 209026, 22090, 603130000, '', 'Vorsorge, Sicherheit', 'Schulunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 211020, 22110, 604090000, '', 'Aufwand vermietete Immobilie', 'Elementarschadenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 213002, 22130, 603020000, '', 'Versicherungen', 'Arbeitslosenversicherung gesetzliche');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 213004, 22130, 605050000, '', 'Versicherungen', 'KFZ-Auslandsschadenschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 213005, 22130, 601060000, '', 'Versicherungen', 'Surfbretthaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 213006, 22130, 606030000, '', 'Versicherungen', 'Berufsrechtsschutzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 8, 213008, 22130, 104030000, '', 'Versicherungen', 'Rentenversicherung betriebliche ');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 213009, 22130, 608010000, '', 'Versicherungen', 'Betriebsinventarversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 213010, 22130, 608020000, '', 'Versicherungen', 'Betriebsunterbrechungsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 11, 213011, 22130, 601040000, '', 'Versicherungen', 'Bootversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 15, 213015, 22130, 603070000, '', 'Versicherungen', 'Dread-Disease-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 16, 213016, 22130, 608030000, '', 'Versicherungen', 'Elektronikversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 17, 213017, 22130, 604090000, '', 'Versicherungen', 'Elementarschadenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 18, 213018, 22130, 603080000, '', 'Versicherungen', 'Erwerbsunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 19, 213019, 22130, 604040000, '', 'Versicherungen', 'Fahrradversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 213021, 22130, 603060000, '', 'Versicherungen', 'Arbeitslosenversicherung freiwillige ');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 22, 213022, 22130, 604030000, '', 'Versicherungen', 'Gebäudeversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 24, 213024, 22130, 604050000, '', 'Versicherungen', 'Glasbruchversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 25, 213025, 22130, 603090000, '', 'Versicherungen', 'Grundfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 27, 213027, 22130, 604160000, '', 'Versicherungen', 'Handy-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 28, 213028, 22130, 601080000, '', 'Versicherungen', 'Haus- und Grundbesitzerhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 31, 213031, 22130, 608040000, '', 'Versicherungen', 'IT-/EDV-Versicherung, Elektronikversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 32, 213032, 22130, 601050000, '', 'Versicherungen', 'Jagdhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 33, 213033, 22130, 104010000, '', 'Versicherungen', 'Kapitallebensversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 34, 213034, 22130, 605040000, '', 'Versicherungen', 'KFZ-Anhängerversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 35, 213035, 22130, 605060000, '', 'Versicherungen', 'KFZ-Fahrerunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 36, 213036, 22130, 601070000, '', 'Versicherungen', 'KFZ-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 37, 213037, 22130, 605070000, '', 'Versicherungen', 'KFZ-Insassenunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 38, 213038, 22130, 605080000, '', 'Versicherungen', 'KFZ-Schutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 39, 213039, 22130, 605020000, '', 'Versicherungen', 'KFZ-Teilkaskoversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 41, 213041, 22130, 605030000, '', 'Versicherungen', 'KFZ-Vollkaskoversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 42, 213042, 22130, 603100000, '', 'Versicherungen', 'Kinderinvalitätsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 43, 213043, 22130, 603110000, '', 'Versicherungen', 'Kinderunfallversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 44, 213044, 22130, 602050000, '', 'Versicherungen', 'Krankenhaustagegeldversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 45, 213045, 22130, 602040000, '', 'Versicherungen', 'Krankentagegeldversicherung priv.');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 46, 213046, 22130, 602010000, '', 'Versicherungen', 'Krankenversicherung gesetzl. (GKV)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 48, 213048, 22130, 602030000, '', 'Versicherungen', 'Krankenzusatzversicherung private');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 49, 213049, 22130, 604170000, '', 'Versicherungen', 'Laptop-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 50, 213050, 22130, 104000000, '', 'Versicherungen', 'Lebens-/Rentenversicherung private');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 51, 213051, 22130, 607050000, '', 'Versicherungen', 'Mallorca-Police');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 52, 213052, 22130, 608050000, '', 'Versicherungen', 'Maschinenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 53, 213053, 22130, 601030000, '', 'Versicherungen', 'Öltank-/Gewässerschaden-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 54, 213054, 22130, 602060000, '', 'Versicherungen', 'Pflegeversicherung gesetzl.');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 57, 213057, 22130, 606050000, '', 'Versicherungen', 'Rechtsschutzversicherung privat für Selbständige');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 56, 213056, 22130, 606060000, '', 'Versicherungen', 'Firmenrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 58, 213058, 22130, 607020000, '', 'Versicherungen', 'Reisegepäckversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 59, 213059, 22130, 607030000, '', 'Versicherungen', 'Reiserücktrittversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 60, 213060, 22130, 603010000, '', 'Versicherungen', 'Rentenversicherung Bund');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 61, 213061, 22130, 104020000, '', 'Versicherungen', 'Rentenversicherung private');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 62, 213062, 22130, 603040100, '', 'Versicherungen', 'Restkreditversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 64, 213064, 22130, 603130000, '', 'Versicherungen', 'Schulunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 65, 213065, 22130, 607040000, '', 'Versicherungen', 'Schutzbriefe Urlaub,Reise, Ausland');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 66, 213066, 22130, 603120000, '', 'Versicherungen', 'Seniorenunfallversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 68, 213068, 22130, 603040200, '', 'Versicherungen', 'Sterbegeldversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 70, 213070, 22130, 601020000, '', 'Versicherungen', 'Tierhalterhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 71, 213071, 22130, 608060000, '', 'Versicherungen', 'Transportversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 73, 213073, 22130, 606010000, '', 'Versicherungen', 'Verkehrsrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 74, 213074, 22130, 601100000, '', 'Versicherungen', 'Vermögensschadenhaftpflichtversicherung (Beamte)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 75, 213075, 22130, 601120000, '', 'Versicherungen', 'Produkthaftpflichtzusatzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 76, 213076, 22130, 604140000, '', 'Versicherungen', 'Versicherung gegen häusliche Notfälle');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 77, 213077, 22130, 606040000, '', 'Versicherungen', 'Wohnungs- u. Grundstücksrechtschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 78, 213078, 22130, 604150000, '', 'Versicherungen', 'Wohnungsschutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 79, 213079, 22130, 602070100, '', 'Versicherungen', 'Pflegezusatzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 80, 213080, 22130, 606080000, '', 'Versicherungen', 'Rechtsschutzversicherung in Ehesachen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 81, 213081, 22130, 606070000, '', 'Versicherungen', 'Rechtsschutzversicherung in Unterhaltssachen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9991, 213099, 22130, 601110000, '', 'Versicherungen', 'Betriebshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9992, 213099, 22130, 601130000, '', 'Versicherungen', 'Berufshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9993, 213099, 22130, 601140000, '', 'Versicherungen', 'Vermögensschadenhaftpflichtversicherung gewerblich');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215001, 22150, 0, '', 'versichg', 'Haftpflicht');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215002, 22150, 0, '', 'versichg', 'Kranken- u. Pflege');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215003, 22150, 0, '', 'versichg', 'Vorsorge (AL, BU, Unfall, RLV ..)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215004, 22150, 0, '', 'versichg', 'Haus, Wohnung, Inventar');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215005, 22150, 0, '', 'versichg', 'KFZ');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215006, 22150, 0, '', 'versichg', 'Rechtsschutz');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215007, 22150, 0, '', 'versichg', 'Urlaub, Reise');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215008, 22150, 0, '', 'versichg', 'Gewerbe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215009, 22150, 0, '', 'versichg', 'sonstige');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215101, 22151, 601010000, '', 'Haftpflicht', 'Haftpflichtversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215115, 22151, 602010000, '', 'Kranken- u. Pflege', 'Krankenversicherung gesetzl. (GKV)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215124, 22151, 603010000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Rentenversicherung Bund');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215145, 22151, 601080000, '', 'Haus, Wohnung, Inventar', 'Haus-und Grundbesitzerhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215159, 22151, 601070000, '', 'KFZ', 'KFZ-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215169, 22151, 606010000, '', 'Rechtsschutz', 'Verkehrsrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215177, 22151, 607010000, '', 'Urlaub, Reise', 'Auslandsreisekrankenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215182, 22151, 601110000, '', 'Gewerbe', 'Betriebshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 1, 215191, 22151, 699990000, '', 'Sonstige', 'sonstige Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215102, 22151, 601020000, '', 'Haftpflicht', 'Tierhalterhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215116, 22151, 602020000, '', 'Kranken- u. Pflege', 'Krankenvollversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215125, 22151, 603010100, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Altersrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215146, 22151, 604020000, '', 'Haus, Wohnung, Inventar', 'Hausratversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215160, 22151, 605020000, '', 'KFZ', 'KFZ-Teilkaskoversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215170, 22151, 606020000, '', 'Rechtsschutz', 'Rechtsschutzversicherung privat (unselbst.)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215178, 22151, 607020000, '', 'Urlaub, Reise', 'Reisegepäckversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 2, 215183, 22151, 601120000, '', 'Gewerbe', 'Produkthaftpflichtzusatzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215103, 22151, 601030000, '', 'Haftpflicht', 'Öltank-/Gewässerschaden-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215117, 22151, 602030000, '', 'Kranken- u. Pflege', 'Krankenzusatzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215126, 22151, 603010200, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Erwerbsminderungsrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215147, 22151, 604030000, '', 'Haus, Wohnung, Inventar', 'Gebäudeversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215161, 22151, 605030000, '', 'KFZ', 'KFZ-Vollkaskoversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215171, 22151, 606030000, '', 'Rechtsschutz', 'Berufsrechtsschutzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215179, 22151, 607030000, '', 'Urlaub, Reise', 'Reiserücktrittversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 3, 215184, 22151, 608010000, '', 'Gewerbe', 'Betriebsinventarversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215104, 22151, 601040000, '', 'Haftpflicht', 'Bootversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215118, 22151, 602040000, '', 'Kranken- u. Pflege', 'Krankentagegeldversicherung priv.');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215127, 22151, 603010300, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Erziehungsrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215148, 22151, 604040000, '', 'Haus, Wohnung, Inventar', 'Fahrradversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215162, 22151, 605040000, '', 'KFZ', 'KFZ-Anhängerversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215172, 22151, 606040000, '', 'Rechtsschutz', 'Wohnungs- u. Grundstücksrechtschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215180, 22151, 607040000, '', 'Urlaub, Reise', 'Schutzbriefe Urlaub,Reise, Ausland');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 4, 215185, 22151, 608020000, '', 'Gewerbe', 'Betriebsunterbrechungsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215105, 22151, 601050000, '', 'Haftpflicht', 'Jagdhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215119, 22151, 602050000, '', 'Kranken- u. Pflege', 'Krankenhaustagegeldversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215128, 22151, 603010400, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Witwen-/Witwer-Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215149, 22151, 604050000, '', 'Haus, Wohnung, Inventar', 'Glasbruchversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215163, 22151, 605050000, '', 'KFZ', 'KFZ-Auslandsschadenschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215173, 22151, 606050000, '', 'Rechtsschutz', 'Rechtsschutzversicherung privat für Selbständige');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215181, 22151, 607050000, '', 'Urlaub, Reise', 'Mallorca-Police');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 5, 215186, 22151, 608030000, '', 'Gewerbe', 'Elektronikversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215106, 22151, 601060000, '', 'Haftpflicht', 'Surfbrett-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215120, 22151, 602060000, '', 'Kranken- u. Pflege', 'Pflegeversicherung gesetzl.');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215129, 22151, 603010500, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Waisenrente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215150, 22151, 604060000, '', 'Haus, Wohnung, Inventar', 'Aquarium-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215164, 22151, 605060000, '', 'KFZ', 'KFZ-Fahrerunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215174, 22151, 606060000, '', 'Rechtsschutz', 'Firmenrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 215187, 22151, 608040000, '', 'Gewerbe', 'IT-/EDV-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215107, 22151, 601070000, '', 'Haftpflicht', 'KFZ-Haftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215121, 22151, 602070000, '', 'Kranken- u. Pflege', 'Pflegepflichtversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215130, 22151, 603010900, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - sonstige Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215151, 22151, 604070000, '', 'Haus, Wohnung, Inventar', 'Terrarienversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215165, 22151, 605070000, '', 'KFZ', 'KFZ-Insassenunfallversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215175, 22151, 606070000, '', 'Rechtsschutz', 'Rechtsschutz in Unterhaltssachen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 7, 215188, 22151, 608050000, '', 'Gewerbe', 'Maschinenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215108, 22151, 601080000, '', 'Haftpflicht', 'Haus- und Grundbesitzerhaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215122, 22151, 602070100, '', 'Kranken- u. Pflege', 'Pflegezusatzversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215131, 22151, 603020000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Arbeitslosenversicherung gesetzliche');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215152, 22151, 604080000, '', 'Haus, Wohnung, Inventar', 'Ceranfeld-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215166, 22151, 605080000, '', 'KFZ', 'KFZ-Schutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215176, 22151, 606080000, '', 'Rechtsschutz', 'Rechtsschutz in Ehesachen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 8, 215189, 22151, 608060000, '', 'Gewerbe', 'Transportversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215109, 22151, 601090000, '', 'Haftpflicht', 'Diensthaftpflichtversicherung (Ang. Öff. Dienst)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215123, 22151, 602080000, '', 'Kranken- u. Pflege', 'Brillenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215132, 22151, 603030000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Berufsunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215153, 22151, 604090000, '', 'Haus, Wohnung, Inventar', 'Elementarschadenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215167, 22151, 606010000, '', 'KFZ', 'Verkehrsrechtsschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 9, 215190, 22151, 601140000, '', 'Gewerbe', 'Vermögensschadenhaftpflichtversicherung gewerblich');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 215110, 22151, 601100000, '', 'Haftpflicht', 'Vermögensschadenhaftpflichtversicherung (Beamte)');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 215133, 22151, 603040000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Risikolebensversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 215154, 22151, 604140000, '', 'Haus, Wohnung, Inventar', 'Versicherung gegen häusliche Notfälle');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 10, 215168, 22151, 607050000, '', 'KFZ', 'Mallorca-Police');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 11, 215111, 22151, 601110000, '', 'Haftpflicht', 'Betriebshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 11, 215134, 22151, 603040100, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Restkreditversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 11, 215155, 22151, 604150000, '', 'Haus, Wohnung, Inventar', 'Wohnungsschutzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 12, 215112, 22151, 601120000, '', 'Haftpflicht', 'Produkthaftpflichtzusatzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 12, 215135, 22151, 603040200, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Sterbegeldversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 12, 215156, 22151, 604160000, '', 'Haus, Wohnung, Inventar', 'Handy-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 13, 215113, 22151, 601130000, '', 'Haftpflicht', 'Berufshaftpflichtversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 13, 215136, 22151, 603050000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Unfallversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 13, 215157, 22151, 604170000, '', 'Haus, Wohnung, Inventar', 'Laptop-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 14, 215114, 22151, 601140000, '', 'Haftpflicht', 'Vermögensschadenhaftpflichtversicherung gewerblich');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 14, 215137, 22151, 603060000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'freiwillige Arbeitslosenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 14, 215158, 22151, 606040000, '', 'Haus, Wohnung, Inventar', 'Wohnungs- u. Grundstücksrechtschutzversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 15, 215138, 22151, 603070000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Dread-Disease-Versicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 16, 215139, 22151, 603080000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Erwerbsunfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 17, 215140, 22151, 603090000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Grundfähigkeitsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 18, 215141, 22151, 603100000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Kinderinvalitätsversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 19, 215142, 22151, 603110000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Kinderunfallversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 20, 215143, 22151, 603120000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Seniorenunfallversicherung privat');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 215144, 22151, 603130000, '', 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Schulunfähigkeitsversicherung');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Aktion', 'Aufgabe intern');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Aktion', 'Beratungsgespräch');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Aktion', 'Honorarabrechnung');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Aktion', 'Rücksprache mit Kunden');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'Termin autom.');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'Termin manuell');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'regelm. Betreuung');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'regelm. Abrechnung');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'Geburtstag');
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Termin Ereignis', 'Notiz');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030100, 1102, 10200, 'Geldmarktfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030200, 1102, 10200, 'Rentenfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030201, 1102, 10200, 'Rentenfonds steueropt.');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030300, 2201, 10400, 'Aktienfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030400, 0, 10600, 'Indexfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030401, 0, 10600, 'Indexfonds (ETF)');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030500, 2202, 20500, 'offene Immobilienfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030501, 2202, 20500, 'Reits (Immofonds)');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030600, 0, 10600, 'gemischte Fonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030601, 0, 10600, 'AS-Fonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030700, 0, 10600, 'Dachfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105030800, 0, 10600, 'Hedgefonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105039900, 0, 10600, 'sonstige Fonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040100, 1102, 10100, 'Fondsssparen mit Geldmarktfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040200, 1102, 10200, 'Fondsssparen mit Rentenfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040201, 1102, 10200, 'Fondsssparen mit Rentenfonds steueropt.');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040300, 1102, 10400, 'Fondsssparen mit Aktienfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040400, 0, 10600, 'Fondsssparen mit Indexfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040401, 2202, 10600, 'Fondsssparen mit Indexfonds (ETF)');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040500, 2202, 20500, 'Fondsssparen mit offene Immobilienfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040501, 2202, 20500, 'Fondsssparen mit Reits (Immofonds)');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040600, 0, 10600, 'Fondsssparen mit gemischte Fonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040601, 0, 10600, 'Fondsssparen mit AS-Fonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040700, 0, 10600, 'Fondsssparen mit Dachfonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105040800, 0, 10600, 'Fondsssparen mit Hedgefonds');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (105049900, 0, 10600, 'Fondsssparen mit sonstigen Fonds');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (203060000, 23, 2409, 40400, 'Schmuck, Uhren');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (203070000, 23, 2401, 10500, 'Edelmetalle, Münzen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209010000, 17, 2209, 30100, 'Aktive Beteiligung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209010100, 17, 2209, 30100, 'Einzelunternehmen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209010200, 17, 2209, 30100, 'freiberufliche Tätigkeit');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209010300, 17, 2209, 30100, 'Akt. Beteilg. an Personengesellschaft');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209010400, 17, 2209, 30100, 'Akt. Beteilg. an Kapitalgesellschaft');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209020000, 17, 2209, 30200, 'Passive Beteiligung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209020100, 17, 2202, 30200, 'Immobilien-Leasing-Fonds');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209020200, 17, 2203, 30200, 'Mobilien-Fonds (auch Leasing)');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209020300, 17, 2203, 30200, 'Schiffsbeteiligungen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209020400, 17, 2204, 30200, 'Private Equity/Venture Capital');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209030000, 17, 2209, 30300, 'sonstige Unternehmensbeteiligungen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209030100, 17, 2209, 30300, 'Mitarbeiterbeteiligungen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (209039900, 17, 2209, 30300, 'sonstige Direktbeteiligungen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601060000, 23, 1, 1, 'Surfbrett-Haftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601070000, 23, 1, 1, 'KFZ-Haftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601080000, 23, 1, 1, 'Haus- und Grundbesitzerhaftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601090000, 23, 1, 1, 'Diensthaftpflichtversicherung (öff. Dienst)');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601100000, 23, 1, 1, 'Vermögensschadenhaftpflichtversicherung (Beamte)');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601110000, 23, 1, 1, 'Betriebshaftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601120000, 23, 1, 1, 'Produkthaftpflichtzusatzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601130000, 23, 1, 1, 'Berufshaftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (601140000, 23, 1, 1, 'Vermögensschadenhaftplichtversicherung gewerblich');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (602070100, 23, 1, 1, 'Pflegezusatzversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (602080000, 23, 1, 1, 'Brillenversicherung');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010100, 1, 1, 'Gesetzl. Rentenversicherung - Altersrente');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010200, 1, 1, 'Gesetzl. Rentenvers. - Erwerbsminderungsrente');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010300, 1, 1, 'Gesetzl. Rentenversicherung - Erziehungsrente');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010400, 1, 1, 'Gesetzl. Rentenversicherung - Witwen-/Witwer-Rente');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010500, 1, 1, 'Gesetzl. Rentenversicherung - Waisenrente');
INSERT INTO [VNR] ([lon_VNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603010900, 1, 1, 'Gesetzl. Rentenversicherung - sonstige Rente');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603040100, 23, 1, 1, 'Restkreditversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603040200, 23, 1, 1, 'Sterbegeldversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603050100, 23, 1, 1, 'Unfalltodesfallzusatzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603070000, 23, 1, 1, 'Dread-Disease-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603080000, 23, 1, 1, 'Erwerbsunfähigkeitsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603090000, 23, 1, 1, 'Grundfähigkeitsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603100000, 23, 1, 1, 'Kinderinvalitätsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603110000, 23, 1, 1, 'Kinderunfallversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603120000, 23, 1, 1, 'Seniorenunfallversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (603130000, 23, 1, 1, 'Schulunfähigkeitsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604060000, 23, 1, 1, 'Aquarium-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604070000, 23, 1, 1, 'Terrarienversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604080000, 23, 1, 1, 'Ceranfeld-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604090000, 23, 1, 1, 'Elementarschadenversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604140000, 23, 1, 1, 'Versicherung gegen häusliche Notfälle');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604150000, 23, 1, 1, 'Wohnungsschutzbrief');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604160000, 23, 1, 1, 'Handy-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (604170000, 23, 1, 1, 'Laptop-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (605040000, 23, 1, 1, 'KFZ-Anhängerversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (605050000, 23, 1, 1, 'KFZ-Auslandsschadenschutzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (605060000, 23, 1, 1, 'KFZ-Fahrerunfallversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (605070000, 23, 1, 1, 'KFZ-Insassenunfallversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (605080000, 23, 1, 1, 'KFZ-Schutzbrief');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606030000, 23, 1, 1, 'Berufsrechtsschutzversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606040000, 23, 1, 1, 'Wohnungs- u. Grundstücksrechtschutzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606050000, 23, 1, 1, 'Rechtsschutzversicherung privat für Selbständige');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606060000, 23, 1, 1, 'Firmenrechtsschutzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606070000, 23, 1, 1, 'Rechtsschutzversicherung in Unterhaltssachen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (606080000, 23, 1, 1, 'Rechtsschutzversicherung in Ehesachen');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (607050000, 23, 1, 1, 'Mallorca-Police');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608010000, 23, 1, 1, 'Betriebsinventarversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608020000, 23, 1, 1, 'Betriebsunterbrechungsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608030000, 23, 1, 1, 'Elektronikversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608040000, 23, 1, 1, 'IT-/EDV-Versicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608050000, 23, 1, 1, 'Maschinenversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [lon_SGzuo1], [lon_SGzuo2], [txt_VBezeichnung]) VALUES (608060000, 23, 1, 1, 'Transportversicherung');
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (1, '- Welt', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (39, '- Südeuropa', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (145, '- Westasien, Naher Osten', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (151, '- Osteuropa', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (154, '- Nordeuropa', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (155, '- Westeuropa', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (199, '- Am wenigsten entw. Länder', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (432, '- Entwicklungsländer', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (1101, '~ Schwellenländer', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (1102, '~ Emerging Markets', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [Regionen]) VALUES (1103, '~ BRIC', TRUE);

-- the base lists the forms fill their choices from (no upgrade step writes them: they came with the template).
-- ListenKategorie: the categories Form_Wahl offers per area (txt_Kategorie 'vermoegen', 'verbindlichkeiten',
-- 'Einnahmen', 'Ausgaben'; lon_IdentNr = VermVerb.byt_bKategorie resp. EinAus.byt_bKat) and below each category
-- its types (txt_Kategorie = the category's text; lon_IdentNr = lon_VNr = VermVerb.lon_Art) with the number of
-- their dialog (byt_Dialog, M_Prog.Dialogaufruf). A category without types carries the dialog itself.
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (3, 1, 1, 11000, '', 'vermoegen', 'Bargeld');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (2, 2, 11000, '', 'vermoegen', 'Bankguthaben');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (8, 3, 3, 11000, '', 'vermoegen', 'Bausparvertrag');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (4, 4, 11000, '', 'vermoegen', 'Lebens- und Rentenversicherungen');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (5, 5, 11000, '', 'vermoegen', 'Wertpapiere');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 6, 11000, '', 'vermoegen', 'Vermögensgegenstände');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (7, 7, 11000, '', 'vermoegen', 'Haus- und Grundbesitz');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (10, 9, 9, 11000, '', 'vermoegen', 'sonstige Vermögenswerte');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (2, 1, 102010100, 11100, 102010100, '', 'Bankguthaben', 'Girokonto');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (2, 2, 102010200, 11100, 102010200, '', 'Bankguthaben', 'Tagesgeld');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (2, 3, 102010300, 11100, 102010300, '', 'Bankguthaben', 'Kreditkartenkonto');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (7, 4, 102020100, 11100, 102020100, '', 'Bankguthaben', 'Festgeld');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (16, 5, 102020301, 11100, 102020301, 'normales Sparkonto', 'Bankguthaben', 'Sparkonto');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (19, 6, 102020401, 11100, 102020401, '', 'Bankguthaben', 'Sparbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (24, 7, 102020402, 11100, 102020402, '', 'Bankguthaben', 'Sparen mit Sonderverbindung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 1, 104010000, 11400, 104010000, '', 'Lebens- und Rentenversicherungen', 'Kapitallebensversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (20, 2, 104020000, 11400, 104020000, '', 'Lebens- und Rentenversicherungen', 'Rentenversicherung');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (9, 1, 702010001, 11500, 702010001, '', 'Wertpapiere', 'Depot');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (14, 2, 105020000, 11500, 105020000, '', 'Wertpapiere', 'Aktien');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (13, 3, 105010000, 11500, 105010000, '', 'Wertpapiere', 'Anleihen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (11, 4, 105010500, 11500, 105010500, '', 'Wertpapiere', 'Bundesschatzbrief');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (12, 5, 105010600, 11500, 105010600, '', 'Wertpapiere', 'Finanzierungsschatz');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (18, 16, 105030000, 11500, 105030000, 'Beachten Sie, dass Sie zur Anlage von Fonds ein Depot benötigen. Ggf. zuvor ein Depot anlegen', 'Wertpapiere', 'Fonds');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (15, 17, 105040000, 11500, 105040000, '', 'Wertpapiere', 'Fonds-Ansparen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (5, 1, 203010000, 11600, 203010000, '', 'Vermögensgegenstände', 'Uhren, Schmuck, Münzen, Edelmetalle');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (5, 2, 203020000, 11600, 203020000, '', 'Vermögensgegenstände', 'Kunstgegenstände, Gemälde');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (5, 3, 203030000, 11600, 203030000, '', 'Vermögensgegenstände', 'KFZ');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (5, 9, 203990000, 11600, 203990000, '', 'Vermögensgegenstände', 'sonstiges');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (4, 1, 202010000, 11700, 202010000, '', 'Haus- und Grundbesitz', 'Immobilie');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (4, 2, 202020000, 11700, 202020000, '', 'Haus- und Grundbesitz', 'mit Erbbaurecht');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (21, 21, 12000, '', 'verbindlichkeiten', 'Immobiliendarlehen');
INSERT INTO [ListenKategorie] ([byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (22, 22, 12000, '', 'verbindlichkeiten', 'sonstige Kredite und Darlehen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (101, 1, 301010000, 12100, 301010000, '', 'Immobiliendarlehen', 'Annuitätendarlehen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (101, 2, 301020000, 12100, 301020000, '', 'Immobiliendarlehen', 'Festdarlehen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (110, 1, 302010000, 12200, 302010000, '', 'sonstige Kredite und Darlehen', 'Ratenkredit');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (10, 2, 302990000, 12200, 302990000, '', 'sonstige Kredite und Darlehen', 'sonstige Verbindlichkeit');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (22, 1, 1, 21010, '', 'Einnahmen', 'Lohn, Gehalt');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 3, 3, 21030, '', 'Einnahmen', 'Zinsen, Kapitalerträge');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 4, 4, 21040, '', 'Einnahmen', 'staatliche Leistungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 5, 5, 21500, '', 'Einnahmen', 'sonstige Einkommen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 6, 6, 21060, '', 'Einnahmen', 'Versicherung, Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (21, 1, 150010, 21500, 603010000, '', 'sonstige Einkommen', 'gesetzliche Rente');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 9, 150099, 21500, 1099000000, '', 'sonstige Einkommen', 'sonstige Einnahme');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 12, 12, 22020, '', 'Ausgaben', 'Kommunikation');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 13, 13, 22030, '', 'Ausgaben', 'Auto KFZ');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 14, 14, 22140, '', 'Ausgaben', 'Versicherungen, Forderungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 15, 15, 22050, '', 'Ausgaben', 'Freizeit Hobby Urlaub');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 16, 16, 22110, '', 'Ausgaben', 'Aufwand vermietete Immobilie');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 17, 17, 22060, '', 'Ausgaben', 'Beruf Gewerbe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 18, 18, 22080, '', 'Ausgaben', 'Gesundheit');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 19, 19, 22090, '', 'Ausgaben', 'Vorsorge, Sicherheit');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 20, 20, 22040, '', 'Ausgaben', 'Wohnen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 21, 21, 22130, 'EMPFEHLUNG: Erfassen Sie Versicherungen im Bereich VERTRÄGE > Versicherungsverträge', 'Ausgaben', 'Versicherungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 22, 22, 22190, '', 'Ausgaben', 'Steuern, Abgaben');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 23, 23, 22230, '', 'Ausgaben', 'Sonstige Aufwendungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 24, 24, 22240, '', 'Ausgaben', 'Sparen, Vermögensbildung');
-- kinds of the income and expense categories: a free kind (number ending in 99, as 150099) for each
-- category that Form_VEA (dialog 1) or Form_gesetzlAE (dialog 6) shows, and the statutory benefits
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 103099, 21030, 1099000000, '', 'Zinsen, Kapitalerträge', 'sonstige Einnahme');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 106099, 21060, 1099000000, '', 'Versicherung, Rente', 'sonstige Einnahme');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 202099, 22020, 1099000000, '', 'Kommunikation', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 203099, 22030, 1099000000, '', 'Auto KFZ', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 204099, 22040, 1099000000, '', 'Wohnen', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 205099, 22050, 1099000000, '', 'Freizeit Hobby Urlaub', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 206099, 22060, 1099000000, '', 'Beruf Gewerbe', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 208099, 22080, 1099000000, '', 'Gesundheit', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 209099, 22090, 1099000000, '', 'Vorsorge, Sicherheit', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 211099, 22110, 1099000000, '', 'Aufwand vermietete Immobilie', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 214099, 22140, 1099000000, '', 'Versicherungen, Forderungen', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 223099, 22230, 1099000000, '', 'Sonstige Aufwendungen', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 99, 224099, 22240, 1099000000, '', 'Sparen, Vermögensbildung', 'sonstige Ausgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 99, 219099, 22190, 1099000000, '', 'Steuern, Abgaben', 'sonstige Steuer, Abgabe');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 1, 104001, 21040, '', 'staatliche Leistungen', 'Kindergeld');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 2, 104002, 21040, '', 'staatliche Leistungen', 'Unterhalt');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [lon_VNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 99, 104099, 21040, 1099000000, '', 'staatliche Leistungen', 'sonstige Leistung');
-- 'vertrag': the contract categories (Vertrag.int_VKategorie as the dialogs set it)
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (2, 1, 1, 30000, '', 'vertrag', 'Bank- und Sparverträge');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (14, 2, 2, 30000, '', 'vertrag', 'Wertpapiere, Beteiligungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (110, 3, 3, 30000, '', 'vertrag', 'Kredite, Darlehen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (23, 6, 6, 30000, '', 'vertrag', 'Versicherungen');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (9, 7, 7, 30000, '', 'vertrag', 'Depot');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (1, 9, 9, 30000, '', 'vertrag', 'sonstige Verträge');
INSERT INTO [ListenKategorie] ([byt_Dialog], [byt_Nr], [lon_identNr], [lon_KatNr], [txt_Beschreibung], [txt_Kategorie], [txt_Text]) VALUES (6, 10, 10, 30000, '', 'vertrag', 'gesetzliche Einnahmen und Ausgaben');

-- Listen: the choices of the forms' combo boxes (lon_IdentNr is the value the code stores and compares)
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 13, 'Intervall', 'wöchentlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 1, 'Intervall', 'monatlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 2, 'Intervall', 'alle 2 Monate');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 3, 'Intervall', 'vierteljährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 6, 'Intervall', 'halbjährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 12, 'Intervall', 'jährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'IntervallOW', 'monatlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'IntervallOW', 'alle 2 Monate');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'IntervallOW', 'vierteljährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 6, 'IntervallOW', 'halbjährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 12, 'IntervallOW', 'jährlich');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Sicherheit', 'sehr sicher');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Sicherheit', 'sicher');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Sicherheit', 'mittel');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Sicherheit', 'spekulativ');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Sicherheit', 'sehr spekulativ');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Liquiditaet', 'täglich verfügbar');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Liquiditaet', 'kurzfristig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Liquiditaet', 'mittelfristig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Liquiditaet', 'langfristig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 6, 'Liquiditaet', 'kaum veräußerbar');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Zahlungsart', 'Barzahlung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Zahlungsart', 'Überweisung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Zahlungsart', 'Lastschrift');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Zahlungsart', 'Dauerauftrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 6, 'Zahlungsart', 'Kreditkarte');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 8, 'Zahlungsart', 'Gehaltsabzug');
-- Zahlungsart 5 (eZahlungsart.Jahresersatzrate) and 7, a card as 6 (both left out of ZahlungsartoKarten):
-- the household book's dialog lists nine entries and drops the ninth (8, Gehaltsabzug)
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Zahlungsart', 'Jahresersatzrate');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (7, 7, 'Zahlungsart', 'Kartenzahlung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'ZahlungsartoKarten', 'Barzahlung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'ZahlungsartoKarten', 'Überweisung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'ZahlungsartoKarten', 'Lastschrift');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'ZahlungsartoKarten', 'Dauerauftrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 8, 'ZahlungsartoKarten', 'Gehaltsabzug');
-- Sicherheitenart: the kinds of loan collateral that Form_Kreditsicherheit's designer lists
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Sicherheitenart', 'Abtretung still');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Sicherheitenart', 'Abtretung offen');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Sicherheitenart', 'Verpfändung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Sicherheitenart', 'Sicherungsübereignung mit Übergabe');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Sicherheitenart', 'Sicherungsübereignung ohne Übergabe');
-- Sicherheitenart 21-24: a land charge chosen as collateral brings its GB3Eintrag number as its kind
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (21, 21, 'Sicherheitenart', 'Grundschuld (ohne Brief)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (22, 22, 'Sicherheitenart', 'Grundschuld (mit Brief)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (23, 23, 'Sicherheitenart', 'abgetretene(r) Grundschuld(-anteil)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (24, 24, 'Sicherheitenart', 'Hypothek');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 105020100, 'ArtAktien', 'Aktie');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 105020300, 'ArtAktien', 'Vorzugsaktie');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 105020500, 'ArtAktien', 'Immobilienaktie (REIT)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 105010100, 'AnleiheArt2', 'Staatsanleihe');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 105010200, 'AnleiheArt2', 'Unternehmensanleihe');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 105019900, 'AnleiheArt2', 'sonstige Anleihe');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 105010501, 'BuschBr', 'Typ A');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 105010502, 'BuschBr', 'Typ B');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 105010601, 'FinSchatz', '1 Jahr');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 105010602, 'FinSchatz', '2 Jahre');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'LVArt1', 'Kapitallebensversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'LVArt1', 'Rentenversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'LVArt1', 'Leibrentenversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'LVArt1', 'Ausbildungsversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'LVArt1', 'Aussteuerversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 9, 'LVArt1', 'sonstige');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 0, 'LVArt2', 'laufende Beiträge');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 1, 'LVArt2', 'Einmalbeitrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 0, 'LVArt3', 'ohne Förderung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'LVArt3', 'Rürup-Rente');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 4, 'LVArt3', 'Riester');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 5, 'LVArt3', 'betriebliche Rentenversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 6, 'LVArt3', 'Direktversicherung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'ImmoNutzung', 'Selbstnutzung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'ImmoNutzung', 'Vermietung und Verpachtung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'ImmoArt', 'Haus');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'ImmoArt', 'Wohnung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'ImmoArt', 'Grundstück');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Zinsberechnungsart', 'monatlich nachschüssig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 11, 'ArtWPErtragAktie', 'Dividende');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 31, 'ArtWPErtragFonds', 'Ausschüttung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'BVErtragArtZins', 'Guthabenzins');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 176, 'ArtAusgabeBV', 'Sparrate Bausparvertrag');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 177, 'ArtAusgabeBV', 'Wohnungsbauprämie');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 178, 'ArtAusgabeBV', 'Arbeitnehmersparzulage');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Familienstand', 'ledig');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Familienstand', 'verheiratet');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Familienstand', 'getrennt lebend');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Familienstand', 'geschieden');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Familienstand', 'verwitwet');
-- Listen: the marital property regimes of German law; Form_Person requires one for a married or separated person
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Gueterstand', 'Zugewinngemeinschaft');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Gueterstand', 'Gütertrennung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Gueterstand', 'Gütergemeinschaft');
-- Listen: the land register's entries (Grundbuch.byt_Art) with the numbers Class_Sicherheiten.GBEintragArt names: section 2's
-- rights and burdens, section 3's land charges (Form_Grundpfandrecht asks for the original creditor of 23, the assigned one)
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'GB2Eintrag', 'Erbbaurecht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'GB2Eintrag', 'Wegerecht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'GB2Eintrag', 'Wohnrecht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'GB2Eintrag', 'Vorkaufsrecht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'GB2Eintrag', 'Wiederkaufsrecht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 9, 'GB2Eintrag', 'sonstiges Recht');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (21, 21, 'GB3Eintrag', 'Grundschuld (ohne Brief)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (22, 22, 'GB3Eintrag', 'Grundschuld (mit Brief)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (23, 23, 'GB3Eintrag', 'abgetretene(r) Grundschuld(-anteil)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (24, 24, 'GB3Eintrag', 'Hypothek');
-- Listen: a person's occupation status (Form_Person) and a contract partner's salutation (Form_Vertragspartner_Dialog, up to 10 characters)
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Beruf', 'Angestellte(r)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Beruf', 'Arbeiter(in)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Beruf', 'Beamte(r)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Beruf', 'Selbständige(r)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Beruf', 'Freiberufler(in)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (6, 6, 'Beruf', 'Auszubildende(r)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (7, 7, 'Beruf', 'Student(in)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (8, 8, 'Beruf', 'Rentner(in)/Pensionär(in)');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (9, 9, 'Beruf', 'Hausfrau/Hausmann');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (10, 10, 'Beruf', 'ohne Beschäftigung');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (1, 1, 'Anrede', 'Herr');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (2, 2, 'Anrede', 'Frau');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (3, 3, 'Anrede', 'Firma');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (4, 4, 'Anrede', 'Familie');
INSERT INTO [Listen] ([byt_Nr], [lon_IdentNr], [txt_kategorie], [txt_text]) VALUES (5, 5, 'Anrede', 'Eheleute');

-- Liste: the sectors a security is filed under (WP.lon_Branche = lon_lID; the user keeps this list in Form_Listen)
INSERT INTO [Liste] ([int_Zahl], [txt_Kategorie], [txt_Text]) VALUES (0, 'Branche', 'sonstige');

-- Laender: the countries the code names (ISO 3166 numbers; its currencies as the upgrade steps leave them)
INSERT INTO [Laender] ([ISONum], [Land], [WHRG], [WK], [EU], [sort]) VALUES (276, 'Deutschland', 'EUR', FALSE, TRUE, 1);
INSERT INTO [Laender] ([ISONum], [Land], [WHRG], [WK]) VALUES (756, 'Schweiz', 'CHF', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [WHRG], [WK]) VALUES (826, 'Großbritannien u. Nordirland', 'GBP', TRUE);
INSERT INTO [Laender] ([ISONum], [Land], [WHRG], [WK]) VALUES (840, 'USA', 'USD', TRUE);

-- VNR: the insurance types that the ListenKategorie rows above offer (Form_Versicherung and
-- Form_Lebensversicherung look the chosen type up here).
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (104000000, 20, 'Lebens-/Rentenversicherung private');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (104010000, 20, 'Kapitallebensversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (104020000, 20, 'Rentenversicherung private');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (104030000, 20, 'Rentenversicherung betriebliche');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (601010000, 23, 'Haftpflichtversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (601020000, 23, 'Tierhalterhaftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (601030000, 23, 'Öltank-/Gewässerschaden-Haftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (601040000, 23, 'Bootversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (601050000, 23, 'Jagdhaftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602010000, 23, 'Krankenversicherung gesetzl. (GKV)');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602020000, 23, 'Krankenvollversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602030000, 23, 'Krankenzusatzversicherung private');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602040000, 23, 'Krankentagegeldversicherung priv.');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602050000, 23, 'Krankenhaustagegeldversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602060000, 23, 'Pflegeversicherung gesetzl.');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (602070000, 23, 'Pflegepflichtversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603010000, 23, 'Rentenversicherung Bund');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603020000, 23, 'Arbeitslosenversicherung gesetzliche');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603030000, 23, 'Berufsunfähigkeitsversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603040000, 23, 'Risikolebensversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603050000, 23, 'Unfallversicherung privat');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (603060000, 23, 'Arbeitslosenversicherung freiwillige');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604020000, 23, 'Hausratversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604030000, 23, 'Gebäudeversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604040000, 23, 'Fahrradversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604050000, 23, 'Glasbruchversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604120000, 23, 'Versicherung gegen häusliche Notfälle');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (604130000, 23, 'Wohnungsschutzbrief');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (605020000, 23, 'KFZ-Teilkaskoversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (605030000, 23, 'KFZ-Haftpflichtversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (606010000, 23, 'Verkehrsrechtsschutzversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (606020000, 23, 'Rechtsschutzversicherung privat (unselbst.)');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (607010000, 23, 'Auslandsreisekrankenversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (607020000, 23, 'Reisegepäckversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (607030000, 23, 'Reiserücktrittskostenversicherung');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (607040000, 23, 'Reise-/Urlaubs-Schutzbrief');
INSERT INTO [VNR] ([lon_VNr], [byt_DialogNr], [txt_VBezeichnung]) VALUES (699990000, 23, 'sonstige Versicherung');
