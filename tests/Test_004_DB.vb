Imports System.IO
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The database templates vb2.mdb and vbdaten.mdb (004_vermoegensbilanz/src/vb2.sql, vbdaten.sql) as the
''' program uses them behind the licence check: DBank.ProgrammStart with an empty data folder, customer 1,
''' the look-ups in vbdaten.mdb and the update of an older version; from the main window, the clean-up
''' and deletion of the data. Needs DISPLAY (Form_warten).
''' </summary>
Public Class Test_004_DB

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    ''' <summary>ProgrammStart with a new, empty data folder; returns the folder.</summary>
    Private Shared Function Starten() As String
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        Meldungen.Abholen() ' what earlier tests left
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
        Return Pfad
    End Function

    <Fact>
    Public Sub ProgrammStart_kopiert_die_Vorlagen_findet_Version_18_und_laedt_Kunde_1()
        Dim Pfad As String = Starten()
        Assert.True(File.Exists(Path.Combine(Pfad, "vb2.mdb")))
        Assert.True(File.Exists(Path.Combine(Pfad, "vbdaten.mdb")))
        Assert.Equal(18, M_Prog.oDB.Get_Version)
        ' an upgrade would first have saved a copy vb2_V<n>-….mdb
        Assert.Empty(Directory.GetFiles(Pfad, "vb2_V*"))

        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
        ' Kunde_laden updated the customer's row and then refreshed its data (dat_aktualisiert)
        Dim Wert As Object = Class_DBCmd.DB_Scalar("SELECT dat_aktualisiert FROM Kunden WHERE ID={Guid {" & IDKunde1.ToString & "}}", M_Prog.oDB.Conn)
        Assert.Equal(Today, CDate(Wert).Date)
    End Sub

    <Fact>
    Public Sub Bankleitzahl_und_Fonds_in_vbdaten_nachschlagen()
        Starten()
        ' the templates hold no banks or funds: one of each, put into the copied vbdaten.mdb
        Test_004_Formulare.Vbdaten("INSERT INTO KI (Bankleitzahl, Bezeichnung) VALUES (?, ?)", 10020030, "Testbank Berlin")
        Test_004_Formulare.Vbdaten("INSERT INTO Fonds (Bezeichnung, ISIN, WKN, Waehrung) VALUES (?, ?, ?, ?)", "Testfonds", "DE0008474503", "847450", "EUR")

        ' Form_Giro_Umsatz: the button shows the bank's name for the booking's bank code
        Dim f As New Form_Giro_Umsatz
        f.Show()
        f.lbl_BLZ.Text = "10020030"
        f.but_BLZ_Klartext.PerformClick()
        Assert.Equal("Testbank Berlin", f.LabelBLZKlartext.Text)
        f.Close()

        ' Class_WP_FONDS_DB: a fund by ISIN
        Dim Bezeichnung As String = "", Waehrung As String = ""
        Dim WP As New Class_WP_FONDS_DB
        Assert.True(WP.WPinWPDatenbankSuchen(" DE0008474503 ", "", Bezeichnung, Waehrung))
        Assert.Equal("Testfonds", Bezeichnung)
        Assert.Equal("EUR", Waehrung)
        Assert.Equal("", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Version_17_wird_auf_18_gebracht_zu_alte_und_zu_neue_abgewiesen()
        Dim Pfad As String = Starten()
        Meldungen.Knopf = 0     ' OK to the update's question: its default, Abbrechen, ends the program
        Try
            Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl=17 WHERE int_lfdNr=17")
            Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
            Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
            Assert.Equal(18, M_Prog.oDB.Get_Version)
            Assert.True(File.Exists(Path.Combine(Pfad, "vb2_V17" & Today.ToString("-yyyy-MM-dd") & "_0.mdb")))
            Assert.Contains("Datenbankupdate: Datenbankupdate wurde durchgeführt.", Meldungen.Abholen())

            For Each Paar As String() In {({"3", "Datenbankversion 1-3"}), ({"19", "zu alten Programmversion"})}
                Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl=" & Paar(0) & " WHERE int_lfdNr=17")
                Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
                Assert.Equal("", M_Prog.oDBank.DBName)
                Assert.Contains(Paar(1), Meldungen.Abholen())
                Assert.Equal(CInt(Paar(0)), M_Prog.oDB.Get_Version)
            Next
            Assert.Single(Directory.GetFiles(Pfad, "vb2_V*"))
        Finally
            Meldungen.Knopf = -1
        End Try
    End Sub

    ''' <summary>
    ''' Einstellungen > Datenbank "ungenutzte ... löschen" removes a partner and a security (with its
    ''' price) that nothing uses, after a backup; Extras > Datensicherung then compacts the database
    ''' that the deletion left with free space. Every question answered with Ja.
    ''' </summary>
    <Fact>
    Public Sub Ungenutzte_Daten_loeschen_und_nach_der_Datensicherung_komprimieren()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Partner As Guid = Guid.NewGuid, WP As Guid = Guid.NewGuid
        M_Prog.oDB.Conn.Open()
        Dim cmd = M_Prog.oDB.Conn.CreateCommand()
        cmd.CommandText = "INSERT INTO Vertragspartner (ID, txt_Kurzbezeichnung, mem_Memo) VALUES (?, ?, ?)"
        cmd.Parameters.AddWithValue("@ID", Partner)
        cmd.Parameters.AddWithValue("@Name", "Ungenutzte Bank")
        cmd.Parameters.AddWithValue("@Memo", New String("x"c, 2000000))
        cmd.ExecuteNonQuery()
        M_Prog.oDB.Conn.Close()
        Test_004_Formulare.Sql("INSERT INTO WP (ID, txt_Bezeichnung) VALUES ({Guid {" & WP.ToString & "}}, 'Ungenutzte Aktie')")
        Test_004_Formulare.Sql("INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Kurs) VALUES ({Guid {" & WP.ToString & "}}, " & Service.DatumInSQL(Today) & ", 12.5)")
        Dim Genutzt As Object = Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertragspartner WHERE ID IN (SELECT ID__Vertragspartner FROM Vertrag)")
        Dim mdb As String = Path.Combine(M_Prog.oDBank.DBPfad, "vb2.mdb")
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        Meldungen.Knopf = 0
        Try
            Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
            e.TabControl1.SelectedTab = e.TP_Datenbank
            Dim t As Timer = Test_001.Dialoge("", Path.Combine(Ordner, "vor-reorg.zip"), Path.Combine(Ordner, "sicherung.zip"))
            e.but_ReorgDatenLoeschen.PerformClick()
            Assert.True(File.Exists(Path.Combine(Ordner, "vor-reorg.zip")))
            Assert.Contains("1 Wertpapiere mit Kurse und Splitdaten gelöscht" & vbCrLf & "1 Vertragspartner gelöscht", Meldungen.Abholen())
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertragspartner WHERE ID={Guid {" & Partner.ToString & "}}")))
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM WP WHERE ID={Guid {" & WP.ToString & "}}")))
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Kurse WHERE ID__IDWP={Guid {" & WP.ToString & "}}")))
            Assert.Equal(Genutzt, Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertragspartner WHERE ID IN (SELECT ID__Vertragspartner FROM Vertrag)"))

            Dim Vorher As Long = New FileInfo(mdb).Length
            f.TSMI_DS_sev.PerformClick()
            t.Stop()
            Assert.True(File.Exists(Path.Combine(Ordner, "sicherung.zip")))
            Assert.Contains("Datenbank erfolgreich komprimiert: Datenbank wurde komprimiert", Meldungen.Abholen())
            Assert.True(New FileInfo(mdb).Length < Vorher - 1000000)
            Assert.Equal(18, M_Prog.oDB.Get_Version)
        Finally
            Meldungen.Knopf = -1
        End Try
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>"ungenutzte ... löschen" keeps a partner that only an insurance offer uses.</summary>
    <Fact>
    Public Sub Ungenutzte_Daten_loeschen_behaelt_den_Partner_eines_Angebots()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Partner As Guid = Guid.NewGuid
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Kurzbezeichnung) VALUES ({Guid {" & Partner.ToString & "}}, 'Versicherer')")
        Test_004_Formulare.Sql("INSERT INTO Versicherungsangebote (ID, ID__idVertragspartner) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, {Guid {" & Partner.ToString & "}})")
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        Meldungen.Knopf = 0
        Try
            Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
            e.TabControl1.SelectedTab = e.TP_Datenbank
            Dim t As Timer = Test_001.Dialoge("", Path.Combine(Ordner, "vor-reorg.zip"))
            e.but_ReorgDatenLoeschen.PerformClick()
            t.Stop()
            Assert.Contains(vbCrLf & "0 Vertragspartner gelöscht", Meldungen.Abholen())
            Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertragspartner WHERE ID={Guid {" & Partner.ToString & "}}")))
        Finally
            Meldungen.Knopf = -1
        End Try
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Extras > "Alle Datenbanken löschen..." makes its backup, then deletes nothing on an answer other than "JA".</summary>
    <Fact>
    Public Sub Alle_Datenbanken_loeschen_ohne_JA_loescht_nichts()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Pfad As String = M_Prog.oDBank.StdDBpfad
        Dim Dateien As String() = Directory.GetFiles(Pfad)
        Dim Zip As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N") & ".zip")
        Dim t As Timer = Test_001.Dialoge("", Zip)
        ' the input box asks again after "nein"; an empty answer ends the job. Dialoge would cancel
        ' it, so it stops once the backup is written (its report stands before the input box).
        Dim Antworten As New Queue(Of String)({"nein", ""})
        Dim Zuletzt As Form = Nothing
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 If File.Exists(Zip) Then t.Stop()
                                 Dim b As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x IsNot Zuletzt AndAlso x.GetType Is GetType(Form) AndAlso
                                     x.Controls.OfType(Of Label).Any AndAlso x.Controls.OfType(Of TextBox).Any)
                                 If b Is Nothing OrElse Antworten.Count = 0 Then Return
                                 Zuletzt = b
                                 b.Controls.OfType(Of TextBox).First.Text = Antworten.Dequeue
                                 b.Controls.OfType(Of Button).First(Function(k) k.Text = "OK").PerformClick()
                             End Sub
        Meldungen.Knopf = 0
        Try
            Uhr.Start()
            f.DatenbankenLoeschenToolStripMenuItem.PerformClick()
        Finally
            Uhr.Dispose()
            t.Stop()
            Meldungen.Knopf = -1
        End Try
        Assert.Empty(Antworten)
        Assert.True(File.Exists(Zip))
        Assert.Empty(Dateien.Except(Directory.GetFiles(Pfad)))
        Assert.Equal(18, M_Prog.oDB.Get_Version)
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Class_Import_Export: a table exported to XML with its schema comes back through the import, and a file
    ''' whose table the database lacks is reported by name, while the other files are still imported.
    ''' </summary>
    <Fact>
    Public Sub Tabelle_kommt_aus_XML_zurueck_und_ein_fehlerhafter_Import_wird_gemeldet()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N"))
        Test_004_Formulare.Sql("INSERT INTO Laender (Land, ISONum) VALUES ('Testland', 999)")
        Class_Import_Export.ExportTable(M_Prog.oDB.Conn.ConnectionString, "SELECT * FROM Laender WHERE Land = 'Testland'", "Laender", Ordner, "", "NewDataSet", True)
        Test_004_Formulare.Sql("DELETE FROM Laender WHERE Land = 'Testland'")
        Dim Fehlt As New DataSet
        Fehlt.Tables.Add("Gibtsnicht").Columns.Add("Land")
        Fehlt.Tables(0).Rows.Add("x")
        Fehlt.WriteXml(Path.Combine(Ordner, "Gibtsnicht.XML"))
        Fehlt.WriteXmlSchema(Path.Combine(Ordner, "Gibtsnicht.XSD"))
        Meldungen.Abholen()
        Class_Import_Export.ImportTablesToSQL(Ordner, M_Prog.oDB.Conn.ConnectionString)
        Assert.Contains("Gibtsnicht.XML", Meldungen.Abholen())
        Assert.Equal(999, CInt(Test_004_Formulare.Sql("SELECT ISONum FROM Laender WHERE Land = 'Testland'")))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
