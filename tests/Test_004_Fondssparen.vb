Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' A fund savings plan from the balance list behind the licence check: the fund chosen by its
''' ISIN in the depot, instalments, a sale, saving, the recalculation after a new price, book-out and deletion. Needs DISPLAY.
''' </summary>
Public Class Test_004_Fondssparen

    ''' <summary>
    ''' Runs before each test, as in the other test classes.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>
    ''' One ISIN serves as the fund's row key, as the plan's contract number and in every lookup
    ''' below.
    ''' </summary>
    Private Const ISIN As String = "DE000FS12342"

    ''' <summary>
    ''' A depot holding the fund (price 50,00), then through the list's "neu" a savings plan on it of 40 units,
    ''' monthly instalments of 100,00 through 2025 and a sale of 300,00 (the depot shown as the list hands it on); returns the plan's contract ID.
    ''' </summary>
    Private Shared Function Sparplan_anlegen(ByVal f As Form_Main) As Guid
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(f)
        ' The depot comes from Depot_anlegen; the fund's ID is made here so that the holding row
        ' can point to it.
        Dim IDDepot As Guid = Test_004_Formulare.Depot_anlegen(), IDWP As Guid = Guid.NewGuid
        ' The fund is stored with price 50, dated today, in EUR at rate 1; its branch is taken by
        ' subquery from Liste, so a Branche entry 'sonstige' must exist.
        Test_004_Formulare.Sql("INSERT INTO WP (ID, txt_ISIN, txt_KennNr, txt_Bezeichnung, txt_WPArt, lon_WPArt1, lon_WPArt2, lon_Risiko, lon_KursProXNW, lon_wahrung, txt_waehrungskuerzel, dbl_waehrungskurs, dbl_aktKurs, dat_Kursdatum, lon_Region, lon_Branche, byt_ArtKursAktu) " &
                               "VALUES ({Guid {" & IDWP.ToString & "}}, '" & ISIN & "', 'FS1234', 'Testfonds Global', 'Fonds', 2, 105030300, 1, 1, 0, 'EUR', 1, 50, " & Service.DatumInSQL(Today) & ", 276, (SELECT lon_lID FROM Liste WHERE txt_Kategorie = 'Branche' AND txt_Text = 'sonstige'), 0)")
        ' A holding of the fund in that depot for IDKunde1, worth 1000, from which the savings
        ' plan takes the fund.
        Test_004_Formulare.Sql("INSERT INTO VermVerb (ID, ID__idWP, ID__idDepot, ID__idKunde, txt_Bezeichnung, byt_Dialog, lon_Art, txt_Kategorie, byt_bKategorie, jn__VermFord, jn__Vermoegen, JN__NichtMitzaehlen, wae_WertAktuell) VALUES ({Guid {" &
                               Guid.NewGuid.ToString & "}}, {Guid {" & IDWP.ToString & "}}, {Guid {" & IDDepot.ToString & "}}, {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}}, 'Fonds: Testfonds Global', 18, 105030300, 'Wertpapiere', 5, True, True, False, 1000)")
        ' Start values that differ from the expected ones, so a handler that never ran fails the
        ' checks below.
        Dim Fonds As String = "x", Depot As String = "", Raten As Integer = -1
        ' The outer Bedienen waits for Form_Fondssparen, and its opener is the inner Liste_Neu:
        ' entering the ISIN in Form_WPNeu and pressing OK leads on to the savings plan dialog.
        Dim Aus As String = Test_004_Formulare.Bedienen(Of Form_Fondssparen)(
            Sub() Fonds = Test_004_Produkte.Liste_Neu(Of Form_WPNeu)(Liste, "Wertpapiere", "Fonds-Ansparen",
                                                                   Sub(w)
                                                                       w.txt_ISIN.Text = ISIN
                                                                       w.but_ok.PerformClick()
                                                                   End Sub),
            Sub(d)
                ' Read before anything is entered, as the list handed the depot on.
                Depot = d.LabelDepotNr.Text
                d.txt5Nominalbetrag.Text = "40"
                ' One instalment line of 100,00 a month over 2025, which gives one row in DGV.
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                               Sub(b)
                                                                                   b.txtdAb.Text = "01.01.2025"
                                                                                   b.txtdBis.Text = "31.12.2025"
                                                                                   b.txtwBetrag.Text = "100,00"
                                                                                   b.but_ok.PerformClick()
                                                                               End Sub))
                Raten = d.DGV.Rows.Count
                ' A sale of 300,00 on 15.06.2025, entered in the second table.
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Datum_Betrag)(Sub() d.but_NeuV.PerformClick(),
                                                                                  Sub(v)
                                                                                      v.txtdDatum.Text = "15.06.2025"
                                                                                      v.txtwBetrag.Text = "300,00"
                                                                                      v.but_OK.PerformClick()
                                                                                  End Sub))
                d.but_ok.PerformClick()
            End Sub)
        ' Both results are joined and must be empty, so both dialogs were found and worked.
        Assert.Equal("", Fonds & Aus)
        Assert.Equal(1, Raten)
        Assert.Equal("4711 Testbank", Depot)
        ' The plan's contract has the ISIN as its number and dialog code 15; the conversion to
        ' Guid throws if no such contract was stored.
        Return CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE byt_Dialog = 15 AND txt_Vertragsnummer = '" & ISIN & "'"), Guid)
    End Function

    ''' <summary>The value of Feld in the plan's row of Tabelle (VermVerb or DetailWertpapier, joined through its contract).</summary>
    Private Shared Function Wert(ByVal ID As Guid, ByVal Tabelle As String, ByVal Feld As String) As Object
        ' Vertrag points to VermVerb through ID__VermVerb and to any other table through
        ' ID__Vertragsdetails; Tabelle and Feld go into the SQL exactly as given.
        Dim Verweis As String = If(Tabelle = "VermVerb", "t.ID__VermVerb", "t.ID__Vertragsdetails")
        Return Test_004_Formulare.Sql("SELECT x." & Feld & " FROM " & Tabelle & " x INNER JOIN Vertrag t ON " & Verweis & " = x.ID WHERE t.ID = {Guid {" & ID.ToString & "}}")
    End Function

    <Fact>
    Public Sub Sparplan_mit_Raten_und_Verkauf_wird_gespeichert_und_gelesen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Sparplan_anlegen(f)
        ' Creating the plan leaves exactly this one message.
        Assert.Equal("Neuanlage Fondssparen: Bitte aktualisieren Sie jetzt die Wertpapierkurse, damit der Wert der Fonds berechnet wird.", Meldungen.Abholen())
        ' the fund's kind 105030300 as a savings plan, on the fund already in WP
        Assert.Equal(105040300L, CLng(Test_004_Formulare.Sql("SELECT lon_VArt FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}")))
        ' There is still only one WP row for the ISIN, so the plan used the existing fund.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM WP WHERE txt_ISIN = '" & ISIN & "'")))
        ' The plan's VermVerb row points to that same WP row.
        Assert.Equal(Test_004_Formulare.Sql("SELECT ID FROM WP WHERE txt_ISIN = '" & ISIN & "'"), Wert(ID, "VermVerb", "ID__idWP"))
        ' 12 × 100,00 paid in, 300,00 back: 900,00 invested; 40 × 50,00 = 2.000,00 worth, 1.100,00 gained
        Assert.Equal(2000D, CDec(Wert(ID, "VermVerb", "wae_WertAktuell")))
        ' The start date is the first instalment's Ab date.
        Assert.Equal(CDate("01.01.2025"), CDate(Wert(ID, "VermVerb", "dat_Startdatum")))
        Assert.Equal(40D, CDec(Wert(ID, "DetailWertpapier", "dbl_Stueck")))
        Assert.Equal(900D, CDec(Wert(ID, "DetailWertpapier", "wae_investiert")))
        Assert.Equal(1100D, CDec(Wert(ID, "DetailWertpapier", "wae_GewinnVerlust")))
        ' The EinAus row with JN__EINAUS False and LON_ART 186 holds the monthly rate of 100,00.
        Assert.Equal(100D, CDec(Test_004_Formulare.Sql("SELECT WAE_BETRAG FROM EinAus WHERE JN__EINAUS = False AND LON_ART = 186 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))
        ' The sale is stored as an EinAusEinzeln row named after the fund with a net amount of
        ' 300; the name and the amount are joined with a bar for one comparison.
        Assert.Equal("Verkauf Testfonds Global|300", Test_004_Formulare.Sql("SELECT txt_Bezeichnung FROM EinAusEinzeln WHERE ID__idFremd = {Guid {" & ID.ToString & "}}").ToString & "|" &
                     CDec(Test_004_Formulare.Sql("SELECT wae_Netto FROM EinAusEinzeln WHERE ID__idFremd = {Guid {" & ID.ToString & "}}")))

        ' a new price of 55,00 taken in by the recalculation of all securities (Einstellungen: value with selling costs):
        ' 40 × 55,00 = 2.200,00 worth, 2.200,00 − 900,00 = 1.300,00 gained
        Test_004_Formulare.Sql("UPDATE WP SET dbl_aktKurs = 55 WHERE txt_ISIN = '" & ISIN & "'")
        ' Opened with the helper from Test_004_Einstellungen on the same main window.
        Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
        ' Knopf 0 answers the warning that the switch raises, and Finally sets it back to -1.
        Meldungen.Knopf = 0
        Try
            ' Checking the radio button starts the recalculation of all securities at the new
            ' price.
            e.rad_WPVerm_KWVerkGeb.Checked = True
        Finally
            Meldungen.Knopf = -1
        End Try
        Assert.StartsWith("ACHTUNG: Achtung, diese Umstellung ist sehr rechenintensiv.", Meldungen.Abholen())
        Assert.Equal(2200D, CDec(Wert(ID, "VermVerb", "wae_WertAktuell")))
        Assert.Equal(1300D, CDec(Wert(ID, "DetailWertpapier", "wae_GewinnVerlust")))

        ' opened again from the list: instalment and sale are listed and counted; the instalment raised to 120,00,
        ' the sale deleted: 12 × 120,00 = 1.440,00 invested, 2.200,00 − 1.440,00 = 760,00 gained
        Dim Gelesen As String = "", Geaendert As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Fondssparen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                ' Read before any change: one instalment row and one sale, 12 × 100,00 = 1.200,00
                ' paid in, 300,00 received from the sale, and a total return of 1.300,00 at the
                ' new price.
                Gelesen = d.DGV.Rows.Count & "|" & d.DGV_V.Rows.Count & "|" & d.lblwEinbezahlt.Text & "|" & d.lblwErloes.Text & "|" & d.lblwErtragGesamt.Text
                ' The row is selected so that the change button has an instalment to work on.
                d.DGV.Rows(0).Selected = True
                Geaendert = Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_aendern.PerformClick(),
                                                                          Sub(b)
                                                                              b.txtwBetrag.Text = "120,00"
                                                                              b.but_ok.PerformClick()
                                                                          End Sub)
                d.DGV_V.Rows(0).Selected = True
                ' Deleting the selected sale shows Form_Datum_Betrag, which is confirmed with OK.
                Geaendert &= Test_004_Formulare.Bedienen(Of Form_Datum_Betrag)(Sub() d.but_LoeschenDGVRV.PerformClick(), Sub(v) v.but_OK.PerformClick())
                ' The instalment's amount as the grid formats it, the number of sales and both
                ' totals, taken after both changes.
                Geaendert &= d.DGV.Rows(0).Cells("Betrag").FormattedValue & "|" & d.DGV_V.Rows.Count & "|" & d.lblwEinbezahlt.Text & "|" & d.lblwErloes.Text
                d.but_ok.PerformClick()
            End Sub))
        Assert.Equal("1|1|1.200,00|300,00|1.300,00", Gelesen)
        Assert.Equal("120,00|0|1.440,00|0,00", Geaendert)
        Assert.Equal("", Meldungen.Abholen())
        ' The raised rate is stored in EinAus.
        Assert.Equal(120D, CDec(Test_004_Formulare.Sql("SELECT WAE_BETRAG FROM EinAus WHERE JN__EINAUS = False AND LON_ART = 186 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))
        ' The sale row is gone from EinAusEinzeln.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAusEinzeln WHERE ID__idFremd = {Guid {" & ID.ToString & "}}")))
        Assert.Equal(1440D, CDec(Wert(ID, "DetailWertpapier", "wae_investiert")))
        Assert.Equal(760D, CDec(Wert(ID, "DetailWertpapier", "wae_GewinnVerlust")))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Sparplan_wird_erst_ohne_Anteile_ausgebucht_und_dann_geloescht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Sparplan_anlegen(f)
        ' Discards the message left by creating the plan.
        Meldungen.Abholen()
        ' Aufloesung starts non-empty and Gefragt False, so they show that the second dissolution
        ' was worked and that the first dialog never appeared.
        Dim Aufloesung As String = "x", Gefragt As Boolean = False
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Fondssparen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                ' refused while units are held
                Test_004_Formulare.Bedienen(Of Form_Vertragsaufloesung)(Sub() d.but_KontoAufloesen.PerformClick(),
                                                                       Sub(a)
                                                                           ' This runs only if the dissolution dialog shows
                                                                           ' while 40 units are held; Gefragt must stay False.
                                                                           Gefragt = True
                                                                           a.but_Abbrechen.PerformClick()
                                                                       End Sub)
                ' With no units left, the account can be dissolved.
                d.txt5Nominalbetrag.Text = "0"
                Aufloesung = Test_004_Formulare.Bedienen(Of Form_Vertragsaufloesung)(Sub() d.but_KontoAufloesen.PerformClick(),
                                                                                    Sub(a)
                                                                                        a.dtp_aufloesungsdatum.Value = CDate("31.12.2025")
                                                                                        a.but_OK.PerformClick()
                                                                                    End Sub)
            End Sub))
        Assert.False(Gefragt)
        Assert.Equal("", Aufloesung)
        ' The refusal from the first attempt names the 40 units still held.
        Assert.Equal("Wertpapiere aus Depot löschen: Dieses Wertpapier kann nicht ausgebucht werden, da Sie noch 40 Stück im Bestand haben." & vbCrLf &
                     "Löschen Sie einfach den Bestand (derz. Anteile).", Meldungen.Abholen())
        ' Dissolving marks the contract as deleted and leaves 0 units.
        Assert.True(CBool(Test_004_Formulare.Sql("SELECT jn__geloescht FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}")))
        Assert.Equal(0D, CDec(Wert(ID, "DetailWertpapier", "dbl_Stueck")))

        ' deleted from the list: the question answered "Ja" while the dialog loads, so it never shows; the plan and its rows are gone, the fund held in the depot stays
        Meldungen.Knopf = 0
        Try
            ' With eAenderArt.Loeschen, Bedienen reports the dialog as not opened, so the empty
            ' handler never runs.
            Assert.Equal("nicht geöffnet: Form_Fondssparen", Test_004_Formulare.Bedienen(Of Form_Fondssparen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Loeschen), Sub(d) Return))
        Finally
            Meldungen.Knopf = -1
        End Try
        Assert.Equal("Löschen: Wirklich Fondssparvertrag löschen?", Meldungen.Abholen())
        ' Each string is a table with the column its WHERE tests; the VermVerb entry is filtered
        ' by customer and dialog code 15, the others by the plan's ID.
        For Each Tabelle As String In {"Vertrag WHERE ID", "EinAus WHERE ID__VERTRAG", "EinAusEinzeln WHERE ID__idFremd", "VermVerb WHERE byt_Dialog = 15 AND ID__idKunde"}
            ' The table text is on both sides, so a failing count names its table.
            Assert.Equal(Tabelle & " 0", Tabelle & " " & CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM " & Tabelle & " = {Guid {" & If(Tabelle.StartsWith("VermVerb"), Test_004_Formulare.IDKunde1, ID).ToString & "}}")))
        Next
        ' The fund's WP row survives the deletion of the plan.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM WP WHERE txt_ISIN = '" & ISIN & "'")))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Beendete_dynamische_Rate_zaehlt_nicht_mehr_zur_Rate_heute()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Sparplan_anlegen(f)
        Meldungen.Abholen()
        ' a dynamic instalment 2024-2025, 100,00 monthly raised by 3 % from 2025: ended, so today's rate stays 0
        Dim Aus As String = "x"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Fondssparen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                Aus = Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                    Sub(b)
                                                                        ' The instalment runs over 2024 and 2025, and its
                                                                        ' dynamic increase starts on 01.01.2025.
                                                                        b.txtdAb.Text = "01.01.2024"
                                                                        b.txtdBis.Text = "31.12.2025"
                                                                        b.chk_Dyn.Checked = True
                                                                        b.txtwDynStartBetrag.Text = "100,00"
                                                                        b.txtpDynProz.Text = "3"
                                                                        b.txtdDynStart.Text = "01.01.2025"
                                                                        b.but_ok.PerformClick()
                                                                    End Sub)
                ' The number of instalment rows and the paid-in total, read after the new line was
                ' saved.
                Aus &= d.DGV.Rows.Count & "|" & d.lblwEinbezahlt.Text
                d.but_ok.PerformClick()
            End Sub))
        ' 12 × 100,00 fixed, then 12 × 100,00 and 12 × 103,00 dynamic
        Assert.Equal("2|3.636,00", Aus)
        ' The expected 0 rests on both instalments having ended on 31.12.2025, before the current
        ' date.
        Assert.Equal(0D, CDec(Wert(ID, "VermVerb", "wae_Rate")))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
