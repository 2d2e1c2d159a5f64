' Upgrades an existing Jet database from schema version 1 to version 2 in two phases. First, ADOX
' works through a separate late-bound ADODB connection to add and remove columns in Termine,
' EinAus and WP. Next, a long series of SQL statements runs through Class_DBCmd.db_ExecuteNonQuery
' on oDB.Conn inside one OleDbTransaction. These fill NULLs, rebuild lookup lists in Listen and
' Listenkategorie, rewrite fund and pension entries in VNR, add settings to Daten and set currency
' data in Laender, then write the new version number before committing. Only after that commit
' does a second phase load EinAus into a Class_DBTabelle, compute each row's yearly amount from
' its amount and interval, and save it back. A failure in the first phase rolls back the
' transaction and sets the Fehler flag; a failure in the second is only reported.
Imports vermoegensbilanz.DBVariablen
Imports vermoegensbilanz.Kernel_Haupt
Imports vermoegensbilanz.Class_KfmRechnen
Imports vermoegensbilanz.Class_Allgemein
Imports System.Data.OleDb
Imports vermoegensbilanz.Listen

Namespace DB


    Partial Public Class Class_DB_aktualisieren

        ''' <summary>
        ''' Runs the version 1 to 2 migration and expects the v1 schema. ADOX raises an error when
        ''' Append adds a column that already exists or Delete names a missing one, and any such
        ''' error lands in the Catch, which rolls back and sets Fehler. The method returns nothing,
        ''' so callers learn of failure only through Fehler.
        ''' </summary>
        Private Sub DBAkt_1_2()

            ' ADOX.Catalog cannot work on an OleDbConnection, so a second, late-bound ADODB
            ' connection with the same connection string carries the schema changes. Schema
            ' changes made through it are not part of Trans.
            Dim Cat As New ADOX.Catalog
            Dim acnX = CreateObject("ADODB.Connection")
            acnX.ConnectionString = oDB.Conn.ConnectionString

            ' Closes and reopens the shared connection so it is in a known open state.
            ' BeginTransaction needs an open connection, and every later db_ExecuteNonQuery call
            ' passes this Trans, so all data changes commit or roll back together.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            oDB.Conn.Open()
            Dim Trans As OleDbTransaction = oDB.Conn.BeginTransaction

            Try
                ' acnX is opened inside the Try so that a failed open is handled by the Catch,
                ' which closes acnX only when its State is not 0 (adStateClosed).
                acnX.Open()

                Cat.ActiveConnection = acnX

                'Memo-Feld für involvierte Vermögensobjekte in Termine
                Dim tbl As New ADOX.Table
                ' Termine gets a new variable-length Unicode text column of 50 characters.
                tbl = Cat.Tables("Termine")
                Dim col_txt_vwzweck As New ADOX.Column
                With col_txt_vwzweck
                    .ParentCatalog = Cat
                    .Name = "txt_vwzweck"
                    .Type = ADOX.DataTypeEnum.adVarWChar
                    .DefinedSize = 50
                End With
                tbl.Columns.Append(col_txt_vwzweck)
                With tbl.Columns("txt_vwzweck")
                    ' The Jet-specific "Allow Zero Length" property is set after Append, through
                    ' the table's own Columns collection, so the column accepts empty strings as
                    ' well as NULL.
                    .Properties("Jet OLEDB:Allow Zero Length").Value = True 'Wert stammt aus 97-treier
                End With

                'Tabelle EinAus
                Dim wae_Steuerbrutto_a As New ADOX.Column
                Dim tblEinaus_a As New ADOX.Table
                ' tblEinaus_a through TblEinaus_d all end up referring to the same EinAus table in
                ' the catalog. The New instance each one is declared with is replaced at once by
                ' Cat.Tables("EinAus").
                tblEinaus_a = Cat.Tables("EinAus")
                With wae_Steuerbrutto_a
                    .ParentCatalog = Cat
                    ' wae_Steuerbrutto is a Double column with no size. The comment below covers
                    ' databases where this column once existed and was then removed.
                    .Name = "wae_Steuerbrutto"
                    .Type = ADOX.DataTypeEnum.adDouble 'double
                End With
                '  Wenn diese Spalte in einer älteren Datenbank bereits aus Versehen angelegt, 
                ' dann aber wieder gelöscht wurde, 
                'dann fehlt die Eigenschaft i.d.TabellenEinaus, sie muss dann hinzugefügt werden
                tblEinaus_a.Columns.Append(wae_Steuerbrutto_a)

                Dim tblEinaus_b As New ADOX.Table
                tblEinaus_b = Cat.Tables("EinAus")
                Dim wae_jahrBetrag_b As New ADOX.Column
                With wae_jahrBetrag_b
                    .ParentCatalog = Cat
                    .Name = "wae_jahrBetrag"
                    .Type = ADOX.DataTypeEnum.adDouble 'double
                End With
                ' wae_jahrBetrag is the column that the second phase of this method fills with the
                ' yearly amount. wae_jahrNetto is added alongside it but is not computed here.
                tblEinaus_b.Columns.Append(wae_jahrBetrag_b)

                Dim tblEinaus_c As New ADOX.Table
                tblEinaus_c = Cat.Tables("EinAus")
                Dim wae_jahrNetto_c As New ADOX.Column
                With wae_jahrNetto_c
                    .ParentCatalog = Cat
                    .Name = "wae_jahrNetto"
                    .Type = ADOX.DataTypeEnum.adDouble 'double
                End With
                tblEinaus_c.Columns.Append(wae_jahrNetto_c)

                Dim TblEinaus_d As New ADOX.Table
                TblEinaus_d = Cat.Tables("EinAus")
                ' The two monthly columns are dropped. If either is absent, ADOX raises an error
                ' and the whole upgrade goes to the Catch.
                TblEinaus_d.Columns.Delete("wae_monBetrag")
                TblEinaus_d.Columns.Delete("wae_monNetto")


                'Tabelle WP
                Dim tblWP As New ADOX.Table
                tblWP = Cat.Tables("WP")
                ' The same rule applies to WP: this column must exist in a v1 database, or the
                ' migration aborts.
                tblWP.Columns.Delete("dbl_aktKursWaehrung")


                ' These updates must come after the ADOX step, because wae_Steuerbrutto,
                ' wae_jahrBetrag and wae_jahrNetto exist only once the columns above are appended.
                ' Replacing NULL with 0 lets later arithmetic and comparisons treat every row
                ' alike.
                Class_DBCmd.db_ExecuteNonQuery("Update EinAus Set dbl_Quellensteuersatz = 0 where dbl_Quellensteuersatz IS NULL", oDB.Conn, Trans)
                Class_DBCmd.db_ExecuteNonQuery("Update EinAus Set wae_Steuerbrutto = 0 where wae_Steuerbrutto IS NULL", oDB.Conn, Trans)


                Class_DBCmd.db_ExecuteNonQuery("Update EinAus Set wae_jahrBetrag = 0 where wae_jahrbetrag IS NULL", oDB.Conn, Trans)
                Class_DBCmd.db_ExecuteNonQuery("Update EinAus Set wae_jahrNetto = 0 where wae_jahrNetto IS NULL", oDB.Conn, Trans)

                ' byt_ArtBerechnung is not appended above, so it must already exist in the v1
                ' table; here it is only normalised from NULL to 0.
                Class_DBCmd.db_ExecuteNonQuery("Update EinAus Set byt_ArtBerechnung = 0 where byt_ArtBerechnung IS NULL", oDB.Conn, Trans)


                ' The schema work is finished, so the ADODB connection is closed here. Everything
                ' below runs only through oDB.Conn and Trans.
                acnX.Close()

                '--------------------------------------------
                'Eine neue Liste importieren und Fonds versch. Arten einfügen.
                Dim strSQLAnw As String = ""

                ' Inserts a new 'Fonds' entry into category 11500 at position 16 and then moves
                ' the existing 'Fonds-Ansparen' entry to 17, so the two appear in that order.
                strSQLAnw = "INSERT INTO Listenkategorie (lon_KatNr, txt_Kategorie, txt_Text, byt_Nr, byt_Dialog, txt_Beschreibung) " & _
                "VALUES (11500, 'Wertpapiere','Fonds', 16, 18, 'Beachten Sie, dass Sie zur Anlage von Fonds ein Depot benötigen. Ggf. zuvor ein Depot anlegen')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE Listenkategorie SET byt_Nr = 17 WHERE lon_KatNr=11500 AND txt_Text='Fonds-Ansparen' "
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)


                ' WPArtFonds is cleared first so that the thirteen inserts below form the complete
                ' list. byt_Nr gives the display order 1 to 13, and each lon_IdentNr equals the
                ' VNR number inserted further down for the same fund type.
                strSQLAnw = "DELETE FROM Listen WHERE txt_kategorie='WPArtFonds'"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                '"Geldmarktfonds", "Rentenfonds", "steueroptimierter Rentenfonds", "Aktienfonds", "Indexfonds" (nicht : nur ETF's), "offene Immobilienfonds", "gemischter Fonds", "AS-Fonds", "Dachfonds" oder "Hedge-Fonds" oder "sonstige"
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Geldmarktfonds', 1, 105030100)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Rentenfonds', 2, 105030200)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Rentenfonds steueropt.', 3, 105030201)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Aktienfonds', 4, 105030300)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Indexfonds', 5, 105030400)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Indexfonds (ETF)', 6, 105030401)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'offene Immobilienfonds', 7, 105030500)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Reits (Immofonds)', 8, 105030501)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'gemischte Fonds', 9, 105030600)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'AS-Fonds', 10, 105030601)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Dachfonds', 11, 105030700)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'Hedge Fonds', 12, 105030800)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFonds', 'sonstige Fonds', 13, 105039900)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' WPArtFondsAnsparen mirrors WPArtFonds entry by entry, with the same texts and
                ' byt_Nr but lon_IdentNr taken from the 10504xxxx block instead of 10503xxxx. For
                ' example, 'Aktienfonds' is 105030300 in one list and 105040300 in the other. No
                ' delete precedes these inserts, so any existing rows of this category stay in
                ' place.
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Geldmarktfonds', 1, 105040100)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Rentenfonds', 2, 105040200)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Rentenfonds steueropt.', 3, 105040201)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Aktienfonds', 4, 105040300)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Indexfonds', 5, 105040400)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Indexfonds (ETF)', 6, 105040401)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'offene Immobilienfonds', 7, 105040500)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Reits (Immofonds)', 8, 105040501)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'gemischte Fonds', 9, 105040600)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'AS-Fonds', 10, 105040601)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Dachfonds', 11, 105040700)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'Hedge Fonds', 12, 105040800)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('WPArtFondsAnsparen', 'sonstige Fonds', 13, 105049900)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Entsprechend VNR ergänzen bzw. bereinigen
                'Zunächst alle Fonds-VNR löschen

                strSQLAnw = "DELETE FROM VNR WHERE lon_VNr > 105030000 AND lon_VNr <= 105049900"
                ' The condition 105030000 < lon_VNr <= 105049900 covers both fund blocks, from
                ' 105030100 up to and including 105049900. Old fund numbers are therefore removed
                ' before the 26 rows below recreate them with their new texts.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' Each VNR number here equals the lon_IdentNr of the WPArtFonds row with the same
                ' text, keeping the two tables aligned.
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030100, 'Geldmarktfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030200, 'Rentenfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030201, 'Rentenfonds steueropt.')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030300, 'Aktienfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030400, 'Indexfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030401, 'Indexfonds (ETF)')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030500, 'offene Immobilienfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030501, 'Reits (Immofonds)')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030600, 'gemischte Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030601, 'AS-Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030700, 'Dachfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105030800, 'Hedgefonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105039900, 'sonstige Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' The savings-plan block follows the same pattern. Its texts carry the prefix
                ' 'Fondsssparen mit', and its numbers equal the WPArtFondsAnsparen idents.
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040100, 'Fondsssparen mit Geldmarktfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040200, 'Fondsssparen mit Rentenfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040201, 'Fondsssparen mit Rentenfonds steueropt.')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040300, 'Fondsssparen mit Aktienfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040400, 'Fondsssparen mit Indexfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040401, 'Fondsssparen mit Indexfonds (ETF)')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040500, 'Fondsssparen mit offene Immobilienfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040501, 'Fondsssparen mit Reits (Immofonds)')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040600, 'Fondsssparen mit gemischte Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040601, 'Fondsssparen mit AS-Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040700, 'Fondsssparen mit Dachfonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105040800, 'Fondsssparen mit Hedgefonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (105049900, 'Fondsssparen mit sonstigen Fonds')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)


                'Beim Kauf Einzelaktie: Unterscheidung Erstkauf (VNr 105020100) oder Bestandserweiterung (VNr 105020200)
                ' Bestandserweiterung raus
                strSQLAnw = "UPDATE VNR SET txt_VBezeichnung='Aktien' WHERE lon_VNr=105020100"
                ' 105020100 becomes the general 'Aktien' entry, and 105020200 and 105020400 are
                ' removed from VNR. The ArtAktien row in Listen with ident 105020400 is deleted
                ' right after, so the list offers no number that VNR no longer holds.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "DELETE FROM VNR WHERE lon_VNr=105020200"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "DELETE FROM VNR WHERE lon_VNr=105020400"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                'Die kumulativ kapitalisierenden Fonds als Art Aktien sind verschwunden. Dafür besteht die Möglichkeit einer Auschüttung in der T-Bewegung.
                'einfache Fonds (Wertpapiere + Ansparen) erhalten als Fonds einmal Erträge. Als Termin trägt man Rücklagemaßnahmen ein, und nehmen sie Ansparaktion auf ein bestehendes Wertpapier vor.
                strSQLAnw = "DELETE FROM Listen WHERE txt_Kategorie='ArtAktien' AND lon_IdentNr=105020400"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)


                'Steuer-Einstellungen
                strSQLAnw = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) VALUES (31, 'ZAST-Abzug',1,'0=nein 1=ja')"
                ' Adds two settings rows, numbered 31 and 32, both defaulting to 1. Their
                ' Bemerkung text records that 0 means no and 1 means yes.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) VALUES (32, 'EA-Anzeige monatlich',1,'0=nein 1=ja')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'LV-Arten reduzieren
                '"Kapitallebensversicherung", "Risikolebensversicherung", "Rentenversicherungsvertrag" und "Leibrentenversicherungsvertrag" -> "Rentenversicherung"
                'Datenbank aktualisieren
                strSQLAnw = "DELETE FROM Listenkategorie WHERE Lon_KatNr=11400 AND txt_text='Risikolebensversicherung'"
                ' Removes 'Risikolebensversicherung' from both category 11400 and the LVArt1 list,
                ' keeping the two lookups consistent. It then clears byt_Dialog on the 11100
                ' entries that used dialog 7.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "DELETE FROM Listen WHERE txt_Kategorie='LVArt1' AND txt_text='Risikolebensversicherung'"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE Listenkategorie SET byt_Dialog=NULL WHERE lon_KatNr=11100 AND byt_Dialog=7 "
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Bausparguthaben und Beteiligungen unter Vermögensliste aus Liste raus
                ' User die darunter Vermögensobjekte angelegt haben, müssen auf sonst. Vermögen reagieren lassen
                strSQLAnw = "DELETE FROM Listenkategorie WHERE Lon_KatNr=11000 AND txt_text='Bausparguthaben'"
                ' Only the category rows are removed. Objects already filed under these categories
                ' are not touched by this code.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "DELETE FROM Listenkategorie WHERE Lon_KatNr=11000 AND txt_text='Beteiligungen'"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Sparbuch klingt irrefürend, aus besser Sparkonto
                strSQLAnw = "UPDATE Listenkategorie SET txt_Text='Sparkonto', txt_Beschreibung='normales Sparkonto' WHERE lon_KatNr=11100 AND byt_Dialog=16 AND byt_Nr=5"
                ' The row is matched by category, dialog and position together, so only the single
                ' entry 11100/16/5 is renamed.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' Deletes only the 12000 entry that matches all of lon_VNr 24, lon_identNr 24 and
                ' byt_Dialog 4.
                strSQLAnw = "DELETE FROM Listenkategorie WHERE Lon_KatNr=12000 AND lon_VNr=24 AND lon_identNr=24 AND byt_Dialog=4"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Anlage- Listenanpassung gem. Zielbestrebungen
                '"Zahlungsverkehrt, Liquidität" (1), "eiserne Reserve" (2), "zweckgebundenes Sparen" (3), "Vermögensaufbau" (4), "Altersvorsorge" (5) und "Spekulation" (6)
                strSQLAnw = "UPDATE Listen SET txt_text='Vermögensaufbau' WHERE txt_kategorie='Anlagezweck' AND byt_Nr=2 AND lon_IdentNr=2 "
                ' These three statements rename ident 2 and swap the positions of idents 2 and 3.
                ' Between the second and third statement, both rows briefly share byt_Nr 2. The
                ' Anlagezweck list is deleted and rebuilt further down, so its final contents come
                ' from those later inserts.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE Listen SET byt_Nr=2 WHERE txt_kategorie='Anlagezweck' AND lon_IdentNr=3 "
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE Listen SET byt_Nr=3 WHERE txt_kategorie='Anlagezweck' AND lon_IdentNr=2 "
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Versch LV und FSp-Ausgabe einfügen
                'ArtAusgabe löschen
                strSQLAnw = "DELETE FROM Listen WHERE txt_Kategorie='ArtAusgabe' "
                ' ArtAusgabe is replaced by two separate categories: ArtAusgabeLV with idents 181
                ' to 183, and ArtAusgabeFondssparen with idents 186 and 187.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtAusgabeLV', 'Beitrag LV', 1, 181)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtAusgabeLV', 'VL-Leistung des Arbeitgebers auf LV', 2, 182)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtAusgabeLV', 'Riesterzulage', 3, 183)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                'ArtAusgabe Fondssparen anlegen
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtAusgabeFondssparen', 'Ansparraten Fondssparen', 1, 186)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtAusgabeFondssparen', 'VL-Leistung auf Fondssparplan', 2, 187)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'SteuerErtrag hinzufügen, macht es insb. geringfügig Beschäftigten leichter, Kleinaktivitäten, z.B. auf KSK getätigte Erträge, anzugeben.
                strSQLAnw = "DELETE FROM Listen WHERE txt_Kategorie='ArtErtrag' "
                ' ArtErtrag is dropped entirely and replaced by ArtErtragSonst. Its idents 1, 11,
                ' 31 and 99 are not consecutive, so byt_Nr 1 to 4 alone gives the display order.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtErtragSonst', 'inl. Zinsertrag', 1, 1)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtErtragSonst', 'inl. Dividendenertrag', 2, 11)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtErtragSonst', 'inl. Fondsertrag', 3, 31)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('ArtErtragSonst', 'sonst. Ertrag', 4, 99)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                '"Zusatzpolice (-pension, -rente)" aufgenommen. Als Betragsart "einnahmerelevant" berücksichtigen.
                strSQLAnw = "UPDATE Listenkategorie SET byt_Dialog=21 WHERE lon_KatNr=22090 AND lon_VNr=603010000"
                ' Points the 603010000 entry in both categories, 22090 and 21500, to dialog 21.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE Listenkategorie SET byt_Dialog=21 WHERE lon_KatNr=21500 AND lon_VNr=603010000"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' Each gesRV_E ident matches a VNR number inserted below, from 603010100 to
                ' 603010900, with 'sonstige Rente' at byt_Nr 9 and ident 603010900. gesRV_A holds
                ' the two contribution kinds, with idents 1 and 2.
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'Altersrente', 1, 603010100)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'Erwerbsminderungsrente', 2, 603010200)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'Erziehungsrente', 3, 603010300)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'Witwen-/Witwer-Rente', 4, 603010400)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'Waisenrente', 5, 603010500)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_E', 'sonstige Rente', 9, 603010900)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_A', 'Pflichtversicherungsbeitrag', 1, 1)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('gesRV_A', 'Freiwillige Rentenversicherung', 2, 2)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)


                'unterliegende VNR für gesRV eingeführt
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010100, 'Gesetzl. Rentenversicherung - Altersrente')"
                ' Adds one VNR number per gesRV_E entry, each with its full description.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010200, 'Gesetzl. Rentenvers. - Erwerbsminderungsrente')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010300, 'Gesetzl. Rentenversicherung - Erziehungsrente')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010400, 'Gesetzl. Rentenversicherung - Witwen-/Witwer-Rente')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010500, 'Gesetzl. Rentenversicherung - Waisenrente')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung) VALUES (603010900, 'Gesetzl. Rentenversicherung - sonstige Rente')"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                'Ausgabe
                ' Wird direkt als Freiwillige Rentenversicherung gebucht.

                'Bezeichnung "Kosmetik" in "Frisör, Kosmetik" verändert.
                strSQLAnw = "UPDATE Listenkategorie SET txt_Text='Frisör, Kosmetik' WHERE lon_KatNr=22010 AND txt_Text='Kosmetik'"
                ' The rename affects only the 22010 row whose text is still exactly 'Kosmetik'.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'SteuerFonds neu eingefügt
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('SteuerFonds', 'inländische Erträge (ZAST, AbgSt.)', 1, 31)"
                ' In SteuerFonds, display order and idents differ: byt_Nr 2 carries ident 33 and
                ' byt_Nr 3 carries ident 32. Position and ident therefore cannot be used
                ' interchangeably.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('SteuerFonds', 'ausl. Erträge, inl. Bank (Quellensteuer u. AbgSt.)', 2, 33)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('SteuerFonds', 'ausl. Erträge, ausl. Bank (nur Quellensteuer)', 3, 32)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'EinAus ergänzen
                strSQLAnw = "UPDATE EinAus SET wae_jahrBetrag=0 WHERE wae_jahrBetrag IS NULL"
                ' These repeat NULL-to-0 updates already run in this transaction. Rows set earlier
                ' no longer match IS NULL, so running them again leaves those rows unchanged.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "UPDATE EinAus SET dbl_Quellensteuersatz=0 WHERE dbl_Quellensteuersatz IS NULL"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'Anlagezweck-Liste ergänzen
                strSQLAnw = "DELETE FROM Listen WHERE txt_Kategorie='Anlagezweck' "
                ' Removes every Anlagezweck row, including those renumbered above, and inserts
                ' seven entries. 'Zwecksparen' has ident 4 at position 3 and 'Vermögensaufbau' has
                ' ident 3 at position 4, so position and ident differ for these two.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Zahlungsverkehr, Liquidität', 1, 1)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Eiserne Reserve', 2, 2)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Zwecksparen', 3, 4)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Vermögensaufbau', 4, 3)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Altersvorsorge', 5, 5)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'Spekulation', 6, 6)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Anlagezweck', 'sonstiges', 9, 9)"
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'WK, WHRG in Länder
                'lon_WKNr/lon_FWKNr und txt_Whrg verknüpfen
                'Sobald es eine neue Whrg, die nicht in die code. Menge gehört, gibt, muss txt_Whrg erweitert werden.
                '   txt_Whrg dann ggf. längen!
                '+"BGN","EEK","ISK","KRW","LVL","LTL","MXN","PHP","RON","SKK","IDR" -> Währungs-Konvert.
                strSQLAnw = ("UPDATE Laender SET WHRG='BGN', WK=true WHERE ISONum=100")
                ' Each country row, matched by its ISONum, gets a three-letter currency code in
                ' WHRG and has WK set to true. The eleven updates use exactly the codes listed in
                ' the comment above.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='EEK', WK=true WHERE ISONum=233")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='ISK', WK=true WHERE ISONum=352")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='KRW', WK=true WHERE ISONum=410")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='LVL', WK=true WHERE ISONum=428")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='LTL', WK=true WHERE ISONum=440")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='MXN', WK=true WHERE ISONum=484")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='PHP', WK=true WHERE ISONum=608")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='RON', WK=true WHERE ISONum=642")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='SKK', WK=true WHERE ISONum=703")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)
                strSQLAnw = ("UPDATE Laender SET WHRG='IDR', WK=true WHERE ISONum=360")
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                'VeWa -> unbedeutende Kostenstelle
                strSQLAnw = ("UPDATE Laender SET WK=false WHERE ISONum=356")
                ' WK is switched off for the row with ISONum 356, the only row set to false here.
                Class_DBCmd.db_ExecuteNonQuery(strSQLAnw, oDB.Conn, Trans)

                ' Fehler is not declared in this method. When it is already True, the method
                ' leaves here, before the version number is written and before Commit.
                If Fehler = True Then
                    Exit Sub
                End If

                Dim iflag As Object
                ' Row 17 of Daten is set to 2, which the log text below calls the step from
                ' version 1 to version 2. Because it is written inside the same transaction, the
                ' number changes only if all data changes commit.
                iflag = Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=2 WHERE int_LfdNr=17", oDB.Conn, Trans)
                ' The log entry includes the database path from oDB.Get_DBPfadDatei and is written
                ' before Commit is called.
                Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 1 auf Vers. 2 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)

                ' Commit makes all SQL changes durable at once. The second phase below runs only
                ' when this line is reached, because both the Fehler check and the Catch leave the
                ' method.
                Trans.Commit()

            Catch ex As Exception
                ' Rollback undoes every statement sent with Trans, but not the ADOX changes made
                ' through acnX on its own connection. Both connections are then closed, the error
                ' is reported, and Fehler is set so callers can see that the upgrade failed.
                Trans.Rollback()
                If acnX.State <> 0 Then acnX.Close()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten")
                Fehler = True
                Exit Sub
            End Try


            'einnahmeausgaberelevante Beträge des Monats/Jahres füllen

            Try
                ' The second phase runs after the commit. EinAus is loaded into a DataTable
                ' holding only ID, amount, yearly amount and interval, and changes go back through
                ' Daten_Speichern_in_DB rather than inside Trans.
                Dim oDT As New Class_DBTabelle("EinAus", oDB.Conn)

                oDT.DT_aus_DB_fuellen("Select ID, wae_Betrag, wae_jahrBetrag, byt_Intervallallmon FROM EinAus", False)

                Dim drEinAusZw As DataRow
                For Each drEinAusZw In oDT.Get_DT.Rows
                    ' A missing, zero or Double.MinValue amount gives a yearly amount of 0. A NULL
                    ' amount is also stored back as 0, so the amount column holds no NULL after
                    ' saving.
                    If IsDBNull(drEinAusZw("wae_Betrag")) _
                    OrElse drEinAusZw("wae_Betrag") = Double.MinValue _
                    OrElse drEinAusZw("wae_Betrag") = 0 Then
                        drEinAusZw("wae_jahrBetrag") = 0
                        If IsDBNull(drEinAusZw("wae_Betrag")) Then drEinAusZw("wae_Betrag") = 0
                    Else
                        ' The interval value selects the formula. 0 and 255 yield 0; 13 treats the
                        ' amount as weekly and multiplies it by 365/7; any other value divides the
                        ' amount by that number of months and multiplies by 12.
                        Dim BetrAllMon = drEinAusZw("byt_IntervallAllMon")
                        If BetrAllMon = 255 OrElse BetrAllMon = 0 Then
                            drEinAusZw("wae_jahrBetrag") = 0
                        ElseIf BetrAllMon = 13 Then
                            ' For example, an amount of 10 with interval 13 gives 10 * 365 / 7 =
                            ' 521.428..., which KfmRunden rounds to two decimals, giving 521.43.
                            drEinAusZw("wae_jahrBetrag") = drEinAusZw("wae_Betrag") * 365 / 7
                            drEinAusZw("wae_jahrBetrag") = KfmRunden(drEinAusZw("wae_jahrBetrag"), 2)
                        Else
                            ' For example, 300 with interval 3 gives 300 / 3 * 12 = 1200. With
                            ' interval 1, a monthly amount of 50 becomes 600.
                            drEinAusZw("wae_jahrBetrag") = drEinAusZw("wae_Betrag") / drEinAusZw("byt_IntervallAllMon") * 12
                            drEinAusZw("wae_jahrBetrag") = KfmRunden(drEinAusZw("wae_jahrBetrag"), 2)
                        End If
                    End If
                Next

                'Daten Speichern
                oDT.Daten_Speichern_in_DB()
                ' The changed rows have been written back by the call above, so the DataTable is
                ' disposed and the reference released.
                oDT.Get_DT.Dispose()
                oDT = Nothing

            Catch ex As Exception
                ' Errors here are only reported and Fehler is not set. The version number
                ' committed above stays at 2 even if the yearly amounts were not saved.
                Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBAkt_1_2 > Last")
            End Try

        End Sub

    End Class

End Namespace
