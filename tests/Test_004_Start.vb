Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's start and end behind the licence check, as Form_Main runs them (its constructor after
''' BerechtigungPruefenBeiProgStart): splash, DBank.ProgrammStart on an empty data folder, customer 1,
''' the overview's totals; at the end the asset history and the automatic backup. Form_Main itself
''' cannot be made here (its constructor runs the licence check, which the stand-in refuses), and
''' Form_Uebersicht reads it, so the totals are taken as Form_Uebersicht.Summen_ermitteln takes them.
''' Needs DISPLAY.
''' </summary>
Public Class Test_004_Start

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")
    Private Shared ReadOnly Hinweise As New List(Of String)

    Private Shared Function Neuer_Ordner() As String
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Start_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.IDKunde = Guid.Empty
        M_Prog.Testversion = False
        M_Prog.IsSevlockRegistered = False
        M_Prog.Funktion = M_Prog.PrFunc.std
        Meldungen.Abholen() ' what earlier tests left
        Return Pfad
    End Function

    ''' <summary>The splash and DBank.ProgrammStart, as in Form_Main.New; returns ProgrammStart's result.</summary>
    Private Shared Function Oeffnen(ByVal Pfad As String) As Byte
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Dim f_Splash As New XtraForm_Splash1
        f_Splash.Show()
        f_Splash.ZeigeText("Datenbank laden ...")
        Oeffnen = M_Prog.oDBank.ProgrammStart(f_Splash)
        f_Splash.Schliessen(0)
    End Function

    ''' <summary>Start with two assets and a liability of customer 1 (an appointment today, a contract ended
    ''' yesterday), then loaded as Form_Main_Shown loads it; Kunde_laden's reminders are closed and kept in Hinweise.</summary>
    Private Shared Function Starten() As String
        Dim Pfad As String = Neuer_Ordner()
        Assert.Equal(0, CInt(Oeffnen(Pfad)))
        Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
        M_Prog.IDKunde = IDKunde1
        Werte_eintragen("Goldmünzen", True, 12000.5, Termin:=Today)
        Werte_eintragen("Briefmarken", True, 345.25)
        Werte_eintragen("Privatdarlehen", False, 2000, "Darlehen", Ende:=Today.AddDays(-1))
        Hinweise.Clear()
        Dim Uhr = Dialog_bedienen(Of Form)(Sub(f)
                                               If TypeOf f Is Form_Terminhinweis Then Hinweise.Add(CType(f, Form_Terminhinweis).DGV.Rows(0).Cells("txt_sText").Value.ToString) : CType(f, Form_Terminhinweis).but_Abbrechen.PerformClick()
                                               If TypeOf f Is Form_Vertraege_abgelaufene Then Hinweise.Add(CType(f, Form_Vertraege_abgelaufene).DGV_VTRG.RowCount.ToString) : CType(f, Form_Vertraege_abgelaufene).but_Schliessen.PerformClick()
                                           End Sub)
        M_Prog.oPersonen.Kunde_laden(M_Prog.IDKunde, True)
        Uhr.Stop()
        Return Pfad
    End Function

    ''' <summary>An asset (VermFord) or liability of customer 1, stored as Form_Sonstiges stores it.</summary>
    Private Shared Sub Werte_eintragen(ByVal Bezeichnung As String, ByVal VermFord As Boolean, ByVal Wert As Double, Optional ByVal Kategorie As String = "Beteiligungen", Optional ByVal Termin As Date = Nothing, Optional ByVal Ende As Date = Nothing)
        Dim so As New Class_Sonstiges
        so.Projektdaten_Laden(M_Prog.eAenderArt.Neu, Guid.Empty, Guid.Empty)
        With so.oVermVerb
            .idKunde = IDKunde1 : .Dialog = 10 : .DialogSeite = 1 : .Eigentuemer = 1
            .Bezeichnung = Bezeichnung : .VermFord = VermFord : .WertAktuell = Wert : .Wertdatum = Today
            .Kategorie = Kategorie : .bKategorie = 8 : .Art = 0
        End With
        With so.oVertrag
            .idKunde = IDKunde1 : .Dialog = 10 : .DialogSeite = 1 : .Vertragseigner = 1 : .Vertragsbezeichnung = Bezeichnung
            .VKategorie = 4 : .Vertragsende = Ende
        End With
        so.oTermine1.Datum = Termin : so.oTermine1.sText = Bezeichnung
        so.oTermine1.idKunde = IDKunde1 : so.oTermine1.lfdNr = 1 : so.oTermine1.PersNr = 1
        so.oTermine2.idKunde = IDKunde1 : so.oTermine2.lfdNr = 2 : so.oTermine2.PersNr = 1
        so.Projektdaten_Speichern(M_Prog.eAenderArt.Neu)
    End Sub

    ''' <summary>A timer that works each visible dialog of type T with Bedienen (modal dialogs of the code under test).</summary>
    Private Shared Function Dialog_bedienen(Of T As Form)(ByVal Bedienen As Action(Of T)) As System.Windows.Forms.Timer
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Uhr.Tick, Sub()
                                 For Each f As T In Application.OpenForms.OfType(Of T).ToArray
                                     If f.Visible Then Bedienen(f)
                                 Next
                             End Sub
        Uhr.Start()
        Return Uhr
    End Function

    <Fact>
    Public Sub Start_laedt_Kunde_1_und_die_Summen_der_Uebersicht()
        Starten()
        ' the appointment reminder and the list of expired contracts
        Assert.Equal({"Goldmünzen", "1"}, Hinweise.ToArray)

        Dim sumVerm, sumVerb As Double
        Dim v As New Class_VermVerb
        v.Aus_DB_fuellen(True)
        v.Get_VVSummen(sumVerm, sumVerb, False, 0)
        Assert.Equal(12345.75, sumVerm)
        Assert.Equal(2000.0, sumVerb)
        Assert.Equal("", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Programmende_speichert_die_Historie_und_sichert_in_eine_ZIP_Datei()
        Dim Pfad As String = Starten()
        Dim Sicherung As String = Pfad & "_Sicherung"
        Directory.CreateDirectory(Sicherung)
        ' db.ini as Form_Einstellungen writes it: a backup at every program end
        Dim ini As New Class_Datei
        ini.INIWrite(Path.Combine(Pfad, "db.ini"), "datensicherung", "saveallstarts", "1")
        ini.INIWrite(Path.Combine(Pfad, "db.ini"), "datensicherung", "dspath", Sicherung)

        ' Form_Main_FormClosed: the history question (Form2) answered with Ja, then the backup
        Dim Uhr = Dialog_bedienen(Of Form2)(Sub(f) f.but_Ja.PerformClick())
        Dim oV As New Class_Vermoegensentwicklung
        oV.Vermoegensentwicklung_autom_speichern(False)
        Uhr.Stop()
        Assert.Equal(3, CInt(Class_DBCmd.DB_Scalar("SELECT count(*) FROM VermEntwicklung WHERE ID__idKunde={Guid {" & IDKunde1.ToString & "}}", M_Prog.oDB.Conn)))

        Dim oDBE As New Class_DB_ProgEnde
        oDBE.ProgEnde_Datensicherung()
        Assert.Single(Directory.GetFiles(Sicherung, "vermoegensbilanz-*.zip"))
        Assert.Contains("3 Dateien gesichert in", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Start_fragt_das_Kennwort_der_Datenbank_bis_es_stimmt()
        Dim Pfad As String = Neuer_Ordner()
        Oeffnen(Pfad)
        Assert.True(M_Prog.oDB.RepairAndCompactDatabase(False, 1, "geheim"))

        Dim Eingaben As New Queue(Of String)({"falsch", "geheim"})
        Dim Uhr = Dialog_bedienen(Of Form_PW)(Sub(f)
                                                  f.txt_Password.Text = Eingaben.Dequeue
                                                  f.but_OK.PerformClick()
                                              End Sub)
        Assert.Equal(0, CInt(Oeffnen(Pfad)))
        Uhr.Stop()
        Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
        Assert.Empty(Eingaben)
        Assert.Equal("Login: falsches Kennwort", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Ohne_erreichbaren_Datenordner_meldet_der_Start_2_fuer_PBDBPfad()
        ' a folder below a file: nothing can be copied there
        Dim Datei As String = Path.Combine(Neuer_Ordner(), "Datei")
        File.WriteAllText(Datei, "")
        Assert.Equal(2, CInt(Oeffnen(Path.Combine(Datei, "fehlt"))))
        Assert.Contains("IO.File.Copy vb2.mdb", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Testversion_eines_anderen_Benutzers_endet_beim_Start()
        Dim Pfad As String = Neuer_Ordner()
        Oeffnen(Pfad)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='Erika|12345' WHERE int_lfdNr=27", M_Prog.oDB.Conn)
        Meldungen.Abholen()

        Assert.Equal(3, CInt(Oeffnen(Pfad)))
        Assert.Equal("", M_Prog.oDBank.DBName)
        Assert.Contains("Gespeicherter Benutzer zum Test der Anwendung ist: Erika", Meldungen.Abholen())
    End Sub

End Class
