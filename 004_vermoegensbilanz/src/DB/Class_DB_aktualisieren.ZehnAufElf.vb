' Migrates the database from version 10 to version 11 in two separately committed transactions on
' oDB.Conn. The first adds grouping columns to VNR, VermVerb and WP and deletes two VNR rows. The
' second fills the new VNR columns by number ranges, inserts the new participation entries into
' VNR and Listen, and sets liquidity classes on VermVerb, partly from each contract's lock-up end
' date. Only after that commit is the stored version in Daten raised to 11 and success logged. The
' two inner failure paths roll back and close the connection, the outer one only reports; all
' three set Fehler and leave before the final file copy.
Option Strict On
Option Explicit On

Imports ADODB
Imports System.Data.OleDb
Imports vermoegensbilanz.DB

Namespace DB
Partial Public Class Class_DB_aktualisieren

    ''' <summary>
    ''' Expects oDB.Conn to be closed on entry: Open is called before any Try, and Open on an
    ''' already open OleDbConnection throws, which would reach the caller unhandled. The Sub returns
    ''' nothing, so the caller learns of failure only through the Fehler member and the messages
    ''' written by Class_Fehler.
    ''' </summary>
    Private Sub DBAkt_10_11()

        oDB.Conn.Open()
        Dim SQL As String
        ' Declared outside the Try so the Catch can roll it back. The same variable is reused for
        ' the second transaction at the start of phase 2.
        Dim TRANSACTION As OleDbTransaction = oDB.Conn.BeginTransaction
        Try

            ' Jet rejects ADD for a column that already exists, so on a database that already has
            ' these columns the first ALTER throws and control passes to the Catch. Existing rows
            ' hold NULL in each new column until phase 2 fills them.
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VNR ADD lon_SGzuo1 INTEGER ", oDB.Conn, TRANSACTION)    ' Spalten für Zuordnung zu Gruppen
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VNR ADD lon_SGzuo2 INTEGER ", oDB.Conn, TRANSACTION)    ' SG 2 ist bei den Anlagen die gesammelte AL (Fi o Im o Übr o)

            ' VermVerb and WP receive the same eight columns with identical names and types. This
            ' method only creates them and never writes to any byt_bA or int_iA column.
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD byt_bA1 TINYINT ", oDB.Conn, TRANSACTION)  ' Spalten für Zuordnung zu gesammelten Anlagen (SG 2)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD byt_bA2 TINYINT ", oDB.Conn, TRANSACTION)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD byt_bA3 TINYINT ", oDB.Conn, TRANSACTION)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD byt_bA4 TINYINT ", oDB.Conn, TRANSACTION)    ' 0 = nicht betrachtet / 1 = betrachtet
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD int_iA1 SMALLINT ", oDB.Conn, TRANSACTION)  ' Spalten für Konten-Index bei gesammelten Anlagen (SG 2)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD int_iA2 SMALLINT ", oDB.Conn, TRANSACTION)  '   dabei wird unterschieden in 2 Arten
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD int_iA3 SMALLINT ", oDB.Conn, TRANSACTION)  '   1 = Konten-Index, Summe Gesammelte Anlagen  (analog des Gesamtdepotwerts)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE VermVerb ADD int_iA4 SMALLINT ", oDB.Conn, TRANSACTION)  '   2 = Konten-Index, Summe der Wertpapiere     (analog der Summe der Investmentanteile)

            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD byt_bA1 TINYINT ", oDB.Conn, TRANSACTION)         ' Spalten für Zuordnung zu gesammelten Anlagen (SG 2)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD byt_bA2 TINYINT ", oDB.Conn, TRANSACTION)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD byt_bA3 TINYINT ", oDB.Conn, TRANSACTION)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD byt_bA4 TINYINT ", oDB.Conn, TRANSACTION)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD int_iA1 SMALLINT ", oDB.Conn, TRANSACTION)        ' Spalten für Konten-Index bei gesammelten Anlagen (SG 2)
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD int_iA2 SMALLINT ", oDB.Conn, TRANSACTION)        '   dabei wird unterschieden in 2 Arten
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD int_iA3 SMALLINT ", oDB.Conn, TRANSACTION)        '   3 = lfd. Nr. der Anlage in Summe Konto-Index 
            Class_DBCmd.db_ExecuteNonQuery(" ALTER TABLE WP ADD int_iA4 SMALLINT ", oDB.Conn, TRANSACTION)

            ' Both deletes are narrowed by a second condition. A row numbered 104000000 with
            ' another byt_DialogNr, or 806000000 with another description, is kept. A delete that
            ' matches no row is not an error.
            SQL = "DELETE FROM VNR WHERE lon_VNr=104000000 AND byt_DialogNr=1"
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
            SQL = "DELETE FROM VNR WHERE lon_VNr=806000000 AND txt_VBezeichnung='Mitgliedschaft sonstige' "
            Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

            ' Committing here makes the new columns and deletions permanent before any data is
            ' written. A later failure in phase 2 undoes only phase-2 statements.
            TRANSACTION.Commit()
            ' The connection is closed because phase 2 calls Open again, and Open on an open
            ' connection throws.
            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
        Catch ex As Exception
            ' Rollback has to run before Close, because once the connection is closed the
            ' transaction object can no longer be used.
            TRANSACTION.Rollback()
            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten")
            ' Exit Sub skips phase 2, the version bump and the vbdaten.mdb copy, so a schema
            ' failure leaves the version at 10.
            Fehler = True
            Exit Sub
        End Try

        ' This outer Try covers what lies outside the inner data transaction: reopening the
        ' connection, beginning the transaction, the version update and the log write.
        Try

            ' Reopening is required because both exits of phase 1 close the connection.
            oDB.Conn.Open()
            TRANSACTION = oDB.Conn.BeginTransaction

            Try

                ' Each UPDATE assigns one lon_SGzuO1 value to an inclusive range of VNR numbers.
                ' Access column names ignore case, so lon_SGzuO1 is the lon_SGzuo1 column added in
                ' phase 1. A row whose number lies in no range keeps NULL; for example, 101000000
                ' lies below the first bound of 102000000.
                SQL = "UPDATE VNR SET lon_SGzuO1=1101 WHERE lon_VNr>=102000000 AND lon_VNr<=103000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1103 WHERE lon_VNr>=104000000 AND lon_VNr<=104030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1102 WHERE lon_VNr>=105010000 AND lon_VNr<=105019900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2201 WHERE lon_VNr>=105020000 AND lon_VNr<=105020500"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr=105030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1102 WHERE lon_VNr>=105030100 AND lon_VNr<=105030201"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2201 WHERE lon_VNr=105030300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr>=105030400 AND lon_VNr<=105030401"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2202 WHERE lon_VNr>=105030500 AND lon_VNr<=105030501"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr>=105030600 AND lon_VNr<=105039900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr=105040000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1102 WHERE lon_VNr>=105040100 AND lon_VNr<=105040300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr=105040400"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2202 WHERE lon_VNr>=105040401 AND lon_VNr<=105040501"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr>=105040600 AND lon_VNr<=105049900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2204 WHERE lon_VNr=105050100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr>=105060000 AND lon_VNr<=105070000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2209 WHERE lon_VNr>=105080000 AND  lon_VNr<=105090000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' This range spans the whole gap from 109000000 up to and including 201000000.
                SQL = "UPDATE VNR SET lon_SGzuO1=1109 WHERE lon_VNr>=109000000 AND  lon_VNr<=201000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr=202010100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2202 WHERE lon_VNr>=202010200 AND  lon_VNr<=202010300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr>=202019900 AND  lon_VNr<=202020100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2202 WHERE lon_VNr=202020200"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr>=202020300 AND  lon_VNr<=202029900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2409 WHERE lon_VNr=203010000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2402 WHERE lon_VNr=203020000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2409 WHERE lon_VNr=203030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr=203040000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2409 WHERE lon_VNr>=203050000 AND lon_VNr<=203060000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2401 WHERE lon_VNr=203070000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=2409 WHERE lon_VNr=203990000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr=204010000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' Only the existing 209000000 row is set here. The 2090xxxxx rows do not exist yet
                ' at this point; they receive lon_SGzuo1 directly in their INSERT below.
                SQL = "UPDATE VNR SET lon_SGzuO1=0 WHERE lon_VNr=209000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' The upper bound is open, so every existing number from 301000000 upward receives
                ' the same value.
                SQL = "UPDATE VNR SET lon_SGzuO1=1 WHERE lon_VNr>=301000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                ' These rows must be inserted before the lon_SGzuO2 pass, because its 209010000 to
                ' 209039900 ranges can only match rows that already exist. All of them get
                ' byt_DialogNr 17. The three header numbers end in 0000, and their entries follow
                ' in steps of 100.
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209010000,'Aktive Beteiligung',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209010100,'Einzelunternehmen',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209010200,'freiberufliche Tätigkeit',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209010300,'Akt. Beteilg. an Personengesellschaft',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209010400,'Akt. Beteilg. an Kapitalgesellschaft',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209020000,'Passive Beteiligung',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209020100,'Immobilien-Leasing-Fonds',17,2202)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209020200,'Mobilien-Fonds (auch Leasing)',17,2203)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209020300,'Schiffsbeteiligungen',17,2203)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209020400,'Private Equity/Venture Capital',17,2204)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209030000,'sonstige Unternehmensbeteiligungen',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209030100,'Mitarbeiterbeteiligungen',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO VNR (lon_VNr, txt_VBezeichnung, byt_DialogNr, lon_SGzuo1) VALUES (209039900,'sonstige Direktbeteiligungen',17,2209)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                ' The second pass sets lon_SGzuO2 independently of lon_SGzuO1. Statements run in
                ' order, so where ranges overlap the later one decides. For example, 105030100
                ' first matches the single-value statement setting 10100 and then the range
                ' 105030100 to 105030201, ending with 10200.
                SQL = "UPDATE VNR SET lon_SGzuO2=10100 WHERE lon_VNr>=102000000 AND lon_VNr<=102020399"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10200 WHERE lon_VNr>=102020401 AND lon_VNr<=102020402"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10100 WHERE lon_VNr=102030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=40200 WHERE lon_VNr=103000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10401 WHERE lon_VNr>=104000000 AND lon_VNr<=104030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10200 WHERE lon_VNr>=105010000 AND lon_VNr<=105010700"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10300 WHERE lon_VNr>=105010800 AND lon_VNr<=105010900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10200 WHERE lon_VNr=105019900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10400 WHERE lon_VNr>=105020000 AND lon_VNr<=105020100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr=105020300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30200 WHERE lon_VNr=105020500"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr=105030000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10100 WHERE lon_VNr=105030100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10200 WHERE lon_VNr>=105030100 AND lon_VNr<=105030201"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10400 WHERE lon_VNr=105030300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105030400 AND lon_VNr<=105030401"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20500 WHERE lon_VNr>=105030500 AND lon_VNr<=105030501"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105030600 AND lon_VNr<=105040000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10100 WHERE lon_VNr=105040100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10200 WHERE lon_VNr>=105040200 AND lon_VNr<=105040201"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10400 WHERE lon_VNr=105040300"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105040400 AND lon_VNr<=105040401"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20500 WHERE lon_VNr>=105040500 AND lon_VNr<=105040501"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105040600 AND lon_VNr<=105049900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30200 WHERE lon_VNr=105050100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105060000 AND lon_VNr<=105070000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30300 WHERE lon_VNr=105080000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr>=105090000 AND lon_VNr<=109000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10100 WHERE lon_VNr=201000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20100 WHERE lon_VNr=202010100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20200 WHERE lon_VNr=202010200"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20600 WHERE lon_VNr>=202010300 AND lon_VNr<=202019900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20100 WHERE lon_VNr=202020100"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20200 WHERE lon_VNr=202020200"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=20600 WHERE lon_VNr>=202020300 AND lon_VNr<=202029900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10600 WHERE lon_VNr=203010000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=40400 WHERE lon_VNr>=203020000 AND lon_VNr<=203060000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=10500 WHERE lon_VNr=203070000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=40400 WHERE lon_VNr=203990000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=1 WHERE lon_VNr=204010000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30300 WHERE lon_VNr=209000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' These three ranges cover exactly the thirteen rows inserted above, so each
                ' header and its entries share one lon_SGzuO2 value.
                SQL = "UPDATE VNR SET lon_SGzuO2=30100 WHERE lon_VNr>=209010000 AND lon_VNr<=209010400"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30200 WHERE lon_VNr>=209020000 AND lon_VNr<=209020400"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=30300 WHERE lon_VNr>=209030000 AND lon_VNr<=209039900"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=90100 WHERE lon_VNr>=301000000 AND lon_VNr<=302010000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=1 WHERE lon_VNr>=304010000 AND lon_VNr<=304020000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "UPDATE VNR SET lon_SGzuO2=90500 WHERE lon_VNr=309000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' The upper bound is open, so every existing number from 400000000 upward is
                ' included.
                SQL = "UPDATE VNR SET lon_SGzuO2=1 WHERE lon_VNr>=400000000"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                ' The Listen rows mirror the thirteen new VNR rows. byt_Nr 1 to 13 fixes their
                ' order, and lon_IdentNr links back to lon_VNr. Entries under a header carry two
                ' leading spaces in txt_text, so headers and entries differ by indentation within
                ' the text itself.
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', 'Aktive Beteiligung', 1, 209010000)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Einzelunternehmen', 2, 209010100)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  freiberufliche Tätigkeit', 3, 209010200)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Akt. Beteilg. an Personengesellschaft', 4, 209010300)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Akt. Beteilg. an Kapitalgesellschaft', 5, 209010400)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', 'Passive Beteiligung', 6, 209020000)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Immobilien-Leasing-Fonds', 7, 209020100)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Mobilien-Fonds (auch Leasing)', 8, 209020200)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Schiffsbeteiligungen', 9, 209020300)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Private Equity/Venture Capital', 10, 209020400)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', 'sonstige Unternehmensbeteiligungen', 11, 209030000)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  Mitarbeiterbeteiligungen', 12, 209030100)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = "INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Beteiligungen', '  sonstige Direktbeteiligungen', 13, 209039900)"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                ' Both ranges first receive class 1 across the board. The loop below then
                ' overwrites byt_Liquiditaet per VermVerb ID for contracts whose lock-up date lies
                ' ahead.
                SQL = " UPDATE VermVerb SET byt_Liquiditaet=1 WHERE lon_Art>=105010100 AND lon_Art<=105010199 "
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                SQL = " UPDATE VermVerb SET byt_Liquiditaet=1 WHERE lon_Art>=105020000 AND lon_Art<=105049999 "
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)
                ' This is a Jet multi-table UPDATE. For every Vertrag with byt_Dialog 15, its
                ' dat_Vertragsende is copied into the linked DetailWertpapier row's
                ' dat_gesperrt_bis. It must run before the SELECT below, which reads
                ' dat_gesperrt_bis.
                SQL = " UPDATE Vertrag, DetailWertpapier " & _
                       "SET DetailWertpapier.dat_gesperrt_bis = Vertrag.dat_Vertragsende  " & _
                       "WHERE  Vertrag.byt_Dialog = 15  AND Vertrag.ID__Vertragsdetails = DetailWertpapier.ID"
                Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                ' The query returns the VermVerb ID and lock-up end for contracts whose lon_VArt
                ' lies in the same two ranges as the blanket updates. Rows with a NULL
                ' dat_gesperrt_bis are excluded, so CDate in the loop never receives DBNull.
                SQL = " SELECT VermVerb.ID, DetailWertpapier.dat_gesperrt_bis  " & _
                      "FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN DetailWertpapier ON Vertrag.ID__Vertragsdetails = DetailWertpapier.ID " & _
                      " WHERE ((Vertrag.lon_VArt>=105010100 AND Vertrag.lon_VArt<=105010199) OR (Vertrag.lon_VArt>=105020000 AND Vertrag.lon_VArt<=105049999))  " & _
                      "AND (DetailWertpapier.dat_gesperrt_bis IS NOT NULL) "
                Dim o_DT As Class_DBTabelle = New Class_DBTabelle("Vertrag", oDB.Conn)
                ' The read is handed the open transaction, so it belongs to the same unit as the
                ' update above that filled dat_gesperrt_bis. OleDb commands on a connection with a
                ' pending transaction must carry that transaction.
                Call o_DT.DT_aus_DB_fuellen(SQL, TRANSACTION)
                For Each datZeile As DataRow In o_DT.Get_DT.Rows
                    ' DateDiff with Month counts the calendar-month boundaries between today and
                    ' the lock-up end, not whole months elapsed. An end date in the next calendar
                    ' month yields 1 even if it is only days away, and a past end date yields a
                    ' negative number.
                    Dim lngErgebnis As Long = DateDiff(DateInterval.Month, Today.Date, CDate(datZeile("dat_gesperrt_bis")))
                    ' Months map to classes: 0 to 3 gives 1, 4 to 12 gives 2, 13 to 36 gives 3, 37
                    ' to 72 gives 4, and 73 or more gives 5; for example, 20 months gives 3. A
                    ' negative value matches no branch, so no UPDATE is issued and the row keeps
                    ' what the earlier statements left.
                    If lngErgebnis >= 0 AndAlso lngErgebnis <= 3 Then
                        ' The ID is embedded as a Jet {Guid {...}} literal built from the field's
                        ' text, so each statement targets exactly one VermVerb row.
                        SQL = " UPDATE VermVerb SET byt_Liquiditaet=1 WHERE ID={Guid {" & _
                        datZeile("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                    ElseIf lngErgebnis >= 4 AndAlso lngErgebnis <= 12 Then
                        SQL = " UPDATE VermVerb SET byt_Liquiditaet=2 WHERE ID={Guid {" & _
                        datZeile("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                    ElseIf lngErgebnis >= 13 AndAlso lngErgebnis <= 36 Then
                        SQL = " UPDATE VermVerb SET byt_Liquiditaet=3 WHERE ID={Guid {" & _
                         datZeile("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                    ElseIf lngErgebnis >= 37 AndAlso lngErgebnis <= 72 Then
                        SQL = " UPDATE VermVerb SET byt_Liquiditaet=4 WHERE ID={Guid {" & _
                        datZeile("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                    ElseIf lngErgebnis >= 73 Then
                        SQL = " UPDATE VermVerb SET byt_Liquiditaet=5 WHERE ID={Guid {" & _
                        datZeile("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(SQL, oDB.Conn, TRANSACTION)

                    End If
                Next
                ' One commit covers every UPDATE and INSERT of phase 2, including the per-row
                ' liquidity updates.
                TRANSACTION.Commit()
                If Not oDB.Conn.State = ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
            Catch ex As Exception
                ' Any failure in phase 2 undoes all of its writes, while the committed columns and
                ' deletions from phase 1 remain. The message states that the error occurred while
                ' writing data, and Exit Sub skips the version bump and the file copy.
                TRANSACTION.Rollback()
                If Not oDB.Conn.State = ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If
                Class_Fehler.Fehler(ex, "Fehler bei der Aktualisierung der Datenbank aufgetreten, Vers. 10 auf 11, aber erst beim Schreiben der Daten")
                Fehler = True
                Exit Sub
            End Try
            ' The version is written only after phase 2 has committed and outside both
            ' transactions, so it reaches 11 only when both phases succeeded. An exception here
            ' lands in the outer Catch.
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET lon_Zahl=11 WHERE int_LfdNr=17", oDB.Conn)

            ' The success line carries the database file path from oDB, so the log shows which
            ' file was migrated.
            Class_Fehler.SchreibeInFehlerdatei("DB-Update von Vers. 10 auf Vers. 11 erfolgreich durchgeführt." & vbNewLine & oDB.Get_DBPfadDatei)

        Catch ex As Exception
            ' Like the inner handlers it sets Fehler and leaves, but it has no transaction of its
            ' own to roll back.
            Class_Fehler.Fehler(ex, "Class_DB_aktualisieren > DBakt_10_11")
            Fehler = True
            Exit Sub
        End Try

        ' This runs in every case except the Exit Sub paths of the catches above. The existing
        ' file is removed first, then the copy from the
        ' program directory replaces it. A failure here is only reported and does not set Fehler.
        Try
            ' The target folder comes from M_Prog.oDBank.DBPfad rather than oDB. Both source and
            ' target use the fixed file name vbdaten.mdb, and the source lies in the application's
            ' own directory.
            Dim FileVbd As New IO.FileInfo(IO.Path.Combine(M_Prog.oDBank.DBPfad, "vbdaten.mdb"))
            If FileVbd.Exists Then FileVbd.Delete()
            ' Copy is called with overwrite True, so it also replaces a file at the target that
            ' the Delete did not remove. A missing source file makes Copy throw into the Catch
            ' below.
            IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "vbdaten.mdb"), IO.Path.Combine(M_Prog.oDBank.DBPfad, "vbdaten.mdb"), True)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Kopieren der neuen Datei vbdaten.mdb in das Datenbankverzeichnis ist fehlgeschlagen. Möglicherweise haben Sie keine Adminrechte.")
        End Try

    End Sub

End Class
End Namespace
