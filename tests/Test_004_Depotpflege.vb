Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Keeping a depot from the depot view (menu "Wertpapiere", Form_Depot1) behind the licence check:
''' a new security, transfer, book-out and old data, master data, the cash account and the securities
''' list's CSV export, each through the program's own buttons. Needs DISPLAY.
''' </summary>
Public Class Test_004_Depotpflege

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>
    ''' The main window with the depot of Test_004_Wertpapier.Depot_mit_zwei_Aktien, its shares saved by
    ''' their dialog, and its view open.
    ''' </summary>
    Friend Shared Function Depotansicht(ByRef f As Form_Main, ByRef IDs As Guid()) As Form_Depot1
        f = Test_004_Wertpapier.Hauptfenster_oeffnen()
        IDs = Test_004_Wertpapier.Depot_mit_zwei_Aktien()
        For Each ID As Guid In IDs.Skip(1)
            Test_004_Wertpapier.Speichern(ID)
        Next
        f.TSMI_WP.PerformClick()
        Return f.PanelF.Controls.OfType(Of Form_Depot1).Single
    End Function

    ''' <summary>
    ''' The main window with depots of customer 1 made through the depot dialog (Form_Wahl, Form_Depot1; the
    ''' bank and current account of Test_004_Depot), one for each number, and the depot view open; IDs gets
    ''' the depots' contract IDs.
    ''' </summary>
    Friend Shared Function Depots_ueber_Dialog(ByRef f As Form_Main, ByRef IDs As Guid(), ByVal ParamArray Nummern As String()) As Form_Depot1
        f = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Test_004_Depot.Bank_und_Girokonto()
        For Each Nummer As String In Nummern
            Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Depot1)(M_Prog.eAbsender.Vermoegen, "Wertpapiere", "Depot",
                                                                           Sub(d)
                                                                               d.txt_Vertragsnummer.Text = Nummer
                                                                               Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_wahlNeu))
                                                                               d.txtwBetrag.Text = "0"
                                                                               d.comiKontoNr.SelectedIndex = 1
                                                                               d.but_ok.PerformClick()
                                                                               d.but_abbrechen.PerformClick()
                                                                           End Sub))
        Next
        IDs = Nummern.Select(Function(n) CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE lon_VArt = 702010001 AND txt_Vertragsnummer = '" & n & "'"), Guid)).ToArray
        f.TSMI_WP.PerformClick()
        Return f.PanelF.Controls.OfType(Of Form_Depot1).Single
    End Function

    ''' <summary>
    ''' Adds a share to the depot IDDepot through the view's "+ Wertpapier hinzufügen", as a user does: "Aktien"
    ''' in Form_Wahl, depot, ISIN and WKN in Form_WPNeu, then in Form_Wertpapier its name and the price page on
    ''' the local server ("Kurs:" before the price, decimal comma); OK stores it.
    ''' </summary>
    Friend Shared Sub Aktie_hinzufuegen(ByVal d As Form_Depot1, ByVal IDDepot As Guid, ByVal ISIN As String, ByVal WKN As String, ByVal Name As String)
        Dim Neu As String = ""
        Dim Dialog As String = Test_004_Formulare.Bedienen(Of Form_Wertpapier)(
            Sub() Neu = Test_004_Formulare.Bedienen(Of Form_WPNeu)(
                Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(Sub() d.But_WP_Neu.PerformClick(),
                                                                                   Sub(w)
                                                                                       w.LiB_Art.SelectedItem = "Aktien"
                                                                                       w.but_OK.PerformClick()
                                                                                   End Sub)),
                Sub(n)
                    n.comiDepot.SelectedValue = IDDepot.ToString
                    n.txt_ISIN.Text = ISIN
                    n.txt_KennNr.Text = WKN
                    n.but_ok.PerformClick()
                End Sub),
            Sub(w)
                Dim Daten As Form_Wertpapierdaten = w.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                Daten.txt_Bezeichnung.Text = Name
                Daten.Txt_UrlKursAkt.Text = "http://127.0.0.1:" & Test_004_Wertpapier.Port & "/kurs/" & ISIN
                Daten.txt_TextVorKurs.Text = "Kurs:"
                Daten.rad_DezKomma.Checked = True
                Daten.comzLand.SelectedIndex = 0
                Daten.ComzBranche.SelectedIndex = 0
                Daten.comzWaehrung.SelectedIndex = 0
                w.but_ok.PerformClick()
            End Sub)
        Assert.Equal("", Neu & Dialog & Meldungen.Abholen())
    End Sub

    ''' <summary>
    ''' With two depots the view shows all securities without a cash account; the depot choice in its
    ''' toolbar (Form_PortfDepotWahl) switches it to one depot, with that depot's securities, cash balance
    ''' (a deposit booked in its cash account) and old data, and on to the other.
    ''' </summary>
    <Fact>
    Public Sub Depotwahl_wechselt_das_Depot()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depots_ueber_Dialog(f, IDs, "4711", "0815")
        Aktie_hinzufuegen(d, IDs(0), "DE0005557508", "555750", "Test AG")
        Aktie_hinzufuegen(d, IDs(1), "DE0007164600", "716460", "Muster AG")
        Dim Stand As New List(Of String)
        Dim Ansicht As Action = Sub() Stand.Add(String.Join(",", Namen(d.DGV_WP)) & " " & d.PanelCash.Visible & "/" & d.PanelAlteDaten.Visible & If(d.PanelCash.Visible, " " & d.LabelCash.Text, ""))
        Dim Waehlen As Action(Of String) = Sub(Nummer)
                                               Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_PortfDepotWahl)(Sub() d.TSB_DPPFWahl.PerformClick(),
                                                   Sub(w)
                                                       w.LiV_Liste.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = Nummer).Checked = True
                                                       w.but_OK.PerformClick()
                                                   End Sub))
                                               Ansicht()
                                           End Sub
        Ansicht()
        Waehlen("4711")
        d.TabControl1.SelectedTab = d.TabPageCashkonto
        Application.DoEvents()
        Buchen(Sub() d.TabPageCashkonto.Controls.OfType(Of Form_Cash).Single.but_Neu.PerformClick(), "", "1.000,00", "Einzahlung")
        Waehlen("0815")
        Waehlen("4711")
        Assert.Equal({"Test AG,Muster AG False/False", "Test AG True/True 0,00", "Muster AG True/True 0,00", "Test AG True/True 1.000,00"}, Stand)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' "+ Wertpapier hinzufügen" → Aktien → Form_WPNeu: the name search in the reference data
    ''' (vbdaten.mdb) fills ISIN and WKN; a security not yet kept opens Form_Wertpapier as a new entry,
    ''' which stores it in the depot with both.
    ''' </summary>
    <Fact>
    Public Sub Neues_Wertpapier_ueber_die_Suche()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        Test_004_Formulare.Vbdaten("INSERT INTO WP (Bezeichnung, ISIN, WKN, Kuerzel) VALUES ('Beispiel AG', 'DE000BSP0018', 'BSP001', 'BSP')")

        Dim ISIN As String = "", Neu As String = ""
        Dim Dialog As String = Test_004_Formulare.Bedienen(Of Form_Wertpapier)(
            Sub() Neu = Test_004_Formulare.Bedienen(Of Form_WPNeu)(
                Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(Sub() d.But_WP_Neu.PerformClick(),
                                                                                   Sub(w)
                                                                                       w.LiB_Art.SelectedItem = "Aktien"
                                                                                       w.but_OK.PerformClick()
                                                                                   End Sub)),
                Sub(n)
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WPSuche)(Sub() n.but_SuchenBezeichnung.PerformClick(),
                                                                                    Sub(s)
                                                                                        s.txt_Bezeichnung.Text = "Beisp"
                                                                                        s.but_EinfachSuchen.PerformClick()
                                                                                        s.DataGridView1.Rows(0).Selected = True
                                                                                        s.but_uebernehmen.PerformClick()
                                                                                    End Sub))
                    ISIN = n.txt_ISIN.Text
                    n.but_ok.PerformClick()
                End Sub),
            Sub(w)
                Dim Daten As Form_Wertpapierdaten = w.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                Daten.txt_Bezeichnung.Text = "Beispiel AG"
                Daten.chk_KursAktualisierung.Checked = False
                Daten.comzLand.SelectedIndex = 0
                Daten.ComzBranche.SelectedIndex = 0
                Daten.comzWaehrung.SelectedIndex = 0
                w.but_ok.PerformClick()
            End Sub)
        Assert.Equal("", Neu & Dialog)
        Assert.Equal("DE000BSP0018", ISIN)
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal("Beispiel AG", Test_004_Formulare.Sql("SELECT txt_Bezeichnung FROM WP WHERE txt_ISIN = 'DE000BSP0018'"))
        Assert.Equal("BSP001", Test_004_Formulare.Sql("SELECT txt_KennNr FROM WP WHERE txt_ISIN = 'DE000BSP0018'"))
        Assert.Contains("Beispiel AG", Namen(d.DGV_WP))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>A second depot '0815' of customer 1 at the bank IDBank (made here), as Form_Depot1 stores it; returns its ID.</summary>
    Private Shared Function Zweites_Depot(ByVal IDBank As Guid) As Guid
        Dim IDDepot As Guid = Guid.NewGuid
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES ({Guid {" & IDBank.ToString & "}}, 'Zweitbank', False)")
        Test_004_Formulare.Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, ID__Depotbank, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES ({Guid {" &
                               IDDepot.ToString & "}}, {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}}, {Guid {" & IDBank.ToString & "}}, {Guid {" & Guid.Empty.ToString & "}}, 702010001, 9, '0815', 1, False)")
        Return IDDepot
    End Function

    ''' <summary>
    ''' A security already kept (Test AG) is added to the second depot chosen in Form_WPNeu by its
    ''' ISIN; Form_WpWahl lists it and "übernehmen" opens Form_Wertpapier with it, which stores it in
    ''' that depot without a second WP row.
    ''' </summary>
    <Fact>
    Public Sub Vorhandenes_Wertpapier_in_zweites_Depot()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        Dim IDDepot2 As Guid = Zweites_Depot(Guid.NewGuid)
        Dim Liste As String() = Nothing, Neu As String = ""
        Dim Dialog As String = Test_004_Formulare.Bedienen(Of Form_Wertpapier)(
            Sub() Neu = Test_004_Formulare.Bedienen(Of Form_WPNeu)(
                Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(Sub() d.But_WP_Neu.PerformClick(),
                                                                                   Sub(w)
                                                                                       w.LiB_Art.SelectedItem = "Aktien"
                                                                                       w.but_OK.PerformClick()
                                                                                   End Sub)),
                Sub(n)
                    n.comiDepot.SelectedValue = IDDepot2.ToString
                    n.txt_ISIN.Text = "DE0005557508"
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WpWahl)(Sub() n.but_ok.PerformClick(),
                                                                                   Sub(x)
                                                                                       Liste = Namen(x.DataGridView1)
                                                                                       x.DataGridView1.Rows(0).Selected = True
                                                                                       x.but_WP_Uebernahme.PerformClick()
                                                                                   End Sub))
                End Sub),
            Sub(w) w.but_ok.PerformClick())
        Assert.Equal("", Neu & Dialog & Meldungen.Abholen())
        Assert.Equal({"Test AG"}, Liste)
        Assert.Equal(2, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM WP")))
        Assert.Equal("Test AG", Test_004_Formulare.Sql("SELECT WP.txt_Bezeichnung FROM VermVerb INNER JOIN WP ON VermVerb.ID__idWP = WP.ID WHERE VermVerb.ID__idDepot = {Guid {" & IDDepot2.ToString & "}}"))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The names (txt_Bezeichnung) in a list of securities.</summary>
    Private Shared Function Namen(ByVal Liste As DataGridView) As String()
        Return Liste.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_Bezeichnung").Value)).ToArray
    End Function

    ''' <summary>Selects the security's row, and only that, in a list of securities.</summary>
    Private Shared Sub Waehlen(ByVal Liste As DataGridView, ByVal Bezeichnung As String)
        Liste.ClearSelection()
        Liste.Rows(Array.IndexOf(Namen(Liste), Bezeichnung)).Selected = True
    End Sub

    ''' <summary>
    ''' "In anderes Depot übertragen" moves the selected share into the depot chosen in
    ''' Form_Depotwahl; it takes that depot's bank and leaves the view.
    ''' </summary>
    <Fact>
    Public Sub Wertpapier_in_anderes_Depot_uebertragen()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        Dim IDBank2 As Guid = Guid.NewGuid, IDDepot2 As Guid = Zweites_Depot(IDBank2)
        Waehlen(d.DGV_WP, "Test AG")
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Depotwahl)(Sub() d.TSMI_Depotuebertrag.PerformClick(),
                                                                          Sub(w)
                                                                              w.ListView1.Items(0).Selected = True
                                                                              w.but_OK.PerformClick()
                                                                          End Sub))
        Assert.Contains("wurde in das Depot 0815 Zweitbank", Meldungen.Abholen())
        Assert.Equal(IDDepot2, Test_004_Formulare.Sql("SELECT ID__idDepot FROM VermVerb WHERE ID = {Guid {" & IDs(1).ToString & "}}"))
        Assert.Equal(IDBank2, Test_004_Formulare.Sql("SELECT ID__Depotbank FROM Vertrag WHERE ID__VermVerb = {Guid {" & IDs(1).ToString & "}}"))
        Assert.Equal({"Muster AG"}, Namen(d.DGV_WP))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' "Wertpapier ausbuchen" books out both shares once nothing is left in stock (Form_Wertpapier
    ''' asks with Form_Vertragsaufloesung); "Alte Daten" lists them, puts one back into the depot and
    ''' deletes the other for good.
    ''' </summary>
    <Fact>
    Public Sub Ausbuchen_und_alte_Daten()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        Test_004_Formulare.Sql("DELETE FROM KaufVerkauf")
        For Each Name As String In {"Test AG", "Muster AG"}
            Waehlen(d.DGV_WP, Name)
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragsaufloesung)(Sub() d.WertpapierAusbuchenToolStripMenuItem.PerformClick(), Sub(a) a.but_OK.PerformClick()))
        Next
        Assert.Equal(0, d.DGV_WP.Rows.Count)
        Assert.Equal("", Meldungen.Abholen())

        Dim Liste As String() = Nothing
        Meldungen.Knopf = 0
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_AlteDaten)(Sub() d.but_AlteDaten.PerformClick(),
                                                                          Sub(a)
                                                                              Liste = Namen(a.DGV_Uebersicht).OrderBy(Function(s) s).ToArray
                                                                              Waehlen(a.DGV_Uebersicht, "Muster AG")
                                                                              a.but_loeschen.PerformClick()
                                                                              a.DGV_Uebersicht.Rows(0).Selected = True
                                                                              a.but_zurueckInsDepot.PerformClick()
                                                                              a.but_schliessen.PerformClick()
                                                                          End Sub))
        Meldungen.Knopf = -1
        Assert.Equal({"Muster AG", "Test AG"}, Liste)
        Assert.Contains("endgültig gelöscht", Meldungen.Abholen())
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM Vertrag WHERE ID__VermVerb = {Guid {" & IDs(2).ToString & "}}")))
        Assert.Equal({"Test AG"}, Namen(d.DGV_WP))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Einstellungen > Wertpapiere, "Wertpapierdetails" of a share (Form_WPDatenContainer with
    ''' Form_Wertpapierdaten): a new ISIN with a wrong check digit is refused, a right one taken; the
    ''' name changed through its input box; a sector added in its list (Form_Listen) and chosen, the
    ''' type changed; a price-update template stored from the address, chosen again (Form_KursAktuVorlage)
    ''' and its test query run on the local server; the addresses go to the desktop's opener; OK stores
    ''' them in WP.
    ''' </summary>
    <Fact>
    Public Sub Stammdaten_aendern()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Depotansicht(f, IDs)
        f.WertpapiereToolStripMenuItem.PerformClick()
        Dim l As Form_WPListe = f.PanelF.Controls.OfType(Of Form_WPListe).Single
        Waehlen(l.DGV, "Test AG")
        ' the name's input box (the question before it has the same title)
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 Dim e As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Text = "Bezeichnung ändern" AndAlso x.Controls.OfType(Of TextBox).Any)
                                 If e Is Nothing Then Return
                                 Uhr.Stop()
                                 e.Controls.OfType(Of TextBox).First.Text = "Beispiel AG"
                                 e.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                             End Sub
        Meldungen.Knopf = 0
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WPDatenContainer)(Sub() l.WertpapierdetailsAnzeigenÄndernToolStripMenuItem.PerformClick(),
            Sub(c)
                Dim w As Form_Wertpapierdaten = c.Panel1.Controls.OfType(Of Form_Wertpapierdaten).Single
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ISIN)(Sub() w.but_ISIN_aendern.PerformClick(),
                                                                             Sub(i)
                                                                                 i.TxtsISIN.Text = "DE0005557509"
                                                                                 i.but_OK.PerformClick()
                                                                                 Assert.True(i.Visible)
                                                                                 i.TxtsISIN.Text = "DE000BSP0018"
                                                                                 i.but_OK.PerformClick()
                                                                             End Sub))
                Uhr.Start()
                w.but_WPBezeichnung_aendern.PerformClick()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Listen)(Sub() w.but_BrancheEinstellungen.PerformClick(),
                                                                               Sub(b)
                                                                                   b.but_Neu.PerformClick()
                                                                                   b.TextBox1.Text = "Chemie"
                                                                                   b.but_speichernNeuanlage.Focus()
                                                                                   b.but_speichernNeuanlage.PerformClick()
                                                                                   b.but_OK.PerformClick()
                                                                               End Sub))
                w.ComzBranche.Text = "Chemie"
                w.comiWPArt.Text = "Vorzugsaktie"
                ' the price-update template: stored from the address, chosen again, its test query on
                ' the local server; the address and the info page go to the desktop's opener
                Dim Adresse As String = "http://127.0.0.1:" & Test_004_Wertpapier.Port & "/kurs/"
                w.Txt_UrlKursAkt.Text = Adresse & "DE000BSP0018"
                w.txt_TextVorKurs.Text = "Kurs:"
                w.rad_DezKomma.Checked = True
                Test_004_Umsaetze.Eingeben("Bezeichnung der Vorlage", "Testserver")
                w.but_VorlageAnlegen2.PerformClick()
                w.Txt_UrlKursAkt.Text = ""
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KursAktuVorlage)(Sub() w.but_VorlageWaehlen2.PerformClick(),
                                                                                        Sub(v)
                                                                                            Waehlen(v.DGV, "Testserver")
                                                                                            v.but_OK.PerformClick()
                                                                                        End Sub))
                Assert.Equal(Adresse & "DE000BSP0018", w.Txt_UrlKursAkt.Text)
                Using s As New Test_004_Kurse.Server(Function(Pfad) "<td>Kurs: </td><td>61,25 EUR</td>")
                    w.but_TestAbfrage1.PerformClick()
                End Using
                Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", IO.Path.GetTempFileName)
                w.but_wwwSeitenaufruf.PerformClick()
                Assert.Contains("Geöffnet: " & Adresse & "DE000BSP0018", Test_004_Hilfe.Gemeldet(Adresse))
                w.Txt_UrlWPInfo.Text = "http://127.0.0.1/info/DE000BSP0018"
                w.but_wwwSeitenaufrufInfo.PerformClick()
                Assert.Contains("Geöffnet: http://127.0.0.1/info/DE000BSP0018", Test_004_Hilfe.Gemeldet("/info/"))
                c.but_OK.PerformClick()
            End Sub))
        Meldungen.Knopf = -1
        Uhr.Dispose()
        Dim Texte As String = Meldungen.Abholen()
        Assert.Contains("wurde geändert in DE000BSP0018", Texte)
        Assert.Contains("wurde geändert in Beispiel AG", Texte)
        Assert.Contains("Vorlage  'Testserver'  gespeichert.", Texte)
        Assert.Contains("Folgender Kurs wurde ermittelt: 61,25", Texte)
        Dim WP As String = "FROM WP WHERE txt_ISIN = 'DE000BSP0018'"
        Assert.Equal("Beispiel AG", Test_004_Formulare.Sql("SELECT txt_Bezeichnung " & WP))
        Assert.Equal("Chemie", Test_004_Formulare.Sql("SELECT txt_Text FROM Liste WHERE lon_lID = (SELECT lon_Branche " & WP & ")"))
        Assert.Equal(105020300, CInt(Test_004_Formulare.Sql("SELECT lon_WPArt2 " & WP)))
        Assert.Equal("Vorzugsaktie: Beispiel AG", Test_004_Formulare.Sql("SELECT txt_Vertragsbezeichnung FROM Vertrag WHERE ID__VermVerb = {Guid {" & IDs(1).ToString & "}}"))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' A bond past its maturity date (Muster AG made one): "Endfälligkeit buchen" in its dialog
    ''' (WP-Details) warns of nothing and books the redemption (kind 4) of the 20 held at 100.
    ''' </summary>
    <Fact>
    Public Sub Endfaelligkeit_buchen()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        Test_004_Formulare.Sql("UPDATE WP SET lon_WPArt1 = 3 WHERE txt_ISIN = 'DE0007164600'")
        Test_004_Formulare.Sql("UPDATE VermVerb SET dat_Enddatum = " & Service.DatumInSQL(Today.AddDays(-1)) & " WHERE ID = {Guid {" & IDs(2).ToString & "}}")
        Waehlen(d.DGV_WP, "Muster AG")
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() d.MI_Details.PerformClick(),
            Sub(w)
                w.TabControl1.SelectedTab = w.TabPage_KVE_Liste
                Application.DoEvents()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KaufVerkauf)(Sub() w.but_Endfaelligkeit.PerformClick(),
                                                                                    Sub(k)
                                                                                        k.txt5Stueck.Text = "20"
                                                                                        k.txt5Kurs.Text = "100"
                                                                                        k.but_OK.PerformClick()
                                                                                    End Sub))
                w.but_abbrechen.PerformClick()
            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal(20.0, CDbl(Test_004_Formulare.Sql("SELECT dbl_Stueck FROM KaufVerkauf WHERE byt_Kauf = 4 AND ID__idVermVerb = {Guid {" & IDs(2).ToString & "}}")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Enters one booking in Form_CashUmsatz, opened by Aufruf: Soll or Haben (the other one empty) and the text.</summary>
    Private Shared Sub Buchen(ByVal Aufruf As Action, ByVal Soll As String, ByVal Haben As String, ByVal Text As String)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CashUmsatz)(Aufruf,
                                                                           Sub(u)
                                                                               u.txtdDatum.Text = Today.AddDays(-5).ToString("dd.MM.yyyy")
                                                                               u.txtwSoll.Text = Soll
                                                                               u.txtwHaben.Text = Haben
                                                                               u.ComsSText.Text = Text
                                                                               u.but_OK.PerformClick()
                                                                           End Sub))
    End Sub

    ''' <summary>
    ''' The depot view's tab "Cashkonto" (Form_Cash): a deposit and a fee are booked, the fee
    ''' changed and then deleted; the balance follows each step and the bookings are stored in Cash.
    ''' </summary>
    <Fact>
    Public Sub Cashkonto_buchen_aendern_loeschen()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depotansicht(f, IDs)
        d.TabControl1.SelectedTab = d.TabPageCashkonto
        Application.DoEvents()
        Dim c As Form_Cash = d.TabPageCashkonto.Controls.OfType(Of Form_Cash).Single
        Dim Buchung_waehlen = Sub(Text As String)
                                      c.DGV.ClearSelection()
                                      c.DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("txt_Text").Value) = Text).Selected = True
                                  End Sub
        Buchen(Sub() c.but_Neu.PerformClick(), "", "1.000,00", "Einzahlung")
        Buchen(Sub() c.but_Neu.PerformClick(), "200,00", "", "Gebühr")
        Assert.Equal("800,00", c.labelKontostand.Text)
        Buchung_waehlen("Gebühr")
        Buchen(Sub() c.AndernToolStripMenuItem.PerformClick(), "250,00", "", "Gebühr")
        Assert.Equal("750,00", c.labelKontostand.Text)
        Buchung_waehlen("Gebühr")
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CashUmsatz)(Sub() c.LoeschenToolStripMenuItem.PerformClick(), Sub(u) u.but_OK.PerformClick()))
        Assert.Equal("1.000,00", c.labelKontostand.Text)
        Assert.Equal("", Meldungen.Abholen())
        Dim Depot As String = " FROM Cash WHERE ID__idDepot = {Guid {" & IDs(0).ToString & "}}"
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT count(*)" & Depot)))
        Assert.Equal(1000.0, CDbl(Test_004_Formulare.Sql("SELECT wae_Haben" & Depot)))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Einstellungen > Wertpapiere, "CSV Liste exportieren" writes the shares added through the
    ''' dialogs as a CSV import list into the file chosen in the save dialog: the WKN typed in, else the one
    ''' in a German ISIN. (The list's "ändern" button has no code in the first commit.)
    ''' </summary>
    <Fact>
    Public Sub Wertpapierliste_als_CSV_exportieren()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Depots_ueber_Dialog(f, IDs, "4711")
        Aktie_hinzufuegen(d, IDs(0), "DE0005557508", "TST001", "Test AG")
        Aktie_hinzufuegen(d, IDs(0), "DE0007164600", "", "Muster AG")
        f.WertpapiereToolStripMenuItem.PerformClick()
        Dim l As Form_WPListe = f.PanelF.Controls.OfType(Of Form_WPListe).Single
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Test_004_Depotpflege_" & Guid.NewGuid.ToString("N") & ".csv")
        Test_004_Reports.SpeichernAls(Datei)
        l.but_CsvListeSpk.PerformClick()
        Assert.Equal("", Meldungen.Abholen())
        Dim Zeilen As String() = IO.File.ReadAllLines(Datei)
        Assert.Equal("Musterdepot:MD1", Zeilen(0))
        ' one row a share: quantity 1, name, …, WKN (KennNr), …, ISIN
        Assert.Equal({"Test AG TST001 DE0005557508", "Muster AG 716460 DE0007164600"},
                     Zeilen.Where(Function(z) z.StartsWith("1,")).Select(Function(z) String.Join(" ", z.Split(","c)(1), z.Split(","c)(15), z.Split(","c).Last)).ToArray)
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Einstellungen > Wertpapiere, "Kunden anzeigen" of a share lists the customer holding it.</summary>
    <Fact>
    Public Sub Wertpapierliste_zeigt_die_Kunden_des_Wertpapiers()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Test_004_Wertpapier.Depot_mit_zwei_Aktien()
        f.WertpapiereToolStripMenuItem.PerformClick()
        Dim l As Form_WPListe = f.PanelF.Controls.OfType(Of Form_WPListe).Single
        Waehlen(l.DGV, "Test AG")
        Dim Kunden As String() = Nothing
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ListeDGVAnzeige)(Sub() l.KundenToolStripMenuItem.PerformClick(),
            Sub(a)
                Kunden = a.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_name").Value)).ToArray
                a.but_Schliessen.PerformClick()
            End Sub))
        Assert.Equal({CStr(Test_004_Formulare.Sql("SELECT txt_name FROM Kunden WHERE ID = {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}}"))}, Kunden)
        Hauptfenster.Schliessen(f)
    End Sub

End Class
