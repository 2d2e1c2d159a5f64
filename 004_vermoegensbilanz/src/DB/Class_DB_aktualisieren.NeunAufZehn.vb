Namespace DB
Partial Public Class Class_DB_aktualisieren

    ''' <summary>
    ''' Upgrades the database from schema 9 to 10 in stages that each commit on their own. The first
    ''' transaction creates the tables and columns and rewrites the code lists. ADOX then lets the
    ''' new text columns hold empty strings. A second transaction gives every insurance contract its
    ''' detail and insurance rows, and only after that is the version number raised. The steps after
    ''' the version bump each log their own errors and never stop the method. If either of the first
    ''' two transactions fails, the class flag Fehler is set and the method returns early.
    ''' </summary>
    Private Sub DBAkt_9_10()
        ' The connection must be closed on entry, because opening an OleDbConnection that is
        ' already open throws InvalidOperationException. This call sits outside the Try, so if it
        ' fails the error goes straight to the caller: nothing is rolled back, this method logs
        ' nothing and Fehler stays unset.
        oDB.Conn.Open()
        ' One string carries every SQL statement of the method in turn. Each assignment replaces
        ' the whole text, so a statement takes effect only if it is passed to an execute call
        ' before sSQL is assigned again.
        Dim sSQL As String
        ' Every command in this block has to receive otrans. An OleDb command on a connection with
        ' a pending local transaction must be enlisted in it, or it throws.
        Dim otrans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
        ' Everything from here to the commit runs on one open connection under otrans. Schema
        ' changes, code rewrites, list inserts and data moves become visible together. Later
        ' statements can also rely on columns created earlier in the same block, such as the
        ' Vertrag copy that follows its ALTER TABLE.
        Try

            ' neue Tabellen erstellen
            ' Tabelle Versicherung()        Feldname                Feldart       Größe     
            sSQL = " CREATE TABLE Versicherung ( " & _
                "ID GUID PRIMARY KEY, " & _
                "ID__idVertrag GUID, " & _
                "txt_Deckung VARCHAR (100), " & _
                "lon_Versicherungsart INT, " & _
                "wae_VersSumme1 CURRENCY, " & _
                "wae_VersSumme2 CURRENCY, " & _
                "wae_VersSumme3 CURRENCY, " & _
                "jn__Pauschal bit, " & _
                "jn__VSunbegrenzt BIT, " & _
                "dbl_Dynamik DOUBLE, " & _
                "wae_Leistung MONEY, " & _
                "txt_Leistungsintervall VARCHAR (10), " & _
                "dat_LeistungBis DATETIME, " & _
                "byt_lfdNr TINYINT, " & _
                "txt_Selbstbeteiligung VARCHAR (20), " & _
                "txt_Tarif VARCHAR (50), " & _
                "wae_Beitrag MONEY, " & _
                "jn__BeitragsfreiBeiLeistung BIT, " & _
                "lon_Progression INT, " & _
                "txt_Bemerkung VARCHAR(255) " & _
                " )"
            ' MONEY and CURRENCY are both Jet's currency type. The migration insert below binds
            ' every wae_ column as OleDbType.Currency.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle DetailVersicherung()        Feldname                Feldart       Größe     
            sSQL = " CREATE TABLE DetailVersicherung ( " & _
                "ID GUID PRIMARY KEY , " & _
                "byt_bBeguenstigter TINYINT, " & _
                "txt_Beguenstigter VARCHAR(50), " & _
                "byt_bVersichertePersonen TINYINT, " & _
                "wae_RenteErwMindg MONEY, " & _
                "wae_RenteOhneWE MONEY, " & _
                "wae_RenteMitWE MONEY, " & _
                "dat_RegelAltersGrenze DATETIME " & _
                " )"
            ' DetailVersicherung has no column pointing back to a contract. The link runs the
            ' other way: the second transaction sets Vertrag.ID__Vertragsdetails to the new detail
            ' ID, so a detail row can only be reached from its contract.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle VersRisikoArt()        Feldname                Feldart       Größe     
            sSQL = " CREATE TABLE VersRisikoArt ( " & _
                "ID GUID PRIMARY KEY , " & _
                "txt_Kategorie VARCHAR(20), " & _
                "txt_Bezeichnung VARCHAR(150), " & _
                "jn__jnEingabe1 BIT, " & _
                "jn__jnEingabe2 BIT, " & _
                "txt_BezeichnungE1 VARCHAR(20), " & _
                "txt_BezeichnungE2 VARCHAR(20) " & _
                " )"
            ' No statement in this method inserts rows into VersRisikoArt or VersRisiko. Both
            ' start empty, and the only further work on them here is the zero-length setting on
            ' their text columns in the ADOX step.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle VersRisiko()        Feldname                Feldart       Größe     
            sSQL = " CREATE TABLE VersRisiko ( " & _
                "ID GUID PRIMARY KEY , " & _
                "ID__idVersicherung GUID, " & _
                "ID__idVersRisikoArt GUID, " & _
                "txt_Bezeichnung VARCHAR(150), " & _
                "byt_bJN TINYINT, " & _
                "txt_BezeichnungE1 VARCHAR(20), " & _
                "txt_EText1 VARCHAR(20), " & _
                "txt_BezeichnungE2 VARCHAR(20), " & _
                "txt_EText2 VARCHAR(20) " & _
                " )"
            ' ID__idVersicherung and ID__idVersRisikoArt are plain GUID columns with no REFERENCES
            ' clause. Jet therefore does not check that the referenced Versicherung or
            ' VersRisikoArt row exists, and the code that writes these keys must keep them
            ' consistent.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle Zuordnungen()        Feldname                Feldart       Größe
            sSQL = " CREATE TABLE Zuordnungen ( " &
                "ID GUID PRIMARY KEY, " &
                "byt_Art TINYINT, " &
                "ID__1 GUID, " &
                "lon_1 INT, " &
                "ID__2 GUID, " &
                "lon_2 INT " &
                " )"
            ' Each row links one side (ID__1 or lon_1) to another (ID__2 or lon_2), with the kind
            ' of link held in byt_Art.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle Benutzer()        Feldname                Feldart       Größe     
            sSQL = " CREATE TABLE Benutzer ( " & _
                "ID GUID PRIMARY KEY , " & _
                "jn__HerrFrau BIT, " & _
                "txt_Name VARCHAR(50), " & _
                "txt_Vorname VARCHAR(50), " & _
                "jn__HauptUser BIT, " & _
                "jn__Admin BIT, " & _
                "byt_Rechte TINYINT, " & _
                "txt_pw VARCHAR(255), " & _
                "jn__geloescht BIT " & _
                " )"
            ' Benutzer starts empty. Its only row, the admin user, is inserted near the end of
            ' this method, outside any transaction.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' neue Felder anfügen
            sSQL = "ALTER TABLE Vertrag ADD jn__autoverlaengerung BIT"
            ' Columns added by ALTER TABLE start without a value in existing rows; nothing in this
            ' upgrade fills jn__autoverlaengerung.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Like the other new columns, wae_WertAktuell_WHRG holds Null in every existing
            ' VermVerb row. Unlike lon_Whrg and byt_Anlagedauer, it gets no follow-up update later
            ' in this method.
            sSQL = "ALTER TABLE VermVerb ADD wae_WertAktuell_WHRG MONEY"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' lon_Whrg is set to 0 after the transaction for every row except codes starting 70201
            ' or 105.
            sSQL = "ALTER TABLE VermVerb ADD lon_Whrg INTEGER"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Filled after the transaction by copying byt_Liquiditaet. The 'Anlagedauer' list
            ' entries 1 to 5 are inserted further down in this block.
            sSQL = "ALTER TABLE VermVerb ADD byt_Anlagedauer TINYINT"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' txt_Titel, txt_Zusatz and txt_Fax are given "Allow Zero Length" in the ADOX step.
            sSQL = "ALTER TABLE Personen ADD txt_Titel VARCHAR(20)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "ALTER TABLE Personen ADD txt_Zusatz VARCHAR(50)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "ALTER TABLE Personen ADD txt_Fax VARCHAR(50)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' byt_Pers holds Null in every existing EinAus row after this. No later step of the
            ' upgrade writes it, not even the EinAus conversion for pension contracts.
            sSQL = "ALTER TABLE EinAus ADD byt_Pers TINYINT"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Bestandsdaten verbessern, automatische Zuordnungen erzeugen
            'NEU WP-Art eindeutig machen /140405
            sSQL = "UPDATE WP SET lon_WPArt2=105030100 WHERE lon_WPArt2=105040100"
            ' Each update moves one security kind from the 10504 group to the matching 10503 code,
            ' for example 105040201 to 105030201. No target code is also a source, so the order of
            ' these updates does not matter. Rows that already held the target code are merged
            ' with the moved ones and can no longer be told apart.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030200 WHERE lon_WPArt2=105040200"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Sub-codes are moved separately from their parent, for example 105040201 apart from
            ' 105040200. Each WHERE tests for equality, so every source code needs its own
            ' statement.
            sSQL = "UPDATE WP SET lon_WPArt2=105030201 WHERE lon_WPArt2=105040201"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030300 WHERE lon_WPArt2=105040300"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030400 WHERE lon_WPArt2=105040400"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030401 WHERE lon_WPArt2=105040401"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030500 WHERE lon_WPArt2=105040500"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030501 WHERE lon_WPArt2=105040501"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030600 WHERE lon_WPArt2=105040600"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030601 WHERE lon_WPArt2=105040601"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030700 WHERE lon_WPArt2=105040700"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE WP SET lon_WPArt2=105030800 WHERE lon_WPArt2=105040800"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The last pair moves the catch-all 99 code of the group. It follows the same digit
            ' rule as the others: in 105049900 only the fifth digit changes, from 4 to 3, giving
            ' 105039900.
            sSQL = "UPDATE WP SET lon_WPArt2=105039900 WHERE lon_WPArt2=105049900"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            'NEU Versicherungs-Art eindeutig machen /140410
            sSQL = "UPDATE Vertrag SET lon_VArt=302010000 WHERE lon_VArt=62001"
            ' The old code 62001 is replaced with 302010000 in both Vertrag and VermVerb, so both
            ' tables keep using the same code.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=302010000 WHERE lon_Art=62001"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            'Tabelle VersNr erweitern um neue Versicherungen
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601060000,'Surfbrett-Haftpflichtversicherung',23)"
            ' Every new insurance kind uses dialog number 23, the insurance dialog used throughout
            ' this upgrade. Any failing insert aborts and rolls back the whole first block.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 601070000 is also the target for the Vertrag and VermVerb rows still on 605000000,
            ' which are moved near the end of this block. Because it is inserted here, the moved
            ' rows point to a code that exists once the block commits.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601070000,'KFZ-Haftpflichtversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 601080000 also receives the contracts and the one list entry that used 604010000.
            ' That code is deleted from VNR below, and both moves happen later in this same block.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601080000,'Haus- und Grundbesitzerhaftpflichtversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The new codes in the 601 group run from 601060000 to 601140000 in steps of 10000,
            ' one liability kind each. The same codes reappear in ListenKategorie under several
            ' categories further down.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601090000,'Diensthaftpflichtversicherung (öff. Dienst)',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601100000,'Vermögensschadenhaftpflichtversicherung (Beamte)',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601110000,'Betriebshaftpflichtversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601120000,'Produkthaftpflichtzusatzversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601130000,'Berufshaftpflichtversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (601140000,'Vermögensschadenhaftplichtversicherung gewerblich',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Codes whose last four digits are 0100 or 0200, such as 602070100 and 603040100, add
            ' a sub-kind below the code with the same leading digits, here 602070000 and
            ' 603040000.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (602070100,'Pflegezusatzversicherung privat',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (602080000,'Brillenversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603040100,'Restkreditversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603040200,'Sterbegeldversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603050100,'Unfalltodesfallzusatzversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603070000,'Dread-Disease-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603080000,'Erwerbsunfähigkeitsversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603090000,'Grundfähigkeitsversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603100000,'Kinderinvalitätsversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603110000,'Kinderunfallversicherung privat',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603120000,'Seniorenunfallversicherung privat',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (603130000,'Schulunfähigkeitsversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The 604 group is extended from 604060000 to 604150000 here. 604160000 and 604170000
            ' are added at the end of the VNR inserts, and nothing in this block depends on the
            ' order of VNR inserts.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604060000,'Aquarium-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604070000,'Terrarienversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604080000,'Ceranfeld-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604090000,'Elementarschadenversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604140000,'Versicherung gegen häusliche Notfälle',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604150000,'Wohnungsschutzbrief',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The 605 group gains 605040000 to 605080000, while the parent codes 605000000 and
            ' 605010000 are deleted from VNR below. 605020000 and 605030000 stay and are used by
            ' the new list entries.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (605040000,'KFZ-Anhängerversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (605050000,'KFZ-Auslandsschadenschutzversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (605060000,'KFZ-Fahrerunfallversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (605070000,'KFZ-Insassenunfallversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (605080000,'KFZ-Schutzbrief',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The 606 group gains 606030000 to 606080000. Each appears later in several list
            ' categories, for example 606040000 under Wohnen, Versicherungen and two 22151 groups.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606030000,'Berufsrechtsschutzversicherung privat',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606040000,'Wohnungs- u. Grundstücksrechtschutzversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606050000,'Rechtsschutzversicherung privat für Selbständige',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606060000,'Firmenrechtsschutzversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606070000,'Rechtsschutzversicherung in Unterhaltssachen',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (606080000,'Rechtsschutzversicherung in Ehesachen',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (607050000,'Mallorca-Police',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' All six 608 codes, 608010000 to 608060000, are inserted here. They make up the
            ' Gewerbe entries of ListenKategorie further down, together with three liability codes
            ' from the 601 group.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608010000,'Betriebsinventarversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608020000,'Betriebsunterbrechungsversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608030000,'Elektronikversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608040000,'IT-/EDV-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608050000,'Maschinenversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (608060000,'Transportversicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604160000,'Handy-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (604170000,'Laptop-Versicherung',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle VersNr ändern - vorhandene umbenennen
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Öltank-/Gewässerschaden-Haftpflichtversicherung' WHERE lon_VNr=601030000"
            ' An UPDATE that matches no row is no error in Jet. Databases that lack one of these
            ' codes simply keep their other names.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The same code, 606020000, gets a matching text change in ListenKategorie further
            ' down, where the text also carries the note 'AN'.
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Rechtsschutzversicherung privat (unselbst.)' WHERE lon_VNr=606020000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Three renames in the 603 group: the two unemployment kinds and the general pension
            ' kind 603010000. Its sub-kinds 603010100 to 603010900 appear in this method only in
            ' ListenKategorie, never in VNR.
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Arbeitslosenversicherung gesetzliche' WHERE lon_VNr=603020000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Arbeitslosenversicherung freiwillige' WHERE lon_VNr=603060000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Rentenversicherung Bund' WHERE lon_VNr=603010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Four renames in the 602 health group. Each UPDATE matches by code alone, so the VNR
            ' row with that code gets the new text whatever its old text was.
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Krankenversicherung gesetzl. (GKV)' WHERE lon_VNr=602010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 602060000 becomes the statutory long-term-care kind here, and ListenKategorie later
            ' gets the same text 'Pflegeversicherung gesetzl.' for that code in category
            ' 'Gesundheit'.
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Pflegeversicherung gesetzl.' WHERE lon_VNr=602060000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Krankenzusatzversicherung privat' WHERE lon_VNr=602030000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Pflegepflichtversicherung privat' WHERE lon_VNr=602070000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Both renames stay in the 104 group. The list entries added later for 104 codes use
            ' dialog 20, not 23, so the blanket update for codes starting with 6 never touches
            ' them.
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Lebens-/Rentenversicherung privat' WHERE lon_VNr=104000000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Rentenversicherung privat' WHERE lon_VNr=104020000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle VersNr löschen - alte nicht mehr benötigte löschen
            sSQL = "DELETE FROM VNR WHERE lon_VNr=605000000"
            ' The Vertrag rows that use 605000000 and 604010000 are moved to new codes further
            ' down in this block, and VermVerb only for 605000000. All of this commits together.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "DELETE FROM VNR WHERE lon_VNr=605010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 604010000 is removed here. Its single list entry in 'Aufwand vermietete Immobilie'
            ' and the contracts that use it are moved to 601080000 later in the same transaction.
            sSQL = "DELETE FROM VNR WHERE lon_VNr=604010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The two 6990 codes are removed. The catch-all 699990000, which later goes to
            ' insurance contracts without a kind and is listed under 'Sonstige', is not affected.
            sSQL = "DELETE FROM VNR WHERE lon_VNr=699010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "DELETE FROM VNR WHERE lon_VNr=699020000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            'Listen/Listenkategorie/Listenpositionen bearbeiten 150216
            ' ges Rentenversicherung Rente (um Rentenhöhe meist pro Monat erfassen zu können)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - Altersrente', 4, 23, '', 150020, 603010100)"
            ' The six pension sub-kinds replace the single 603010000 entry in category 21500. They
            ' are inserted first, and they carry other lon_VNr values, so the delete below does
            ' not touch them.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - Erwerbsminderungsrente', 4, 23, '', 150021, 603010200)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - Erziehungsrente', 4, 23, '', 150022, 603010300)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - Witwen-/Witwer-Rente', 4, 23, '', 150023, 603010400)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - Waisenrente', 4, 23, '', 150024, 603010500)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The catch-all sub-kind takes 603010900, not the next number in sequence, so no entry
            ' here uses 603010600 to 603010800. All six sub-codes still start with 603010.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (21500, 'sonstige Einkommen', 'gesetzl. Rentenversichg - sonstige Rente', 4, 23, '', 150025, 603010900)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Only the entry with the general code 603010000 is removed from category 21500. The
            ' sub-kinds inserted above stay.
            sSQL = "DELETE FROM ListenKategorie WHERE lon_KatNr=21500 AND lon_VNr=603010000 "
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Bei Versicherungsverträgen Dialog korrigieren
            sSQL = "UPDATE ListenKategorie SET byt_Dialog=23 WHERE lon_VNr like '6%'"
            ' Every list entry whose number starts with 6 gets dialog 23. Entries inserted further
            ' down set 23 themselves, and rows with lon_VNr 0 are not matched.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Namen  korrigieren
            sSQL = "UPDATE ListenKategorie SET txt_Text='Krankenversicherung privat' WHERE lon_KatNr=22080 AND lon_VNr=602020000"
            ' This rename is limited to category 22080, so the same codes in other categories,
            ' such as the 22151 rows added later, keep the texts given to them there.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE ListenKategorie SET txt_Text='Krankentagegeldversicherung privat' WHERE lon_KatNr=22080 AND lon_VNr=602040000"
            ' The second rename targets 602040000. The 22130 and 22151 entries for the same code
            ' are inserted later with the shorter text 'Krankentagegeldversicherung priv.'.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Bei Sonstige VersArt sonstige anpassen
            sSQL = "UPDATE ListenKategorie SET lon_VNr=1099000000 WHERE lon_KatNr=21500 AND lon_identNr=150099"
            ' 1099000000 still fits Jet's Long type, whose upper limit is 2147483647.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Both updates pick one row by category and lon_identNr and give it 1099000000. That
            ' code has ten digits and starts with 1, so neither the '6%' dialog update above nor
            ' any '6%' filter later in this method matches it.
            sSQL = "UPDATE ListenKategorie SET lon_VNr=1099000000 WHERE lon_KatNr=22190 AND lon_identNr=219099"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Pflegepflichtversicherung privat hinzufügen
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22080,'Gesundheit', 'Pflegepflichtversicherung privat', 4, 23, '', 208007, 602070000)"
            ' This is the list counterpart of VNR code 602070000, which is renamed above to the
            ' same text. The same code is listed again in group 'Kranken- u. Pflege' of category
            ' 22151.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' alte überflüssige Versicherungsart löschen
            sSQL = "DELETE FROM ListenKategorie WHERE lon_VNr=605000000"
            ' This matches the deletion of 605000000 from VNR above, so no list entry points to a
            ' code that has been removed.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Each rename is narrowed by code, lon_IdentNr and category text. Only the one
            ' 'Gesundheit' entry changes, even where the same code is listed in other categories.
            sSQL = "UPDATE ListenKategorie SET txt_Text='Krankenhaustagegeldversicherung privat' WHERE lon_VNr=602050000 And lon_IdentNr=208004 AND txt_Kategorie='Gesundheit'"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE ListenKategorie SET txt_Text='Pflegeversicherung gesetzl.' WHERE lon_VNr=602060000 And lon_IdentNr=208005 AND txt_Kategorie='Gesundheit'"
            ' The new text matches the VNR rename of 602060000 above, so the code list and this
            ' list entry show the same name.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' In Listenkategorie Element MRH beseitigen
            sSQL = "UPDATE ListenKategorie SET lon_VNr=601080000 WHERE lon_VNr=604010000 And lon_IdentNr=211011 AND txt_Kategorie='Aufwand vermietete Immobilie'"
            ' The same move from 604010000 to 601080000 is applied to the contracts further down
            ' in this block.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' SonstVers-Text anpassen
            sSQL = "UPDATE ListenKategorie SET txt_Text='Rechtsschutzversicherung privat (AN, unselbst.)' WHERE lon_VNr=606020000 And lon_IdentNr=213007 AND txt_Kategorie='Versicherungen'"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Texte verbessern / neue Versichg./Vorsorgsge aufnehmen
            ' Empfehlung/Text bei Sonstige Versicherungen
            sSQL = "UPDATE ListenKategorie SET txt_Beschreibung= 'EMPFEHLUNG: Erfassen Sie Versicherungen im Bereich VERTRÄGE > Versicherungsverträge ODER hier in anderen Rubriken eintragen: z.B. KFZ-Versicherung > " & Chr(34) & "Auto, KFZ" & Chr(34) & ", Hausratversicherung > " & Chr(34) & "Wohnen" & Chr(34) & "'  " &
                "WHERE lon_KatNr=22000 And txt_Text='Versicherungen' "
            ' The literal is in single quotes, so the embedded quotation marks are built with
            ' Chr(34). A double quote needs no escaping inside a single-quoted Jet string, whereas
            ' a single quote would end it. The row is found by category 22000 and its text, not by
            ' code.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' ergänzen oder neu hinzufügen:
            ' Alltag
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22020, 'Kommunikation', 'Handy-Versicherung', 6, 23, '', 202006, 604160000)"
            ' For categories 22xx0, lon_identNr is built from the category and byt_Nr. For
            ' example, 22030 with byt_Nr 15 gives 203015: the leading 2 and trailing 0 are
            ' dropped, and byt_Nr follows as three digits.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 601070000, inserted into VNR above, appears here under 'Auto KFZ'. The same code is
            ' listed again in 22130 and in the 22151 groups 'Haftpflicht' and 'KFZ'.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'KFZ-Haftpflichtversicherung', 1, 23, '', 203001, 601070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Teilkasko 605020000 is one of the 605 codes that stay in VNR; of that group only
            ' 605000000 and 605010000 are deleted.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'KFZ-Teilkaskoversicherung', 7, 23, '', 203007, 605020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'KFZ-Haftpflichtversicherung', 8, 23, '', 203008, 605030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' byt_Nr 15 to 19 continue the numbering of category 22030, and each lon_identNr
            ' follows the same pattern: byt_Nr 16 gives 203016, and byt_Nr 19 gives 203019.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'KFZ-Anhängerversicherung', 15, 23, '', 203015, 605040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'Auslandsschadenschutzversicherung', 16, 23, '', 203016, 605050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'Fahrerunfallversicherung', 17, 23, '', 203017, 605060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'Insassenunfallversicherung', 18, 23, '', 203018, 605070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22030, 'Auto KFZ', 'KFZ-Schutzbrief', 19, 23, '', 203019, 605080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Wohnen
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Haus- und Grundbesitzerhaftpflichtversicherung', 20, 23, '', 204020, 601080000)"
            ' The Wohnen entries are numbered 20 to 33 with gaps, and each identNr mirrors its
            ' byt_Nr. For example, number 26 has identNr 204026, and number 33 has 204033.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Gebäudeversicherung', 21, 23, '', 204021, 604030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Fahrradversicherung', 22, 23, '', 204022, 604040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Glasbruchversicherung', 23, 23, '', 204023, 604050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Elementarschadenversicherung', 26, 23, '', 204026, 604090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Versicherung gegen häusliche Notfälle', 29, 23, '', 204029, 604120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Wohnungsschutzbrief', 30, 23, '', 204030, 604130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Wohnungs- u. Grundstücks-Rechtschutz', 31, 23, '', 204031, 606040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Handy-Versicherung', 32, 23, '', 204032, 604160000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22040, 'Wohnen', 'Laptop-Versicherung', 33, 23, '', 204033, 604170000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Freizeit
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22050, 'Freizeit Hobby Urlaub', 'Auslandsreisekrankenversicherung', 20, 23, '', 205020, 607010000)"
            ' The five travel kinds take consecutive numbers 20 to 24 and consecutive codes
            ' 607010000 to 607050000. Of these, only Mallorca-Police, 607050000, is inserted into
            ' VNR in this block.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22050, 'Freizeit Hobby Urlaub', 'Reisegepäckversicherung', 21, 23, '', 205021, 607020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22050, 'Freizeit Hobby Urlaub', 'Reiserücktrittskostenversicherung', 22, 23, '', 205022, 607030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22050, 'Freizeit Hobby Urlaub', 'Reise-/Urlaubs-Schutzbrief', 23, 23, '', 205023, 607040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22050, 'Freizeit Hobby Urlaub', 'Mallorca-Police', 24, 23, '', 205024, 607050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Beruf Gewerbe
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Berufsrechtsschutzversicherung privat', 3, 23, '', 206003, 606030000)"
            ' Beruf Gewerbe uses the low numbers 3 and 4 and the high range 20 to 31. The entry
            ' with byt_Nr 4 is inserted last, so insert order and numbering differ within this
            ' category.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Betriebshaftpflichtversicherung', 20, 23, '', 206020, 601110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Diensthaftpflichtversicherung (Ang. Öff. Dienst)', 21, 23, '', 206021, 601090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Produkthaftpflichtzusatzversicherung', 22, 23, '', 206022, 601120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Vermögensschadenhaftpflichtversicherung (gewerblich)', 23, 23, '', 206023, 601140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Vermögensschadenhaftpflichtversicherung (Beamte)', 24, 23, '', 206024, 601100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Firmenrechtsschutzversicherung', 25, 23, '', 206025, 606060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Betriebsinventarversicherung', 26, 23, '', 206026, 608010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Betriebsunterbrechungsversicherung', 27, 23, '', 206027, 608020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Elektronikversicherung', 28, 23, '', 206028, 608030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'IT-/EDV-Versicherung', 29, 23, '', 206029, 608040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Maschinenversicherung', 30, 23, '', 206030, 608050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Transportversicherung', 31, 23, '', 206031, 608060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22060, 'Beruf Gewerbe', 'Berufshaftpflichtversicherung', 4, 23, '', 206004, 601130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Gesundheit 
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22080, 'Gesundheit', 'Pflegezusatzversicherung privat', 8, 23, '', 208008, 602070100)"
            ' 602070100 is a sub-code of 602070000, and it is entered both in VNR above and here
            ' under 'Gesundheit'.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22080, 'Gesundheit', 'Brillenversicherung', 9, 23, '', 208009, 602080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Vorsorge, Sicherheit 
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Restkreditversicherung', 9, 23, '', 209009, 603040100)"
            ' Restkreditversicherung and Sterbegeldversicherung take the sub-codes 603040100 and
            ' 603040200. Both sit below 603040000, which appears in 22151 as
            ' Risikolebensversicherung.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Sterbegeldversicherung', 10, 23, '', 209010, 603040200)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The numbering jumps from 10 to 20 within the category, so identNr 209010 is followed
            ' by 209020. The pattern of category digits plus three-digit byt_Nr still holds.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Dread-Disease-Versicherung', 20, 23, '', 209020, 603070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Erwerbsunfähigkeitsversicherung', 21, 23, '', 209021, 603080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Grundfähigkeitsversicherung', 22, 23, '', 209022, 603090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Kindervalidätsversicherung', 23, 23, '', 209023, 603100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Kinderunfallversicherung', 24, 23, '', 209024, 603110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Senioren-Unfallversicherung', 25, 23, '', 209025, 603120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22090, 'Vorsorge, Sicherheit', 'Schulunfähigkeitsversicherung', 26, 23, '', 209026, 603130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Aufwand vermietete Immobilie
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22110, 'Aufwand vermietete Immobilie', 'Elementarschadenversicherung', 20, 23, '', 211020, 604090000)"
            ' A single entry for rented property, using the elemental-damage code 604090000. The
            ' same code is also listed under Wohnen, Versicherungen and the 22151 group 'Haus,
            ' Wohnung, Inventar'.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Versicherungen
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Arbeitslosenversicherung gesetzliche', 2, 23, '', 213002, 603020000)"
            ' Category 22130 lists almost every insurance kind a second time in one flat list. Its
            ' byt_Nr values do not follow insert order; for example 57 comes before 56 and 81
            ' before 80.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Auslandsschadenschutzversicherung', 4, 23, '', 213004, 605050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Surfbretthaftpflichtversicherung', 5, 23, '', 213005, 601060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Berufsrechtsschutzversicherung privat', 6, 23, '', 213006, 606030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Entries with 104 codes, here 104030000, carry dialog 20 instead of 23. The blanket
            ' dialog update above matched only codes starting with 6, so these keep the value
            ' written here.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rentenversicherung betriebliche ', 8, 20, '', 213008, 104030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Betriebsinventarversicherung', 9, 23, '', 213009, 608010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Betriebsunterbrechungsversicherung', 10, 23, '', 213010, 608020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Bootversicherung', 11, 23, '', 213011, 601040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Dread-Disease-Versicherung', 15, 23, '', 213015, 603070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Elektronikversicherung', 16, 23, '', 213016, 608030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Elementarschadenversicherung', 17, 23, '', 213017, 604090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Erwerbsunfähigkeitsversicherung', 18, 23, '', 213018, 603080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Fahrradversicherung', 19, 23, '', 213019, 604040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Arbeitslosenversicherung freiwillige ', 21, 23, '', 213021, 603060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Gebäudeversicherung', 22, 23, '', 213022, 604030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Glasbruchversicherung', 24, 23, '', 213024, 604050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Grundfähigkeitsversicherung', 25, 23, '', 213025, 603090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Handy-Versicherung', 27, 23, '', 213027, 604160000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Haus- und Grundbesitzerhaftpflichtversicherung', 28, 23, '', 213028, 601080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'IT-/EDV-Versicherung, Elektronikversicherung', 31, 23, '', 213031, 608040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Jagdhaftpflichtversicherung', 32, 23, '', 213032, 601050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Kapitallebensversicherung 104010000 also gets dialog 20, like every 104 code in this
            ' category.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Kapitallebensversicherung', 33, 20, '', 213033, 104010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Anhängerversicherung', 34, 23, '', 213034, 605040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Fahrerunfallversicherung', 35, 23, '', 213035, 605060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Haftpflichtversicherung', 36, 23, '', 213036, 601070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Insassenunfallversicherung', 37, 23, '', 213037, 605070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Schutzbrief', 38, 23, '', 213038, 605080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Teilkaskoversicherung', 39, 23, '', 213039, 605020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'KFZ-Vollkaskoversicherung', 41, 23, '', 213041, 605030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Kinderinvalitätsversicherung', 42, 23, '', 213042, 603100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Kinderunfallversicherung privat', 43, 23, '', 213043, 603110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Krankenhaustagegeldversicherung', 44, 23, '', 213044, 602050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Krankentagegeldversicherung priv.', 45, 23, '', 213045, 602040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Krankenversicherung gesetzl. (GKV)', 46, 23, '', 213046, 602010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Krankenzusatzversicherung private', 48, 23, '', 213048, 602030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Laptop-Versicherung', 49, 23, '', 213049, 604170000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 104000000 was renamed in VNR above to 'Lebens-/Rentenversicherung privat'. The list
            ' text here is spelled 'private' and is stored independently of VNR.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Lebens-/Rentenversicherung private', 50, 20, '', 213050, 104000000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Mallorca-Police', 51, 23, '', 213051, 607050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Maschinenversicherung', 52, 23, '', 213052, 608050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Öltank-/Gewässerschaden-Haftpflichtversicherung', 53, 23, '', 213053, 601030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Pflegeversicherung gesetzl.', 54, 23, '', 213054, 602060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Pflegezusatzversicherung privat', 79, 23, '', 213079, 602070100)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rechtsschutzversicherung privat für Selbständige', 57, 23, '', 213057, 606050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Firmenrechtsschutzversicherung', 56, 23, '', 213056, 606060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rechtsschutzversicherung in Unterhaltssachen', 81, 23, '', 213081, 606070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rechtsschutzversicherung in Ehesachen', 80, 23, '', 213080, 606080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Reisegepäckversicherung', 58, 23, '', 213058, 607020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Reiserücktrittversicherung', 59, 23, '', 213059, 607030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 603010000 stays listed in 22130 even though it was removed from category 21500,
            ' because that delete was limited to lon_KatNr 21500.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rentenversicherung Bund', 60, 23, '', 213060, 603010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 104020000 again gets dialog 20. In this category that value is used only for the 104
            ' codes.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Rentenversicherung private', 61, 20, '', 213061, 104020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Restkreditversicherung', 62, 23, '', 213062, 603040100)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Schulunfähigkeitsversicherung', 64, 23, '', 213064, 603130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Schutzbriefe Urlaub,Reise, Ausland', 65, 23, '', 213065, 607040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Seniorenunfallversicherung privat', 66, 23, '', 213066, 603120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Sterbegeldversicherung', 68, 23, '', 213068, 603040200)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Tierhalterhaftpflichtversicherung', 70, 23, '', 213070, 601020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Transportversicherung', 71, 23, '', 213071, 608060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Verkehrsrechtsschutzversicherung', 73, 23, '', 213073, 606010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Vermögensschadenhaftpflichtversicherung (Beamte)', 74, 23, '', 213074, 601100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Betriebshaftpflichtversicherung', 9991, 23, '', 213099, 601110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Produkthaftpflichtzusatzversicherung', 75, 23, '', 213075, 601120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Berufshaftpflichtversicherung',9992, 23, '', 213099, 601130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Vermögensschadenhaftpflichtversicherung gewerblich', 9993, 23, '', 213099, 601140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Versicherung gegen häusliche Notfälle', 76, 23, '', 213076, 604140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Wohnungs- u. Grundstücksrechtschutzversicherung', 77, 23, '', 213077, 606040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22130, 'Versicherungen', 'Wohnungsschutzbrief', 78, 23, '', 213078, 604150000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Neu
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Haftpflicht', 01, 23, '', 215001, 0)"
            ' Category 22150 holds nine heading rows with lon_VNr 0 and identNr 215001 to 215009.
            ' Their texts reappear as txt_Kategorie of the 22151 rows below, such as 'Haftpflicht'
            ' and 'KFZ', the last as 'Sonstige'. In the data, this ties each heading to its group
            ' of insurance kinds.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Kranken- u. Pflege', 02, 23, '', 215002, 0)"
            ' The leading zeros in 01 to 09 have no effect, because the values are numeric
            ' literals. Jet stores them as 1 to 9.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Vorsorge (AL, BU, Unfall, RLV ..)', 03, 23, '', 215003, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Haus, Wohnung, Inventar', 04, 23, '', 215004, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'KFZ', 05, 23, '', 215005, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Rechtsschutz', 06, 23, '', 215006, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Urlaub, Reise', 07, 23, '', 215007, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'Gewerbe', 08, 23, '', 215008, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22150, 'versichg', 'sonstige', 09, 23, '', 215009, 0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Haftpflicht
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Haftpflichtversicherung privat', 1, 23, '', 215101, 601010000)"
            ' In 22151, lon_identNr runs without a break from 215101 to 215191 across all
            ' sub-groups, while byt_Nr restarts at 1 in each group. For example, the last
            ' Haftpflicht entry has byt_Nr 14 and identNr 215114, and the first Kranken entry has
            ' byt_Nr 1 and 215115. Only the identNr is therefore unique within the category.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Tierhalterhaftpflichtversicherung', 2, 23, '', 215102, 601020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Öltank-/Gewässerschaden-Haftpflichtversicherung', 3, 23, '', 215103, 601030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Bootversicherung', 4, 23, '', 215104, 601040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Jagdhaftpflichtversicherung', 5, 23, '', 215105, 601050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Surfbrett-Haftpflichtversicherung', 6, 23, '', 215106, 601060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'KFZ-Haftpflichtversicherung', 7, 23, '', 215107, 601070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Haus- und Grundbesitzerhaftpflichtversicherung', 8, 23, '', 215108, 601080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Diensthaftpflichtversicherung (Ang. Öff. Dienst)', 9, 23, '', 215109, 601090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Vermögensschadenhaftpflichtversicherung (Beamte)', 10, 23, '', 215110, 601100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Betriebshaftpflichtversicherung', 11, 23, '', 215111, 601110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Produkthaftpflichtzusatzversicherung', 12, 23, '', 215112, 601120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Berufshaftpflichtversicherung', 13, 23, '', 215113, 601130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haftpflicht', 'Vermögensschadenhaftpflichtversicherung gewerblich', 14, 23, '', 215114, 601140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Kranken
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Krankenversicherung gesetzl. (GKV)', 1, 23, '', 215115, 602010000)"
            ' The sub-group is given by txt_Kategorie, not by lon_KatNr, which stays 22151 for all
            ' 91 rows of this category.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Krankenvollversicherung privat', 2, 23, '', 215116, 602020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Krankenzusatzversicherung privat', 3, 23, '', 215117, 602030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Krankentagegeldversicherung priv.', 4, 23, '', 215118, 602040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Krankenhaustagegeldversicherung', 5, 23, '', 215119, 602050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Pflegeversicherung gesetzl.', 6, 23, '', 215120, 602060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Pflegepflichtversicherung privat', 7, 23, '', 215121, 602070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Pflegezusatzversicherung privat', 8, 23, '', 215122, 602070100)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Kranken- u. Pflege', 'Brillenversicherung', 9, 23, '', 215123, 602080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Vorsorge
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Rentenversicherung Bund', 1, 23, '', 215124, 603010000)"
            ' This group includes the general code 603010000 and all six sub-kinds from 603010100
            ' to 603010900. Every one of them matches the '603010' prefix used for pension
            ' contracts in the second transaction.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Altersrente', 2, 23, '', 215125, 603010100)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Erwerbsminderungsrente', 3, 23, '', 215126, 603010200)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Erziehungsrente', 4, 23, '', 215127, 603010300)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Witwen-/Witwer-Rente', 5, 23, '', 215128, 603010400)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - Waisenrente', 6, 23, '', 215129, 603010500)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'gesetzl. Rentenversichg - sonstige Rente', 7, 23, '', 215130, 603010900)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Arbeitslosenversicherung gesetzliche', 8, 23, '', 215131, 603020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Berufsunfähigkeitsversicherung', 9, 23, '', 215132, 603030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Risikolebensversicherung', 10, 23, '', 215133, 603040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Restkreditversicherung', 11, 23, '', 215134, 603040100)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Sterbegeldversicherung', 12, 23, '', 215135, 603040200)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Unfallversicherung privat', 13, 23, '', 215136, 603050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'freiwillige Arbeitslosenversicherung', 14, 23, '', 215137, 603060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Dread-Disease-Versicherung', 15, 23, '', 215138, 603070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Erwerbsunfähigkeitsversicherung', 16, 23, '', 215139, 603080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Grundfähigkeitsversicherung', 17, 23, '', 215140, 603090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Kinderinvalitätsversicherung', 18, 23, '', 215141, 603100000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Kinderunfallversicherung privat', 19, 23, '', 215142, 603110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Seniorenunfallversicherung privat', 20, 23, '', 215143, 603120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Vorsorge (AL, BU, Unfall, RLV ..)', 'Schulunfähigkeitsversicherung', 21, 23, '', 215144, 603130000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Haus 
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Haus-und Grundbesitzerhaftpflichtversicherung', 1, 23, '', 215145, 601080000)"
            ' 601080000 appears here under Haus as well as under Haftpflicht. A code can belong to
            ' more than one sub-group because each row carries its own group text.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Hausratversicherung', 2, 23, '', 215146, 604020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Gebäudeversicherung', 3, 23, '', 215147, 604030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Fahrradversicherung', 4, 23, '', 215148, 604040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Glasbruchversicherung', 5, 23, '', 215149, 604050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Aquarium-Versicherung', 6, 23, '', 215150, 604060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Terrarienversicherung', 7, 23, '', 215151, 604070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Ceranfeld-Versicherung', 8, 23, '', 215152, 604080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Elementarschadenversicherung', 9, 23, '', 215153, 604090000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Versicherung gegen häusliche Notfälle', 10, 23, '', 215154, 604140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Wohnungsschutzbrief', 11, 23, '', 215155, 604150000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Handy-Versicherung', 12, 23, '', 215156, 604160000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Laptop-Versicherung', 13, 23, '', 215157, 604170000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Haus, Wohnung, Inventar', 'Wohnungs- u. Grundstücksrechtschutzversicherung', 14, 23, '', 215158, 606040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' KFZ
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Haftpflichtversicherung', 1, 23, '', 215159, 601070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Teilkaskoversicherung', 2, 23, '', 215160, 605020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Vollkaskoversicherung', 3, 23, '', 215161, 605030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Anhängerversicherung', 4, 23, '', 215162, 605040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Auslandsschadenschutzversicherung', 5, 23, '', 215163, 605050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Fahrerunfallversicherung', 6, 23, '', 215164, 605060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Insassenunfallversicherung', 7, 23, '', 215165, 605070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'KFZ-Schutzbrief', 8, 23, '', 215166, 605080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Verkehrsrechtsschutz 606010000 is listed under KFZ and again as the first
            ' Rechtsschutz entry. Mallorca-Police 607050000 likewise appears under both KFZ and
            ' 'Urlaub, Reise'.
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'Verkehrsrechtsschutzversicherung', 9, 23, '', 215167, 606010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'KFZ', 'Mallorca-Police', 10, 23, '', 215168, 607050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Rechtsschutz und weitere
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Verkehrsrechtsschutzversicherung', 1, 23, '', 215169, 606010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Rechtsschutzversicherung privat (unselbst.)', 2, 23, '', 215170, 606020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Berufsrechtsschutzversicherung privat', 3, 23, '', 215171, 606030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Wohnungs- u. Grundstücksrechtschutzversicherung', 4, 23, '', 215172, 606040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Rechtsschutzversicherung privat für Selbständige', 5, 23, '', 215173, 606050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Firmenrechtsschutzversicherung', 6, 23, '', 215174, 606060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Rechtsschutz in Unterhaltssachen', 7, 23, '', 215175, 606070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Rechtsschutz', 'Rechtsschutz in Ehesachen', 8, 23, '', 215176, 606080000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Urlaub
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Urlaub, Reise', 'Auslandsreisekrankenversicherung', 1, 23, '', 215177, 607010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Urlaub, Reise', 'Reisegepäckversicherung', 2, 23, '', 215178, 607020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Urlaub, Reise', 'Reiserücktrittversicherung', 3, 23, '', 215179, 607030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Urlaub, Reise', 'Schutzbriefe Urlaub,Reise, Ausland', 4, 23, '', 215180, 607040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Urlaub, Reise', 'Mallorca-Police', 5, 23, '', 215181, 607050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Gewerbe 
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Betriebshaftpflichtversicherung', 1, 23, '', 215182, 601110000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Produkthaftpflichtzusatzversicherung', 2, 23, '', 215183, 601120000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Betriebsinventarversicherung', 3, 23, '', 215184, 608010000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Betriebsunterbrechungsversicherung', 4, 23, '', 215185, 608020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Elektronikversicherung', 5, 23, '', 215186, 608030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'IT-/EDV-Versicherung', 6, 23, '', 215187, 608040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Maschinenversicherung', 7, 23, '', 215188, 608050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Transportversicherung', 8, 23, '', 215189, 608060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Gewerbe', 'Vermögensschadenhaftpflichtversicherung gewerblich', 9, 23, '', 215190, 601140000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Sonstige
            sSQL = "INSERT INTO ListenKategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung, lon_identNr, lon_VNr) VALUES (22151, 'Sonstige', 'sonstige Versicherung', 1, 23, '', 215191, 699990000)"
            ' 699990000 is the same catch-all code that insurance contracts without a kind receive
            ' further down in this block.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            'Tabelle Daten erweitern um neue Felder
            For i As Integer = 51 To 60
                ' i runs from 51 to 60, so ten rows get int_lfdNr 51 to 60 with number 0 and empty
                ' text. Rows 61 to 70 follow one by one, giving twenty rows marked 'Prof Fa
                ' Einstg' in all.
                sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (" & i.ToString & ",0,'','Prof Fa Einstg')"
                Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            Next
            ' Rows 61 to 63 start with preset texts rather than an empty string; the rows before
            ' and after start empty.
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (61,0,'überreicht durch','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (62,0,'Vermögensbilanz','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (63,0,'elradorSoftware','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (64,0,'','Prof Fa Einstg Logodatei')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Rows 65, 66 and 70 start with the non-zero numbers 550, 1800 and 1600. Every other
            ' new row starts at 0.
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (65,550,'','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (66,1800,'','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (67,0,'','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (68,0,'','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (69,0,'','Prof Fa Einstg')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Daten (int_lfdNr, lon_Zahl, txt_Text, Bemerkung) VALUES (70,1600,'','Prof Fa Einstg Linie')"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' alte daten bereinigen
            sSQL = "DELETE FROM Daten WHERE int_lfdNr>19 AND int_lfdNr<24"
            ' The strict bounds remove rows 20, 21, 22 and 23 only. Row 17, which holds the schema
            ' version, is untouched.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle Listen
            ' Anlagedauer
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Anlagedauer','kurzfristig',1,1)"
            ' byt_Nr and lon_IdentNr are both 1 to 5 here. byt_Anlagedauer is later filled from
            ' byt_Liquiditaet, and no 'Anlagedauer' entry carries a number outside 1 to 5.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Anlagedauer','bis 1 Jahr',2,2)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Anlagedauer','1-3 Jahre',3,3)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Anlagedauer','3-6 Jahre',4,4)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Anlagedauer','ab 6 Jahre',5,5)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The 'Zahlungsart' entry has a text of one space, not an empty string, and number 0
            ' for both byt_Nr and lon_IdentNr.
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('Zahlungsart',' ',0,0)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' VNr-Tabelle VNr ändern
            sSQL = "UPDATE VNR SET lon_VNr=203010000 WHERE lon_VNr=202010000"
            ' VermVerb rows follow these code changes further down in this block, but only those
            ' with byt_Dialog 5. Rows with other dialogs keep their 202 codes.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET lon_VNr=203020000 WHERE lon_VNr=202020000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' The two new codes 203060000 and 203070000 are the lon_IdentNr values of the list
            ' entries 'Schmuck, Uhren' and 'Edelmetalle, Münzen' inserted just below.
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (203060000,'Schmuck, Uhren',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr) VALUES (203070000,'Edelmetalle, Münzen',23)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VNR SET txt_VBezeichnung='Antiquitäten, Teppiche' WHERE lon_VNr=203050000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle Listen bei Vermögensgegenstände erw. 
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Uhren, Schmuck, Münzen, Edelmetalle',1,203010000)"
            ' lon_IdentNr holds the VNR code of each entry, and byt_Nr sets the display order
            ' rather than the order of these inserts.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Edelmetalle, Münzen',2,203070000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Schmuck, Uhren',3,203060000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' Codes 203020000 to 203050000 in these entries are the same codes that the VermVerb
            ' moves below give to rows with byt_Dialog 5.
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Kunstgegenstände, Gemälde',4,203020000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','KFZ',6,203030000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Elektrogeräte, Fotoapparate',7,203040000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 'Antiquitäten, Teppiche, etc.' carries byt_Nr 5, although it is inserted after the
            ' entry with number 7.
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','Antiquitäten, Teppiche, etc.',5,203050000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' 203990000 is the target of the VermVerb move from 202990000 a few lines further
            ' down.
            sSQL = "INSERT INTO Listen (txt_Kategorie,txt_Text, byt_Nr, lon_IdentNr) VALUES ('vermoegensgegenstaende','sonstiges',8,203990000)"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabelle Listenkategorie löschen 
            sSQL = "DELETE FROM Listenkategorie WHERE lon_KatNr=11600"
            ' Jet table names are not case-sensitive, so Listenkategorie is the same table as
            ' ListenKategorie elsewhere. Every row of category 11600 is removed, whatever its
            ' code.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabellen korrigieren
            sSQL = "UPDATE VermVerb SET lon_Art=203010000 WHERE lon_Art=202010000 AND byt_Dialog=5"
            ' The six VermVerb moves map each 2020 code to the 2030 code with the same tail, from
            ' 202010000 to 203010000 through 202990000 to 203990000. Only rows with byt_Dialog 5
            ' move.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=203020000 WHERE lon_Art=202020000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=203030000 WHERE lon_Art=202030000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=203040000 WHERE lon_Art=202040000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=203050000 WHERE lon_Art=202050000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=203990000 WHERE lon_Art=202990000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            'NEU II Mehrlaender-Währungszuweisungen  140825
            sSQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (1102,'~ Emerging Markets',true)"
            ' ISO 3166 numeric codes have three digits, so 1102 and 1103 cannot clash with a real
            ' country code. Regionen = true marks these rows as groups of countries.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "INSERT INTO Laender (ISONum, Land, Regionen) VALUES (1103,'~ BRIC',true)"
            ' Both region rows use a leading '~' in the name and numbers above 1000, so they stay
            ' apart from the three-digit country rows.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' ersetzt bei Guthaben USD
            sSQL = "UPDATE Laender SET WK=false, KursBrief=NULL, Whrg=Null WHERE ISONum=233"
            ' Only the row with ISONum 233 changes. WK becomes false, and KursBrief and Whrg are
            ' set to Null.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Überflüssige WP-Arten entfernen (Fondsansparen)
            sSQL = "DELETE FROM Listen WHERE txt_kategorie='WPArtFondsAnsparen' "
            ' Every Listen row in that category is deleted, whatever its number.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Tabellenkorrektur nach Listenpositionen abändern
            sSQL = "UPDATE Vertrag SET lon_VArt=601070000 WHERE lon_VArt=605000000"
            ' Vertrag and VermVerb both move from 605000000 to 601070000, the code inserted at the
            ' start of the VNR block.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE VermVerb SET lon_Art=601070000 WHERE lon_Art=605000000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' In Vertrag only, 604010000 moves to 601080000. The list entry with that code was
            ' already moved above.
            sSQL = "UPDATE Vertrag SET lon_VArt=601080000 WHERE lon_VArt=604010000"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Einordnung Mietnebenkostenkonto (bisher unter Auto KFZ) in Mieten und Pachten
            sSQL = " UPDATE Vertrag, EinAus, Listenkategorie  SET Vertrag.lon_VArt=Listenkategorie.lon_VNr " &
                " WHERE EinAus.ID__VERTRAG = Vertrag.ID  AND ListenKategorie.lon_identNr = EinAus.LON_ART  " &
                " AND Vertrag.lon_VArt=500000000  AND Vertrag.byt_Dialog=6 "
            ' Jet applies this multi-table UPDATE over the join. For each contract with code
            ' 500000000 and dialog 6, every EinAus row whose lon_Art equals a list entry's
            ' lon_identNr supplies that entry's lon_VNr. Contracts without such an EinAus row keep
            ' 500000000. If several joined rows supply different codes, the statement does not say
            ' which one remains.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Versicherungen sind keine Mehrfachanlag! summa summarum 140911
            sSQL = "UPDATE Vertrag SET Vertrag.int_VKategorie=6 WHERE CSTR(lon_VArt) like '6%' AND int_VKategorie=10"
            ' dann
            sSQL = "UPDATE Vertrag SET byt_Dialog=23, lon_VArt=699990000 WHERE int_VKategorie=6 AND lon_VArt=0 AND txt_Vertragsart1='Versicherungsverträge'"
            ' Insurance contracts with no kind (lon_VArt 0) are moved to the insurance dialog and
            ' the catch-all code 699990000.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Kündigungsfrist Datentyp ändern
            ' feld ergänzen:
            sSQL = "ALTER TABLE Vertrag ADD byt_KuendigungsfristMon TINYINT"
            ' The type is changed by adding a new column, copying the values and then dropping the
            ' old one, so the copy must come before the drop. TINYINT holds 0 to 255, so notice
            ' periods must lie in that range.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            sSQL = "UPDATE Vertrag SET byt_KuendigungsfristMon = lon_KuendigungsfristMon"
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            ' altes feld loeschen:
            sSQL = "ALTER TABLE Vertrag DROP COLUMN lon_KuendigungsfristMon"
            ' After the commit the notice period lives only in byt_KuendigungsfristMon, and any
            ' query that still names lon_KuendigungsfristMon fails.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' Neues Feld ergänzen:
            sSQL = "ALTER TABLE Dokumente ADD jn__anKunde BIT"
            ' Set to False for all rows after the transactions.
            Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)

            ' The commit comes before the ADOX step, which needs the new tables to exist for its
            ' own connection. The connection is closed afterwards so that ADOX can open the file
            ' separately.
            otrans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
        Catch ex As Exception
            ' A failure anywhere in the first block rolls it back, logs, sets Fehler and leaves
            ' the method. The schema version therefore stays at 9 and none of the later stages
            ' run.
            otrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            ' The log call comes after the rollback and the close, so when the error is reported
            ' the database is back at its committed schema-9 state.
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten - Class_DB_aktualisieren > DBakt_9_10 SQL")
            ' The Sub returns nothing, so apart from the log entry Fehler is the only record of
            ' this failure for code that runs afterwards.
            Fehler = True
            ' Leaving here also skips the ADOX step, so a failed first block never reaches the
            ' zero-length setting.
            Exit Sub
        End Try


        ' Leerzeichenketten in Textfeldern zulassen
        Try
            ' Jet creates text columns from DDL without "Allow Zero Length", so an empty string
            ' sent to them is rejected. The second transaction below writes "" into
            ' txt_Beguenstigter, txt_Leistungsintervall, txt_Selbstbeteiligung, txt_Tarif and
            ' txt_Bemerkung, so this step must finish first. It must also run after the first
            ' transaction has committed, because before that the tables do not exist for this new
            ' connection.
            Dim cat As New ADOX.CatalogClass
            ' ADOX works only on a classic ADO connection, not on an ADO.NET one, so a late-bound
            ' ADODB.Connection is opened with the same connection string. The OleDb connection was
            ' closed just before this, so the two connections never hold the file at the same time
            ' from this method.
            Dim cn As Object = CreateObject("ADODB.Connection")

            ' The OleDb connection string is passed on unchanged. Both ADO and the OleDb classes
            ' of ADO.NET take an OLE DB provider string, so the same provider and file are opened.
            cn.ConnectionString = oDB.Conn.ConnectionString
            ' The ADODB.Connection comes from CreateObject and is used late-bound through Object.
            ' Its members are resolved only at run time, so a misspelled member fails only when
            ' that line is reached.
            cn.Open()

            ' The catalog reads its tables and columns through this open ADO connection. Every
            ' lookup below depends on it.
            cat.ActiveConnection = cn

            Dim tvers As New ADOX.Table
            ' Looking up a table by name throws if it is missing. That exception lands in the
            ' outer Catch at the end of this block, which only logs. It skips the second
            ' transaction and the version bump but does not set Fehler, and the steps after that
            ' block still run.
            tvers = cat.Tables("Versicherung")
            ' Setting a Jet OLEDB property on a column of a table taken from the catalog changes
            ' that column in the database file; no append or save call follows. txt_Deckung gets
            ' the setting too, as the first column of this table.
            tvers.Columns("txt_Deckung").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tvers.Columns("txt_Leistungsintervall").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tvers.Columns("txt_Selbstbeteiligung").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tvers.Columns("txt_Tarif").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tvers.Columns("txt_Bemerkung").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tdetvers As New ADOX.Table
            ' Every table and every column is looked up by name. A column name that is not found
            ' throws as well and ends in the same outer Catch as a table lookup.
            tdetvers = cat.Tables("DetailVersicherung")
            tdetvers.Columns("txt_Beguenstigter").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tpers As New ADOX.Table
            tpers = cat.Tables("Personen")
            ' The three Personen columns were added in the first block. Their existing rows hold
            ' Null, and the setting affects only values written from now on.
            tpers.Columns("txt_Titel").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tpers.Columns("txt_Zusatz").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tpers.Columns("txt_Fax").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tversrisikoart As New ADOX.Table
            tversrisikoart = cat.Tables("VersRisikoArt")
            tversrisikoart.Columns("txt_Bezeichnung").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoart.Columns("txt_BezeichnungE1").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoart.Columns("txt_BezeichnungE2").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tversrisikoe As New ADOX.Table
            tversrisikoe = cat.Tables("VersRisiko")
            ' VersRisiko gets the setting on all five of its text columns, in a different order
            ' from their creation; the order of these property writes makes no difference.
            tversrisikoe.Columns("txt_Bezeichnung").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoe.Columns("txt_EText1").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoe.Columns("txt_EText2").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoe.Columns("txt_BezeichnungE1").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tversrisikoe.Columns("txt_BezeichnungE2").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tbenutzer As New ADOX.Table
            tbenutzer = cat.Tables("Benutzer")
            ' The Benutzer columns accept empty strings, although the admin row inserted later
            ' writes non-empty values to all three.
            tbenutzer.Columns("txt_Name").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tbenutzer.Columns("txt_Vorname").Properties("Jet OLEDB:Allow Zero Length").Value = True
            tbenutzer.Columns("txt_pw").Properties("Jet OLEDB:Allow Zero Length").Value = True

            Dim tdokumente As New ADOX.Table
            tdokumente = cat.Tables("Dokumente")
            ' Dokumente is an existing table, and txt_Art is not one of the columns added in this
            ' upgrade; it gets the same setting here.
            tdokumente.Columns("txt_Art").Properties("Jet OLEDB:Allow Zero Length").Value = True

            cn.Close()
            cn = Nothing
            ' The first transaction has already been committed, so the contract data is written
            ' under a new transaction on the reopened OleDb connection.
            oDB.Conn.Open()
            ' otrans now refers to a new transaction. The one committed in the first block is
            ' finished and is not used again.
            otrans = oDB.Conn.BeginTransaction

            ' The inner Catch ends the Sub itself. The outer Catch below therefore receives only
            ' failures from the ADOX step, from reopening the connection and beginning the
            ' transaction, and from the version bump and log call after this Try.
            Try
                ' Eigenschaft anpassen
                Class_DBCmd.db_ExecuteNonQuery("Update Vertrag SET byt_Dialog=23 WHERE CStr(lon_VArt) like '6%'", oDB.Conn, otrans)

                ' Detaildaten fehlender Vers.-Verträge ergänzen
                Dim DTVertrag As New Class_DBTabelle("Vertrag", oDB.Conn)
                ' This uses the same filter as the update above and reads through otrans, so it
                ' sees that update.
                DTVertrag.DT_aus_DB_fuellen("SELECT * FROM Vertrag WHERE CStr(lon_VArt) like '6%'", otrans)
                Dim dr As DataRow
                ' Every contract whose lon_VArt starts with 6 gets a new DetailVersicherung row, a
                ' link to it in ID__Vertragsdetails, and one Versicherung row. Pension contracts
                ' (603010...) also get three more rows through RV. No check is made for an
                ' existing detail row, so every matching contract gets a new one and its old
                ' ID__Vertragsdetails value is replaced.
                For Each dr In DTVertrag.Get_DT.Rows

                    ' Fälle: Kein Datensatz in Detail existierend, bei Löschungen, Fall Renteversicherung private (manuell angelegt), 
                    Dim sqlins As String = "INSERT INTO DetailVersicherung " &
                             "(ID, byt_bBeguenstigter, txt_Beguenstigter, byt_bVersichertePersonen, wae_RenteErwMindg, wae_RenteOhneWE, wae_RenteMitWE, dat_RegelAltersGrenze) " &
                             "VALUES (@ID, @bBeguenstigter, @Beguenstigter, @bVersichertePersonen, @RenteErwMindg, @RenteOhneWE, @RenteMitWE, @RegelAltersGrenze)"
                    ' OleDb binds parameters by position, not by name. The .Add calls must follow
                    ' the order of the placeholders in the VALUES list, and renaming a placeholder
                    ' has no effect on binding.
                    Dim oInsertCmdDETAILV As New OleDb.OleDbCommand(sqlins, oDB.Conn)
                    oInsertCmdDETAILV.Transaction = otrans
                    Dim guidDetail As New Guid
                    With oInsertCmdDETAILV.Parameters
                        ' The new ID is kept in guidDetail so that the contract update below can
                        ' point Vertrag.ID__Vertragsdetails at this detail row.
                        guidDetail = Guid.NewGuid
                        .Add("@ID", OleDb.OleDbType.Guid).Value = guidDetail
                        ' The two flag bytes bBeguenstigter and bVersichertePersonen start as
                        ' Null, not 0, in every migrated detail row.
                        .Add("@bBeguenstigter", OleDb.OleDbType.UnsignedTinyInt).Value = System.DBNull.Value
                        ' An empty string is accepted only because the ADOX step above allowed
                        ' zero length on txt_Beguenstigter.
                        .Add("@Beguenstigter", OleDb.OleDbType.VarChar).Value = ""
                        .Add("@bVersichertePersonen", OleDb.OleDbType.UnsignedTinyInt).Value = System.DBNull.Value
                        ' The three pension amounts and the standard retirement age start as Null.
                        ' For contracts with a 603010 code they are filled after this transaction
                        ' from the contract's txt_Vertragsart1 and txt_Vertragsart2.
                        .Add("@RenteErwMindg", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@RenteOhneWE", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@RenteMitWE", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@RegelAltersGrenze", OleDb.OleDbType.Date).Value = System.DBNull.Value
                    End With
                    Dim iAnzahlDetailV As Integer
                    ' ExecuteNonQuery returns the number of rows the INSERT affected, which is 1
                    ' when a single-row VALUES insert succeeds.
                    iAnzahlDetailV = oInsertCmdDETAILV.ExecuteNonQuery
                    ' Anything other than exactly one inserted row throws. That rolls back the
                    ' whole loop, including contracts that were already processed.
                    If iAnzahlDetailV <> 1 Then
                        ' The thrown message reaches the inner Catch, which rolls back, logs it
                        ' with its own text and sets Fehler.
                        Throw New Exception("DetailVersicherung wurde nicht angelegt")
                    End If

                    ' Jet takes GUID literals in the form {Guid
                    ' {xxxxxxxx-xxxx-xxxx-xxxx-xxxxxxxxxxxx}}. Guid.ToString and a DataRow GUID
                    ' both give the bare 36-character form, so the outer braces are added here. A
                    ' count of 0 means the contract ID from the select was not found.
                    Dim iAnzahl As Integer = Class_DBCmd.db_ExecuteNonQuery("Update Vertrag SET ID__Vertragsdetails={Guid {" & guidDetail.ToString & "}} WHERE ID={Guid {" & dr.Item("ID").ToString & "}}", oDB.Conn, otrans)
                    If iAnzahl = 0 Then
                        Throw New Exception("Vertrag wurde nicht aktualisiert")
                    End If

                    ' guid2 is drawn fresh for every contract, just like guidDetail, so no two
                    ' migrated Versicherung rows share a key.
                    Dim guid2 As New Guid
                    guid2 = Guid.NewGuid
                    sqlins = "INSERT INTO Versicherung " &
                            "(ID, ID__idVertrag, lon_Versicherungsart, wae_VersSumme1, wae_VersSumme2, wae_VersSumme3, jn__Pauschal, txt_Deckung, txt_Leistungsintervall, jn__VSunbegrenzt, dbl_Dynamik, byt_lfdNr, txt_Selbstbeteiligung, txt_Tarif, wae_Beitrag, txt_Bemerkung, wae_Leistung, dat_LeistungBis, lon_Progression, jn__BeitragsfreiBeiLeistung) " &
                            "VALUES (@ID, @idVertrag, @Versicherungsart, @VersSumme1, @VersSumme2, @VersSumme3, @Pauschal, @Deckung, @Leistungsintervall, @VSunbegrenzt, @Dynamik, @lfdNr, @Selbstbeteiligung, @Tarif, @Beitrag, @Bemerkung, @Leistung, @LeistungBis, @Progression, @BeitragsfreiBeiLeistung)"
                    Dim oInsertCmdV As New OleDb.OleDbCommand(sqlins, oDB.Conn)
                    oInsertCmdV.Transaction = otrans
                    With oInsertCmdV.Parameters
                        ' guid2 is the Versicherung row's own key. The link runs from Versicherung
                        ' to Vertrag through ID__idVertrag, while the contract points to its
                        ' detail row the other way, through ID__Vertragsdetails.
                        .Add("@ID", OleDb.OleDbType.Guid).Value = guid2
                        .Add("@idVertrag", OleDb.OleDbType.Guid).Value = VorN(dr.Item("ID"))
                        ' The insurance kind copies the contract's lon_VArt, so every migrated row
                        ' carries a code starting with 6.
                        .Add("@Versicherungsart", OleDb.OleDbType.Integer).Value = VorN(dr.Item("lon_VArt"))
                        ' The three insured sums start as Null. Apart from the copied designation
                        ' and kind, the migrated line carries only defaults: False flags, empty
                        ' texts and Null amounts.
                        .Add("@VersSumme1", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@VersSumme2", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@VersSumme3", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        ' The three BIT flags Pauschal, VSunbegrenzt and BeitragsfreiBeiLeistung
                        ' are written as False, not Null.
                        .Add("@Pauschal", OleDb.OleDbType.Boolean).Value = False
                        ' The contract designation becomes the coverage text. txt_Deckung was
                        ' created as VARCHAR(100), so longer designations do not fit.
                        .Add("@Deckung", OleDb.OleDbType.VarChar).Value = VorN(dr.Item("txt_Vertragsbezeichnung"))
                        .Add("@Leistungsintervall", OleDb.OleDbType.VarChar).Value = ""
                        .Add("@VSunbegrenzt", OleDb.OleDbType.Boolean).Value = False
                        .Add("@Dynamik", OleDb.OleDbType.Double).Value = System.DBNull.Value
                        ' Each migrated contract gets a single insurance line, numbered 1.
                        ' byt_lfdNr is a TINYINT, which in Jet holds 0 to 255.
                        .Add("@lfdNr", OleDb.OleDbType.UnsignedTinyInt).Value = 1
                        .Add("@Selbstbeteiligung", OleDb.OleDbType.VarChar).Value = ""
                        .Add("@Tarif", OleDb.OleDbType.VarChar).Value = ""
                        ' The premium and the benefit amount start as Null, as do the dynamics,
                        ' the benefit end date and the progression.
                        .Add("@Beitrag", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@Bemerkung", OleDb.OleDbType.VarChar).Value = ""
                        .Add("@Leistung", OleDb.OleDbType.Currency).Value = System.DBNull.Value
                        .Add("@LeistungBis", OleDb.OleDbType.Date).Value = System.DBNull.Value
                        .Add("@Progression", OleDb.OleDbType.BigInt).Value = System.DBNull.Value
                        .Add("@BeitragsfreiBeiLeistung", OleDb.OleDbType.Boolean).Value = False
                    End With
                    Dim iAnzahlV As Integer
                    iAnzahlV = oInsertCmdV.ExecuteNonQuery
                    ' As with the detail row, a count other than 1 aborts and rolls back every
                    ' contract in this loop.
                    If iAnzahlV <> 1 Then
                        Throw New Exception("Versicherung wurde nicht angelegt")
                    End If

                    ' The prefix 603010 matches Rentenversicherung Bund (603010000) and the
                    ' pension sub-kinds 603010100 to 603010900 added to the lists in the first
                    ' block.
                    If dr.Item("lon_VArt").ToString.StartsWith("603010") Then
                        ' Three rows with lfdNr 2, 3 and 4 are stored for the same customer,
                        ' contract and owner. ID is set back to Guid.Empty before the second and
                        ' third save, and all three saves use otrans, so they roll back together
                        ' with the loop.
                        Dim RV As New cTermine_Stand2100DB10
                        With RV
                            ' The extra rows use lfdNr 2, 3 and 4; no row with lfdNr 1 is created
                            ' through this object.
                            .lfdNr = 2
                            ' idKunde, idVertrag and PersNr are taken straight from the contract
                            ' row: ID__idKunde, ID and byt_Vertragseigner.
                            .idKunde = dr.Item("ID__idKunde")
                            .idVertrag = dr.Item("ID")
                            .manuell = False
                            .PersNr = dr.Item("byt_Vertragseigner")
                            ' sText is empty for all three rows, because it is set once before the
                            ' first save and not changed between saves.
                            .sText = ""
                            ' Neuanlage is passed on every save, so each of the three calls is a
                            ' new record, not a change to the one before.
                            .DatenSpeichernInDB(M_Prog.eAenderArt.Neuanlage, otrans)
                            .ID = Guid.Empty
                            .lfdNr = 3
                            .DatenSpeichernInDB(M_Prog.eAenderArt.Neuanlage, otrans)
                            .ID = Guid.Empty
                            .lfdNr = 4
                            .DatenSpeichernInDB(M_Prog.eAenderArt.Neuanlage, otrans)
                        End With
                        ' A new object is created for each pension contract, so neither lfdNr nor
                        ' ID carries over from one contract to the next.
                        RV = Nothing
                    End If
                Next

                ' After this commit, every contract whose code starts with 6 has dialog 23, a
                ' detail row it points to and one Versicherung line. Pension contracts also have
                ' the three extra rows.
                otrans.Commit()
                If oDB.Conn.State <> ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
            Catch ex As Exception
                ' Only the work of this second transaction is undone. The tables, columns and list
                ' data committed by the first block stay in place, and the version number stays at
                ' 9 because the bump below is skipped.
                otrans.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
                Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 9 auf 10, aber erst beim Schreiben der Daten")
                ' Leaving here also skips the ini change, the pension data conversion, the admin
                ' user and the list transfers at the end. The changes committed by the first block
                ' stay as they are.
                Fehler = True
                Exit Sub
            End Try
            ' Versionsnr hochzählen, wenn Datenbank aktualisiert wurde
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=10 WHERE int_LfdNr=17", oDB.Conn)

            ' This line is reached only if the version update returned without an exception. The
            ' message adds the database path returned by Get_DBPfadDatei.
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 9 auf Vers. 10 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            ' After this Catch, the method continues with the steps below, and they run whether or
            ' not this block succeeded.
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_9_10")
        End Try

        Try
            ' Gives every existing document a defined False in the column added in the first
            ' block. It runs even if the earlier stages failed.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Dokumente SET jn__anKunde=False", oDB.Conn)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "DBakt_9_10 > VermVerb > lon_Whrg = 0 setzen")
        End Try

        ' This Class_Datei object is used only for the single INI write below and is released
        ' right after it.
        Dim ini As New Class_Datei
        ' db.ini erweitern
        Try
            ' Adds the setting saveohnedok = 0 in section datensicherung of db.ini in the standard
            ' database folder. A failure is only logged.
            ini.INIWrite(System.IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveohnedok", "0")
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "DBakt_9_10 > db.ini erweitern")
        End Try
        ini = Nothing

        ' Bei mehreren Anlagen im Depot: vorhandene lon_Whrg eliminieren
        Try
            ' CStr lets LIKE test the code's leading digits. Only rows whose code starts 70201 or
            ' 105 keep their currency; every other row gets 0.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE VermVerb SET lon_Whrg=0 WHERE CSTR(lon_Art) not like '70201%' AND CSTR(lon_Art) not like '105%'", oDB.Conn)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "DBakt_9_10 > VermVerb > lon_Whrg = 0 setzen")
        End Try
        ' Values are copied one to one, so a liquidity of 3 becomes investment period 3, which
        ' matches the list entry '1-3 Jahre'. A Null liquidity gives a Null period.
        Try
            ' Each existing row takes its investment period from its liquidity value.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE VermVerb SET byt_Anlagedauer=byt_Liquiditaet", oDB.Conn)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "DBakt_9_10 > VermVerb > SET byt_Anlagedauer=byt_Liquidität")
        End Try

        ' Rentenversicherung staatlich: Regelaltersgrenze Textdatum in Datumsdatum ändern
        ' Detaildaten ggf. ergänzen
        Dim DT As New Class_DBTabelle("Vertrag", oDB.Conn)
        ' Pension contracts are read again. When the second transaction has committed,
        ' ID__Vertragsdetails of each row points to the detail row created there. If the ADOX
        ' block failed instead, that transaction never ran, and the detail updates below may match
        ' no row.
        DT.DT_aus_DB_fuellen("SELECT * FROM Vertrag WHERE cStr(lon_VArt) like '603010%'", otrans)
        ' Each update in this loop runs without a transaction, so it commits on its own. Nothing
        ' here catches a failure inside the loop, so contracts processed before it stay changed.
        For Each dr As DataRow In DT.Get_DT.Rows
            ' The prefix test repeats the LIKE '603010%' filter on the digits of the Long, so only
            ' pension codes pass, including the sub-kinds 603010100 to 603010900.
            If dr.Item("lon_VArt").ToString.StartsWith("603010") Then
                ' RV-allg-ges (BUND)
                If IsDate(dr.Item("txt_Vertragsart1")) Then
                    ' IsDate and CDate both parse with the current culture, so the text counts as
                    ' a date only if that culture accepts it. The result of DatumInSQL is placed
                    ' directly after the equals sign.
                    sSQL = "UPDATE DetailVersicherung SET dat_Regelaltersgrenze=" & DatumInSQL(CDate(dr.Item("txt_Vertragsart1").ToString)) & " WHERE ID = {Guid {" & dr.Item("ID__Vertragsdetails").ToString & "}}"
                    Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn)
                End If
                ' Rentenzahlungen gestuft
                Dim zeile() As String = dr.Item("txt_Vertragsart2").ToString.Split("|"c)
                ' Length 3 means exactly two separators. With any other count all three amounts
                ' are skipped, but the text fields are still cleared below.
                If zeile.Length = 3 Then
                    ' Each of the three parts is checked on its own. For "800|x|1100", the first
                    ' and third amounts are written and the middle one stays Null.
                    If IsNumeric(zeile(0)) Then
                        ' ToString uses the current culture's decimal comma, while Jet SQL needs a
                        ' point. 1200.5 becomes "1200,5" and then "1200.5".
                        sSQL = "UPDATE DetailVersicherung SET wae_RenteErwMindg=" & CDbl(zeile(0)).ToString.Replace(",", ".") & " WHERE ID = {Guid {" & dr.Item("ID__Vertragsdetails").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn)
                    End If
                    If IsNumeric(zeile(1)) Then
                        sSQL = "UPDATE DetailVersicherung SET wae_RenteOhneWE=" & CDbl(zeile(1)).ToString.Replace(",", ".") & " WHERE ID = {Guid {" & dr.Item("ID__Vertragsdetails").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn)
                    End If
                    If IsNumeric(zeile(2)) Then
                        sSQL = "UPDATE DetailVersicherung SET wae_RenteMitWE=" & CDbl(zeile(2)).ToString.Replace(",", ".") & " WHERE ID = {Guid {" & dr.Item("ID__Vertragsdetails").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn)
                    End If
                End If
                ' Both text fields are emptied once they have been read, whether or not their
                ' contents could be converted.
                Class_DBCmd.db_ExecuteNonQuery("UPDATE Vertrag SET txt_Vertragsart1='', txt_Vertragsart2='' WHERE ID = {Guid {" & dr.Item("ID").ToString & "}}", oDB.Conn)
            End If
        Next

        ' Bei Rentenversicherung staatlich: EinAus: Ein- und Auszahlungsbeträge korrigieren auf 1 Monatsbetrag
        oDB.Conn.Open()
        ' BeginTransaction needs an open connection, so the transaction starts only after the
        ' connection is reopened on the line before.
        otrans = oDB.Conn.BeginTransaction
        Try
            Dim DT2 As New Class_DBTabelle("EinAus", oDB.Conn)
            ' Selects one-day entries (dat_ab = dat_bis) with a non-zero amount on contracts of
            ' kind 102010200. The inner join to Vertragspartner skips contracts without a partner.
            sSQL = " SELECT Vertrag.lon_VArt, Vertrag.ID__Vertragspartner, Vertrag.byt_Vertragseigner, Vertrag.txt_Vertragsnummer, " &
                " EinAus.*, Vertragspartner.txt_Firma1 " &
                " FROM ((EinAus INNER JOIN Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID) INNER JOIN " &
                " Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " &
                " WHERE Vertrag.lon_VArt = 102010200 AND EinAus.wae_Betrag <> 0 " &
                " AND dat_ab = dat_bis "
            ' The select runs through otrans on the connection DT2 was built with. It sees the
            ' committed results of every earlier stage.
            DT2.DT_aus_DB_fuellen(sSQL, otrans)
            For Each dr As DataRow In DT2.Get_DT.Rows
                ' Each EinAus row gets a new object, so no value carries over from the previous
                ' row.
                Dim EinAusZahlung As New cEinAusEinzeln_Stand2100DB10
                With EinAusZahlung
                    ' ID__idKunde comes from EinAus.*, while Byt_Vertragseigner comes from the
                    ' Vertrag columns of the select. A DataRow looks up column names without
                    ' regard to case when the name is unique, so the capital B still finds
                    ' byt_Vertragseigner.
                    .idKunde = dr.Item("ID__idKunde")
                    .Inhaber = dr.Item("Byt_Vertragseigner")
                    ' idFremd is the contract the EinAus row belongs to, and Art keeps the row's
                    ' own lon_Art unchanged.
                    .idFremd = dr.Item("ID__VERTRAG")
                    .einaus = dr.Item("jn__EinAus")
                    .Art = dr.Item("lon_Art")
                    ' The designation is cut to 30 characters before it is saved.
                    .Bezeichnung = Left(dr.Item("txt_Bezeichnung").ToString, 30)
                    ' With currency EUR and rate 1, the same amount is used for all three amount
                    ' fields.
                    .eBrutto = dr.Item("wae_Betrag")
                    .Brutto = dr.Item("wae_Betrag")
                    .wBrutto = dr.Item("wae_Betrag")
                    ' txt_sonstiges held the net amount as text. Non-numeric text gives 0.
                    .Netto = If(IsNumeric(dr.Item("txt_sonstiges").ToString), CDbl(dr.Item("txt_sonstiges").ToString), 0)
                    .waehrung = "EUR"
                    .WKurs = 1
                    ' dat_AB and dat_bis are equal for every selected row, so either one yields
                    ' the same date.
                    .Datum = dr.Item("dat_AB")
                    ' The partner's txt_Firma1 is only available through the inner join with
                    ' Vertragspartner, and idKI takes the matching partner ID.
                    .sKI = dr.Item("txt_Firma1")
                    .idKI = dr.Item("ID__Vertragspartner")
                    ' The contract number becomes the account number of the new payment record.
                    .sKontoNr = dr.Item("txt_Vertragsnummer")
                    ' Saved under otrans, so every new record rolls back together if any row
                    ' fails.
                    .DatenSpeichernInDB(M_Prog.eAenderArt.Neuanlage, otrans)
                End With

                sSQL = " DELETE FROM EinAus WHERE ID={Guid {" & dr.Item("ID").ToString & "}}"
            Next
            otrans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            otrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 9 auf 10, EinAus-EinAusEinzeln")
            ' Leaving here skips the zero-amount cleanup, the admin user and the calls at the end.
            ' If the earlier stages succeeded, the version number is already 10 at this point.
            Fehler = True
            Exit Sub
        End Try


        ' EinAus-Satz Rentenversicherung gesetzlich löschen, wenn BetragsFeld = 0,00 --> stammt von MBF-Import
        oDB.Conn.Open()
        ' This stage follows the same pattern as the one before: reopen the connection, begin a
        ' transaction, read the IDs, delete, commit.
        otrans = oDB.Conn.BeginTransaction

        Try
            Dim DT3 As New Class_DBTabelle("EinAus", oDB.Conn)
            ' '60301%' matches any code with these five leading digits, which covers 603010000 and
            ' all its sub-kinds.
            sSQL = " SELECT EinAus.ID " &
                " FROM (EinAus INNER JOIN Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID) " &
                " WHERE CSTR(Vertrag.lon_VArt) like '60301%' AND EinAus.wae_Betrag=0"
            DT3.DT_aus_DB_fuellen(sSQL, otrans)
            ' The IDs are read first and then deleted one by one inside the same transaction, so a
            ' failure keeps every row.
            For Each dr As DataRow In DT3.Get_DT.Rows
                sSQL = " DELETE FROM EinAus WHERE ID={Guid {" & dr.Item("ID").ToString & "}}"
                Class_DBCmd.db_ExecuteNonQuery(sSQL, oDB.Conn, otrans)
            Next
            otrans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            otrans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 9 auf 10, EinAus-ges.RV")
            ' As in the stage before, Fehler is set and the Sub ends. The version number has
            ' already become 10 if the second transaction and the bump succeeded.
            Fehler = True
            Exit Sub
        End Try

        ' The admin user is inserted in its own Try. Any exception is only logged, and the method
        ' still goes on to the list transfers and the check at the end.
        Try
            'NEU UserDaten
            ' Benutzerkennwort und Nutzerrechte übergeben....und zwar:
            ' beim erstmaligen Öffnen gibt es die Eingabe: 
            ' Vorname: admin
            ' Name: admin
            ' Hauptuser True
            ' Admin: True
            ' Rechte: 0
            ' ID GUID

            sSQL = "INSERT INTO Benutzer (ID, jn__HerrFrau, txt_Name, txt_Vorname, jn__HauptUser, jn__Admin, byt_Rechte, txt_pw, jn__geloescht) " &
                "VALUES (@ID, @HerrFrau, @Name, @Vorname, @HauptUser, @Admin, @Rechte, @pw, @geloescht)"
            ' This command gets no transaction because the connection is opened just for this
            ' insert and no transaction is pending on it.
            Dim oInsertCmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)

            ' The nine parameters are added in the order of the nine placeholders, which is the
            ' order of the column list.
            With oInsertCmd.Parameters
                ' A new GUID is drawn on every run, so running this step twice would give two
                ' admin rows with different IDs.
                .Add("@ID", OleDb.OleDbType.Guid).Value = System.Guid.NewGuid
                .Add("@HerrFrau", OleDb.OleDbType.Boolean).Value = True
                .Add("@Name", OleDb.OleDbType.VarChar).Value = "admin"
                .Add("@Vorname", OleDb.OleDbType.VarChar).Value = "admin"
                .Add("@HauptUser", OleDb.OleDbType.Boolean).Value = True
                .Add("@Admin", OleDb.OleDbType.Boolean).Value = True
                .Add("@Rechte", OleDb.OleDbType.UnsignedTinyInt).Value = 0
                ' The password value is a fixed literal and is written as given.
                .Add("@pw", OleDb.OleDbType.VarChar).Value = "cvVuWbQw4FFPim3ljgpuziGQjU4Kdx4Gesh20lUpkkY="
                .Add("@geloescht", OleDb.OleDbType.Boolean).Value = False
            End With

            ' The connection is opened only now, after the command has been built against it; a
            ' command needs an open connection only when it runs.
            oDB.Conn.Open()
            Dim iAnzahlV As Integer = oInsertCmd.ExecuteNonQuery
            ' A count of 0 is only logged. It does not set Fehler and does not stop the steps that
            ' follow.
            If iAnzahlV = 0 Then
                ' This overload receives only the text, because no exception exists when the
                ' insert merely reports zero rows.
                Class_Fehler.Fehler("Fehler beim Befüllen der Benutzertabelle bei der Datenbankaktualisierung")
            End If
            oDB.Conn.Close()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler beim Befüllen der Benutzertabelle bei der Datenbankaktualisierung")
        End Try

        ' These calls run unconditionally, after the version bump and whether or not the admin
        ' user was created.
        Uebernahme_VersRisikoArt()
        ' Uebernahme_Zuordnungen runs after Uebernahme_VersRisikoArt. This method checks the
        ' outcome of neither call.
        Uebernahme_Zuordnungen()

        ' db_ini_ergaenzen runs after the saveohnedok setting was written to db.ini above.
        db_ini_ergaenzen()

        ' Alleinerziehende umstellen auf neuen Text 150422 - erst nach Uebernahme (150216) der Listen
        Dim s As String = ""
        Dim objAlle As New Class_Pruefung_Alleinerziehende
        ' This runs after the list changes of this upgrade because it works with the new list
        ' texts.
        objAlle.Alleinerziehende_Pruefen(True, s)
        ' s is reset after the check, and this method never reads what Alleinerziehende_Pruefen
        ' left in it.
        objAlle = Nothing
        s = Nothing
        'OK...fertig

    End Sub

End Class
End Namespace
