' Upgrades the program's Jet database from schema version 2 to 3 and from 3 to 4. The stored
' version is the lon_Zahl value in the Daten row with int_LfdNr 17, and each method writes its
' target number there as its last database step. New tables are built through Class_ADOX over
' their own ADODB connections, and existing tables get new columns through an ADOX catalog or
' ALTER TABLE. Data is rewritten with SQL on the shared OleDb connection oDB.Conn inside a
' transaction. Errors are logged through Class_Fehler and raise the class-level Fehler flag, which
' stops the rest of the update.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports ICSharpCode.SharpZipLib.Zip
Namespace DB
Partial Public Class Class_DB_aktualisieren


#Region "Update 2 auf 3"
    ''' <summary>
    ''' aktualisiert die DB von Version 2.0.0.1 auf Version 2.1.0.2
    ''' Neu                 Default 
    '''   1. Umsätze-Tabelle    
    '''   2. Tabelle CSVEinstellungen
    '''   Feld EinAus.txt_sonstiges
    '''   Feld Vertrag.jn__geloescht
    '''   VermVerb.wae_Wert1,  VermVerb.wae_Wert2
    '''   VermVerb.dbl_Anteil1, VermVerb.dbl_Anteil2
    '''   DetailGirokonto.id__idUmsatzImportEinstellung
    ''' 3. ab sofort steuert die Lfd-NR 17 (in der Daten-Tabelle) wann notwendige DB-Updates erforderlich sind.
    '''    ist der Wert &lt; 3  Update Vers_4
    ''' </summary>
    Private Sub DBAkt_2_3()

        ' The catalog is used only to reach tables that already exist (DetailGirokonto, EinAus,
        ' Vertrag, VermVerb) so columns can be appended to them. New tables are built further down
        ' through Class_ADOX instead.
        Dim oCat As New ADOX.Catalog
        '   VBA114 :  Geändert auf CreateObject
        Dim oCon As Object = CreateObject("ADODB.Connection")

        ' The ADODB connection reuses the OleDb connection string, so that string must also be one
        ' the ADODB provider accepts.
        oCon.ConnectionString = oDB.Conn.ConnectionString

        ' Closing and reopening gives a freshly opened connection, and BeginTransaction below
        ' needs an open connection.
        With oDB.Conn
            If .State = ConnectionState.Open Then .Close()
            .Open()
        End With

        ' Only the SQL statements sent with trans belong to this transaction. The ADOX table and
        ' column changes go through separate ADODB connections, so a Rollback does not undo them.
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction

        Try
            ' The catalog needs an open active connection before oCat.Tables can be read.
            oCon.Open()
            oCat.ActiveConnection = oCon

            Dim sSql As String

            ' Umsätze
            Dim oCon_Umsaetze As ADODB.Connection = New ADODB.ConnectionClass
            Dim s_Err_Umsaetze As String = ""

            Dim tabUmsaetze = "Umsaetze"

            Dim oClass_ADOX_Tab As New Class_ADOX

            With oClass_ADOX_Tab

                oCon_Umsaetze.ConnectionString = oDB.Conn.ConnectionString

                If Not oCon_Umsaetze Is Nothing Then
                    ' Each new table gets its own connection, which is opened here and closed once
                    ' its fields and indexes exist.
                    oCon_Umsaetze.Open()

                    'Tabelle anlegen
                    .JetCreateTable(oCon_Umsaetze, tabUmsaetze)

                    'Spalten anlegen
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "ID", Class_ADOX.Jet_FieldTypeEnum.ftGuid, , False, 1, False, False, , "Primärschlüssel") IsNot Nothing Then
                    End If
                    ' Holds the GUID of the owning account, which is indexed by idxIDV below so
                    ' rows can be looked up per account.
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "id__idKonto", Class_ADOX.Jet_FieldTypeEnum.ftGuid, , False, 1, False, False, , "ID Vertrag") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "dat_Buchungsdatum", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , False, 1, True, True, , "Buchungsdatum") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "dat_Valuta", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , False, 1, True, True, , "Wert") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "dat_Datum", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , False, 1, True, True, , "Datum (Mussfeld)") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "wae_Betrag", Class_ADOX.Jet_FieldTypeEnum.ftCurrency, , False, 1, True, True, , "Betrag") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "wae_Saldo", Class_ADOX.Jet_FieldTypeEnum.ftCurrency, , False, 1, True, True, , "Saldo") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_waehrung", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 5, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_Vorgang", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 30, False, 1, True, True, , "Vorgang") IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_Verwendungszweck", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 110, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_Sonstiges", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 110, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_BeguenstigterAuftraggeber", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 60, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_Konto", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 10, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_BLZ", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 8, False, 1, True, True) IsNot Nothing Then
                    End If
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "txt_Kategorie", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True) IsNot Nothing Then
                    End If
                    ' Per its description, 1 in this byte marks a balance that was entered by
                    ' hand.
                    If .JetCreateField(oCon_Umsaetze, tabUmsaetze, "byt_tmpKZ", Class_ADOX.Jet_FieldTypeEnum.ftByte, , False, 1, True, True, , "1=Saldo manuell erfasst") IsNot Nothing Then
                    End If

                    'Index anlegen
                    If .JetCreateIndex(oCon_Umsaetze, tabUmsaetze, "idxID", "ID", True, True, ADOX.AllowNullsEnum.adIndexNullsDisallow) IsNot Nothing Then
                    End If
                    ' Jet field names are not case-sensitive, so "ID__idKonto" refers to the
                    ' id__idKonto field created above.
                    If .JetCreateIndex(oCon_Umsaetze, tabUmsaetze, "idxIDV", "ID__idKonto") IsNot Nothing Then
                    End If
                    ' The connection is released after the last index so that later steps work
                    ' against the finished table.
                    oCon_Umsaetze.Close()
                    oCon_Umsaetze = Nothing
                End If
            End With

            ' *****************  060717 CSVEinstellungen
            Dim oCon_CSV_Einst As ADODB.Connection = New ADODB.ConnectionClass
            Dim tabCSVEinst = "CSVEinstellungen"

            Dim oClass_ADOX_Tab_CSV As New Class_ADOX
            With oClass_ADOX_Tab_CSV

                ' The CSV settings table follows the same pattern as Umsaetze: separate
                ' connection, table, fields, then the unique ID index.
                oCon_CSV_Einst.ConnectionString = oDB.Conn.ConnectionString

                If Not oCon_CSV_Einst Is Nothing Then
                    oCon_CSV_Einst.Open()

                    'Tabelle anlegen
                    .JetCreateTable(oCon_CSV_Einst, tabCSVEinst)

                    'Spalten anlegen
                    If .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "ID", Class_ADOX.Jet_FieldTypeEnum.ftGuid, , False, 1, False, False, , "Primaerschluessel") IsNot Nothing Then
                    End If
                    ' From here on, the results of JetCreateField are not tested at all.
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Art", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 20, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Bezeichnung", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Textencoding", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 30, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "jn__DecimalKomma", Class_ADOX.Jet_FieldTypeEnum.ftBoolean, , False, 1, False, False)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Spaltentrennzeichen", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 1, False, 1, True, True, , , , , False)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Texterkennungszeichen", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 1, False, 1, True, True, , , , , False)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "int_EinlesenAbZeile", Class_ADOX.Jet_FieldTypeEnum.ftInteger, , False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "jn__FeldbezIn1Zeile", Class_ADOX.Jet_FieldTypeEnum.ftBoolean, , False, 1, False, False)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Importverzeichnis", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 255, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Importdatei", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Feldzuordnung", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 255, False, 1, True, True)
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_Url", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 255, False, 1, True, True, , "ggf DownloadUrl")
                    .JetCreateField(oCon_CSV_Einst, tabCSVEinst, "txt_UserKW", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True)

                    'Index anlegen
                    If .JetCreateIndex(oCon_CSV_Einst, tabCSVEinst, "idxID", "ID", True, True, ADOX.AllowNullsEnum.adIndexNullsDisallow) IsNot Nothing Then
                    End If

                    oCon_CSV_Einst.Close()
                    oCon_CSV_Einst = Nothing
                End If

            End With


            Dim tbl As New ADOX.TableClass

            ' Adds a nullable GUID column to every existing DetailGirokonto row. Existing rows get
            ' Null there.
            tbl = oCat.Tables("DetailGirokonto")
            With tbl
                Dim col = New ADOX.ColumnClass
                With col
                    ' ADOX requires ParentCatalog on a new column before provider-specific
                    ' properties such as those of Jet can be read or set.
                    .ParentCatalog = oCat
                    .Name = "id__idUmsatzImportEinstellung"
                    .Type = ADOX.DataTypeEnum.adGUID
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col, ADOX.DataTypeEnum.adVarWChar)
            End With

            tbl = New ADOX.TableClass
            ' tbl is reassigned to the catalog's EinAus table, so the New object on the line
            ' before is replaced right away.
            tbl = oCat.Tables("EinAus")
            With tbl
                Dim col2 = New ADOX.ColumnClass
                With col2
                    .ParentCatalog = oCat
                    .Name = "txt_sonstiges"
                    .Type = ADOX.DataTypeEnum.adVarWChar
                    .DefinedSize = 100
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col2, ADOX.DataTypeEnum.adVarWChar)
                With .Columns("txt_sonstiges")
                    ' Lets txt_sonstiges hold an empty string as well as Null. Without this, Jet
                    ' would reject "" in this column.
                    .Properties("Jet OLEDB:Allow Zero Length").Value = True
                End With
            End With

            tbl = New ADOX.TableClass
            tbl = oCat.Tables("Vertrag")
            With tbl
                Dim col4 = New ADOX.ColumnClass
                With col4
                    .ParentCatalog = oCat
                    ' Attributes is not set to adColNullable here, unlike the other new columns in
                    ' this method.
                    .Name = "jn__geloescht"
                    .Type = ADOX.DataTypeEnum.adBoolean
                End With
                .Columns.Append(col4, ADOX.DataTypeEnum.adVarWChar)
            End With


            tbl = New ADOX.TableClass
            tbl = oCat.Tables("VermVerb")
            With tbl
                Dim col4 = New ADOX.ColumnClass
                With col4
                    .ParentCatalog = oCat
                    ' The two currency values and two double shares added to VermVerb are
                    ' nullable, so existing rows start with Null in all four.
                    .Name = "wae_Wert1"
                    .Type = ADOX.DataTypeEnum.adCurrency
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col4, ADOX.DataTypeEnum.adVarWChar)
                With .Columns("wae_Wert1")

                End With

                Dim col5 = New ADOX.ColumnClass
                With col5
                    .ParentCatalog = oCat
                    .Name = "wae_Wert2"
                    .Type = ADOX.DataTypeEnum.adCurrency
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col5, ADOX.DataTypeEnum.adVarWChar)

                Dim col6 = New ADOX.ColumnClass
                With col6
                    .ParentCatalog = oCat
                    .Name = "dbl_Anteil1"
                    .Type = ADOX.DataTypeEnum.adDouble
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col6, ADOX.DataTypeEnum.adVarWChar)

                Dim col8 = New ADOX.ColumnClass
                With col8
                    .ParentCatalog = oCat
                    .Name = "dbl_Anteil2"
                    .Type = ADOX.DataTypeEnum.adDouble
                    .Attributes = ADOX.ColumnAttributesEnum.adColNullable
                End With
                .Columns.Append(col8, ADOX.DataTypeEnum.adVarWChar)

            End With

            '   Zinssatz Double
            sSql = " ALTER TABLE DetailDarlehen ALTER column dbl_Zinssatz DOUBLE"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' Moves category idents in list category 11600 from the 202 range to the 203 range and
            ' keeps the middle digits; for example 202030000 becomes 203030000. lon_VNr is set to
            ' the same value.
            sSql = "UPDATE Listenkategorie SET lon_identNr=203010000, lon_VNr=203010000 WHERE lon_KatNr=11600 AND lon_identNr=202010000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE Listenkategorie SET lon_identNr=203020000, lon_VNr=203020000 WHERE lon_KatNr=11600 AND lon_identNr=202020000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE Listenkategorie SET lon_identNr=203030000, lon_VNr=203030000 WHERE lon_KatNr=11600 AND lon_identNr=202030000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE Listenkategorie SET lon_identNr=203040000, lon_VNr=203040000 WHERE lon_KatNr=11600 AND lon_identNr=202040000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE Listenkategorie SET lon_identNr=203050000, lon_VNr=203050000 WHERE lon_KatNr=11600 AND lon_identNr=202050000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE Listenkategorie SET lon_identNr=203990000, lon_VNr=203990000 WHERE lon_KatNr=11600 AND lon_identNr=202990000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' Only the first two idents are remapped in VNR. The other four appear only in
            ' Listenkategorie and VermVerb.
            sSql = "UPDATE VNR SET lon_VNr=203010000 WHERE lon_VNr=202010000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VNR SET lon_VNr=203020000 WHERE lon_VNr=202020000"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' kann ich erst aufheben wenn alle Verm..verb entsprechend geändert ist. Das geht nur über DBAktualisierung

            sSql = "UPDATE VermVerb SET lon_Art=203010000 WHERE lon_Art=202010000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VermVerb SET lon_Art=203020000 WHERE lon_Art=202020000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VermVerb SET lon_Art=203030000 WHERE lon_Art=202030000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VermVerb SET lon_Art=203040000 WHERE lon_Art=202040000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VermVerb SET lon_Art=203050000 WHERE lon_Art=202050000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "UPDATE VermVerb SET lon_Art=203990000 WHERE lon_Art=202990000 AND byt_Dialog=5"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' Fehler is class state that nothing in this method sets before this point. If it is
            ' already True, every SQL change above is rolled back and the version counter stays at
            ' its old value.
            If Fehler Then
                trans.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                Exit Sub
            End If

            Dim oErg As Object
            ' Setting the version inside the same transaction means the counter moves to 3 only if
            ' the data changes commit with it.
            oErg = Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=3 WHERE int_LfdNr=17", oDB.Conn, trans)

            ' The success entry is written to the error file before Commit runs.
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 2 auf Vers. 3 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)

            trans.Commit()
            MessageBox.Show("Bei Immobilien und Vermögensgegenständen kann nun der Eigentumsanteil in % erfasst werden." & vbCrLf & _
            "Bitte rufen Sie Ihre Immobilien und Vermögensgegenstände auf (soweit vorhanden) und erfassen Sie die Anteile.", "Wichtiger Update-Hinweis", MessageBoxButtons.OK)
        Catch ex As Exception
            ' On any exception the SQL changes are undone and Fehler is raised. Columns and tables
            ' added through ADOX before the failure remain.
            trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten")
            Fehler = True
        Finally
            ' ADO state 0 is adStateClosed, so the catalog's connection is closed only when it is
            ' still open.
            If oCon.State <> 0 Then oCon.Close()
        End Try
    End Sub
#End Region

#Region "Update 3 auf 4"

    ''' <summary>
    ''' Runs in four phases: SQL schema changes and seed rows in one transaction; the Kunden table
    ''' built through Class_ADOX; one new customer stamped on all data in a second transaction; then
    ''' document files moved. A failure in either transaction ends the method with Fehler set and
    ''' the version left at 3.
    ''' </summary>
    Private Sub DBAkt_3_4()

        ' Open is called without the state check used in DBAkt_2_3, so oDB.Conn must be closed
        ' when this method starts.
        oDB.Conn.Open()
        Dim trans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try

            Dim sSql As String

            '  Kunden-Tabelle anlegen und mit default füllen
            sSql = " ALTER TABLE Personen ADD ID__idKunde GUID "
            ' Adds a customer GUID column to the four main data tables. Existing rows get Null,
            ' and phase three fills them.
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = " ALTER TABLE Vertrag ADD ID__idKunde GUID "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = " ALTER TABLE VermVerb ADD ID__idKunde GUID "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = " ALTER TABLE EinAus ADD ID__idKunde GUID "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = " ALTER TABLE Vertragspartner ADD jn__jnKI BIT "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = " ALTER TABLE EinAusUnreg ADD ID__idKunde GUID "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            ' The new person number in EinAusUnreg is filled with 1 for every row in phase three.
            sSql = " ALTER TABLE EinAusUnreg ADD byt_PersNr TINYINT "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = "ALTER TABLE Personen DROP CONSTRAINT byt_PersNr"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' Daten rows are keyed by int_lfdNr, like row 17 for the version. This adds rows 33
            ' and 34 and the report text rows 20 to 23 with default values.
            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (33,'01.01.2000',0,'Daten aktualisiert am')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (34,'',0,'0=nein, 1=ja HH in ProfEdition')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (20,'ELRADOR-Vermögensbilanz  www.elrador.de',0,'Rep Fa')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (21,'Vermögensbilanz',0,'Rep Text1')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (22,'',0,'Rep Text2')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
            sSql = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl, Bemerkung) VALUES (23,'',0,'Rep Text3')"
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

            ' Zweig Einnahmen/Ausgaben Ausgaben und Rest zu Einnahmen-Überschussrechnung
            sSql = "UPDATE EinAus SET lon_Art=101 WHERE lon_Art=51 "
            Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)


            trans.Commit()
            ' The connection must be closed here because phase three opens it again before
            ' starting its own transaction.
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch ex As Exception
            trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten")
            Fehler = True
            ' Exit Sub skips customer creation, the document moves and the version update, so the
            ' counter stays at 3.
            Exit Sub
        End Try

        '   Kunden anlegen
        Try
            Dim oCat As New ADOX.Catalog
            Dim oCon As New ADODB.Connection
            oCon.ConnectionString = oDB.Conn.ConnectionString
            oCon.Open()
            oCat.ActiveConnection = oCon
            ' The catalog is not used after this, and the same ADODB connection object is reopened
            ' below for Class_ADOX.
            oCon.Close()

            Dim s_Err As String = ""
            Dim tabKunde = "Kunden"
            Dim oClass_ADOX_Tab As New Class_ADOX
            With oClass_ADOX_Tab

                oCon.ConnectionString = oDB.Conn.ConnectionString

                If Not oCon Is Nothing Then
                    oCon.Open()

                    ' Tabelle anlegen
                    .JetCreateTable(oCon, tabKunde)

                    ' Spalten anlegen
                    If .JetCreateField(oCon, tabKunde, "ID", Class_ADOX.Jet_FieldTypeEnum.ftGuid, , False, 1, False, False, , "Primärschlüssel") IsNot Nothing Then
                    End If

                    ' Its size of 100 is the limit that the customer name is cut to before
                    ' insertion further down.
                    If .JetCreateField(oCon, tabKunde, "txt_name", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 100, False, 1, True, True, , "Name") IsNot Nothing Then
                    End If

                    .JetCreateField(oCon, tabKunde, "txt_kategorie", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 30, False, 1, True, True, , "Betreuer etc.")

                    .JetCreateField(oCon, tabKunde, "byt_bkategorie", Class_ADOX.Jet_FieldTypeEnum.ftByte, , False, 1, True, True)

                    .JetCreateField(oCon, tabKunde, "dat_Anlage", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , False, 1, True, True)
                    .JetCreateField(oCon, tabKunde, "dat_LAenderung", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , False, 1, True, True)
                    .JetCreateField(oCon, tabKunde, "txt_LUser", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True)
                    .JetCreateField(oCon, tabKunde, "txt_UserAnlage", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, False, 1, True, True)

                    ' Index anlegen
                    If .JetCreateIndex(oCon, tabKunde, "idxID", "ID", True, True, ADOX.AllowNullsEnum.adIndexNullsDisallow) IsNot Nothing Then
                    End If

                    oCon.Close()
                End If

            End With
            oCon = Nothing
            oClass_ADOX_Tab = Nothing

            ' IDs verteilen, Daten der ersten Person als Basis in Kunde
            ' ansonsten standard übernehmen
            oDB.Conn.Open()
            trans = oDB.Conn.BeginTransaction

            Try

                ' One GUID identifies the single customer created by the update, and the same
                ' value is written to every row of every table below.
                Dim NewGuid As Guid = Guid.NewGuid()
                Dim sSql As String
                Dim s_Name As String
                ' Takes the name of person number 1, surname first. If nothing comes back, the
                ' customer gets an empty name.
                Dim o As Object = Class_DBCmd.DB_Scalar("SELECT txt_name + ' ' + txt_vorname as DBNAME FROM Personen WHERE byt_PersNr=1", oDB.Conn, trans)
                If o Is Nothing Then
                    s_Name = ""
                Else
                    s_Name = o.ToString
                End If
                ' Cuts the name to the 100 characters of txt_name, so a 120-character name keeps
                ' its first 100.
                s_Name = Left(s_Name, 100)

                ' Single quotes are doubled for the Jet string literal, so O'Neil is stored
                ' through 'O''Neil'. The GUID is written in braces as a Jet GUID literal.
                sSql = "INSERT INTO Kunden (ID, txt_name, txt_kategorie, byt_bkategorie) VALUES ({" & NewGuid.ToString & "}, '" & Replace(s_Name, "'", "''") & "', '', 0)"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
                ' None of these updates has a WHERE clause, so every existing row in each table is
                ' assigned to the new customer.
                sSql = "UPDATE Personen SET ID__idKunde={" & NewGuid.ToString & "}"                         ' default
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
                sSql = "UPDATE Vertrag SET ID__idKunde={" & NewGuid.ToString & "}"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
                sSql = "UPDATE VermVerb SET ID__idKunde={" & NewGuid.ToString & "}"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
                sSql = "UPDATE EinAus SET ID__idKunde={" & NewGuid.ToString & "}"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                sSql = "UPDATE EinAusUnreg SET ID__idKunde={" & NewGuid.ToString & "}"                         ' default
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)
                sSql = "UPDATE EinAusUnreg SET byt_PersNr=1"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                ' Only partners with a bank code get True. The others keep the Null they received
                ' when the column was added.
                sSql = "UPDATE Vertragspartner SET jn__jnKI=true WHERE lon_BLZ IS NOT NULL"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                ' 080710 Freistellungsauftrag -  PersNr durch ID__Pers ersetzen
                sSql = "UPDATE Freistellungsauftraege, Personen SET Freistellungsauftraege.ID__Pers=Personen.ID WHERE Freistellungsauftraege.byt_Person=Personen.byt_PersNr"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                ' Clears the currency and rate fields of the Laender rows whose ISONum is 703.
                sSql = "UPDATE Laender SET WK=False, Whrg='', KursBrief=Null, KursGeld=Null WHERE ISONum=703"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                ' Termindatum
                sSql = " UPDATE Termine, Vertrag SET Termine.ID__idKunde=Vertrag.ID__idKunde WHERE Termine.ID__idVertrag = Vertrag.ID AND Termine.jn__manuell=false"
                Class_DBCmd.db_ExecuteNonQuery(sSql, oDB.Conn, trans)

                trans.Commit()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

            Catch ex As Exception
                trans.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                ' The message says that the table changes are done and only the data writing
                ' failed. Kunden remains in the database while the data changes are rolled back.
                Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 3 auf 4, aber erst beim Schreiben der Daten")
                Fehler = True
                Exit Sub
            End Try

            ' Documente - - - alle im Basisverzeichnis
            Dim ZielVerzStamm = IO.Path.Combine(IO.Path.Combine(M_Prog.oDBank.DBPfad, "dokumente"), "EigeneDaten")

            'alle Daten aus Verz EigeneDaten zurückverschieben
            If IO.Directory.Exists(ZielVerzStamm) Then

                Dim oVerz, oStamm As System.IO.DirectoryInfo
                Dim oDatei As System.IO.FileInfo
                Dim ZielDatei As String
                oVerz = New System.IO.DirectoryInfo(ZielVerzStamm)
                oStamm = New System.IO.DirectoryInfo(IO.Path.Combine(M_Prog.oDBank.DBPfad, "dokumente"))
                ' Moves the files one folder up into dokumente. FileInfo.MoveTo throws if a file
                ' of that name already exists there, which ends the method through the outer
                ' handler with the version still at 3.
                For Each oDatei In oVerz.GetFiles
                    ZielDatei = IO.Path.Combine(IO.Path.Combine(M_Prog.oDBank.DBPfad, "dokumente"), oDatei.Name)
                    'System - verschieben
                    oDatei.MoveTo(ZielDatei)
                Next

                ' hier muss leerer Ordner EigeneDaten gelöscht werden
                If oVerz.GetFileSystemInfos().Length = 0 Then oVerz.Delete(False)
            End If

            ' alle Musterdaten in richtigen Struktur verschieben,vorher Liste aufbauen, da Verzeichnis permanent geändert wird
            Dim ZielDateiNeu As String = ""
            ' GetFiles returns an array that is filled once, so deleting files inside the loop
            ' does not disturb the enumeration. Only the top level of dokumente is read.
            Dim oVerzNeu1 As New System.IO.DirectoryInfo(IO.Path.Combine(M_Prog.oDBank.DBPfad, "dokumente"))
            For Each oDateiNeu As System.IO.FileInfo In oVerzNeu1.GetFiles
                Try
                    Class_Dokumente.Dokument_kopieren_in_DokuPfad(oDateiNeu.FullName, ZielDateiNeu)
                    ' The original is deleted only when the copy returned without an exception. A
                    ' failing file is skipped silently and stays in dokumente.
                    oDateiNeu.Delete()
                Catch ex As Exception
                End Try
            Next

            ' The counter moves to 4 only after every earlier phase finished. This write runs
            ' without a transaction.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=4 WHERE int_LfdNr=17", oDB.Conn)
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 3 auf Vers. 4 erfolgreich durchgeführt." & vbCrLf & oDB.Get_DBPfadDatei)


        Catch ex As Exception
            ' This outer handler logs the error and sets Fehler.
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_3_4")
            Fehler = True
        End Try

    End Sub

#End Region


End Class
End Namespace
