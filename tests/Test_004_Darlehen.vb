Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Loans from 004's main window behind the licence check: a new liability is chosen in
''' the list of liabilities ("Verbindlichkeiten", Form_Verm → Form_Wahl) and entered in its dialog
''' as a user would — the instalment loan (Form_Ratenkredit) with its effective rate and its
''' collateral (Form_Kreditsicherheiten; an own asset and a land charge chosen in Form_KrSicherheitenWahl), the annuity loan (Form_ImmoAnnuDarlehen) with its start data
''' (Form_DarlehenBerechnen) and its changes. Needs DISPLAY.
''' </summary>
Public Class Test_004_Darlehen

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>The list of liabilities in the main window; "neu" there, the kind in Form_Wahl, then the dialog T.</summary>
    Private Shared Function Neu(Of T As Form)(ByVal f As Form_Main, ByVal Kategorie As String, ByVal Art As String, ByVal Eingabe As Action(Of T)) As String
        Hauptfenster.Aufrufen(f, "Form_Verb_Aufruf")
        Dim v As Form_Verm = f.PanelF.Controls.OfType(Of Form_Verm).Single
        Meldungen.Abholen()
        Return Test_004_Formulare.Gewaehlt(Of T)(Sub() v.NeuToolStripMenuItem.PerformClick(), Kategorie, Art, Eingabe)
    End Function

    ''' <summary>
    ''' The annuity loan "D 4711" at "Testbank" from 15.01.2020: 100.000,00 at 3 % with a rate of 500,00,
    ''' first due 28.02.2020, worked out in the calculation dialog.
    ''' </summary>
    Friend Shared Sub Annuitaet_berechnen(ByVal d As Form_ImmoAnnuDarlehen)
        d.txt_Vertragsnummer.Text = "D 4711"
        d.lbl_Vertragspartner.Text = "Testbank"
        d.txtdVertragsbeginn.Text = "15.01.2020"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_DarlehenBerechnen)(Sub() d.But_Darlehen_berechnen.PerformClick(),
            Sub(b)
                b.txtwStartwert.Text = "100.000,00"
                b.txtpStartzinssatz.Text = "3,00"
                b.txtwStartAnnuitaet.Text = "500,00"
                b.txtdfaellig1.Text = "28.02.2020"
                b.but_OK.PerformClick()
            End Sub))
    End Sub

    ''' <summary>Runs Aufruf and answers its question box with "Ja" (the box's default is "Nein").</summary>
    Private Shared Sub Ja(ByVal Aufruf As Action)
        ' the first of the box's buttons (Ja, Nein), pressed by the message-box watcher
        Meldungen.Knopf = 0
        Try
            Aufruf()
        Finally
            Meldungen.Knopf = -1
        End Try
    End Sub

    <Fact>
    Public Sub Ratenkredit_zeigt_den_Effektivzins_und_fuehrt_Kreditsicherheiten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Dim Rendite As String = "", Liste As New List(Of String), Danach As Integer, Pfand As Object = Nothing, Grundschuld As Object = Nothing
            Test_004_Umsaetze.Girokonto(f)
            Test_004_Produkte.Immobilie_mit_Grundbuch(f)
            Dim Offen As String = Neu(Of Form_Ratenkredit)(f, "sonstige Kredite und Darlehen", "Ratenkredit",
                Sub(d)
                    d.txtsVertragsnummer.Text = "RK 815"
                    ' the lender picked in the list of partners: the creditor of the land charge
                    Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_VPWahlNeu))
                    d.txtdVertragsbeginn.Text = "01.01.2020"
                    d.txtwStartwert.Text = "1.125,51"
                    d.txtdStartdatum.Text = "01.01.2020"
                    d.txtpZinssatz.Text = "12,00"
                    d.txtdAb.Text = "01.02.2020"
                    d.txtiRatenanzahl.Text = "12"
                    d.comiIntervallAllMon.SelectedIndex = d.comiIntervallAllMon.FindStringExact("monatlich")
                    d.txtwBetrag.Text = "100,00"
                    d.comiEAKategorie.SelectedIndex = 1
                    d.but_NeuBerechnen.PerformClick()
                    Rendite = d.lblpRendite.Text
                    d.But_Speichern.PerformClick()
                    d.Activate()
                    d.TabControl1.Focus()
                    d.TabControl1.SelectedTab = d.TabPageKreditsicherheiten
                    Application.DoEvents()
                    Dim s As Form_Kreditsicherheiten = d.TabPageKreditsicherheiten.Controls.OfType(Of Form_Kreditsicherheiten).Single
                    ' neither an asset nor a remark: refused by the dialog's own check, its hint in a window
                    Dim Hinweis As String = ""
                    Assert.Contains("offen bei", Test_004_Formulare.Bedienen(Of Form_Kreditsicherheit)(Sub() s.but_Neu_Dok.PerformClick(),
                        Sub(k)
                            k.comiSicherungsart.SelectedIndex = k.comiSicherungsart.FindStringExact("Verpfändung")
                            k.but_ok.PerformClick()
                            Hinweis = Application.OpenForms.OfType(Of Form_Validierungsfehler).Single(Function(h) h.Visible).RichTextBox1.Text
                        End Sub))
                    Assert.Equal("Bitte wählen Sie eine Sicherheit oder erfassen Sie diese unter ""Bemerkungen"".", Hinweis)
                    ' the first pledges an own asset, the Girokonto, chosen in the list of the customer's assets; the
                    ' third, with no kind chosen, the lender's land charge, chosen in the list of those (its kind comes with it)
                    For Each Paar As String() In {({"Verpfändung", "", "1.000,00"}), ({"Abtretung still", "Lohnabtretung", "2.000,00"}), ({"", "", "50.000,00"})}
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kreditsicherheit)(Sub() s.but_Neu_Dok.PerformClick(),
                            Sub(k)
                                k.comiSicherungsart.SelectedIndex = k.comiSicherungsart.FindStringExact(Paar(0))
                                If Paar(1) = "" Then
                                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KrSicherheitenWahl)(Sub() Call If(Paar(0) = "", k.but_GSwaehlen, k.but_SicherheitWaehlen).PerformClick(),
                                        Sub(w)
                                            w.DataGridView1.Rows(0).Selected = True
                                            w.but_ok.PerformClick()
                                        End Sub))
                                End If
                                k.txt_sText.Text = Paar(1)
                                k.txtwBetrag.Text = Paar(2)
                                k.txtdVertragsdatum.Text = "01.01.2020"
                                k.but_ok.PerformClick()
                            End Sub))
                    Next
                    Application.DoEvents()
                    Liste.AddRange(s.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_text").Value) & ": " & CStr(r.Cells("Bezeichnung").Value)))
                    Pfand = Test_004_Formulare.Sql("SELECT ID__Vermoegen FROM Sicherheiten WHERE byt_Art = 3")
                    Grundschuld = Test_004_Formulare.Sql("SELECT ID__Grundbuch FROM Sicherheiten WHERE byt_Art = 22")
                    s.DGV.ClearSelection()
                    s.DGV.Rows(0).Selected = True
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kreditsicherheit)(Sub() s.but_Entfernen_Dok.PerformClick(), Sub(k) k.but_ok.PerformClick()))
                    Application.DoEvents()
                    Danach = s.DGV.Rows.Count
                    d.TabControl1.SelectedIndex = 0
                    d.but_OK.PerformClick()
                End Sub)
            Assert.True(Offen = "", Offen)
            Assert.Equal({"Verpfändung: Girokonto", "Grundschuld (mit Brief): Haus am See Seeweg 1", "Abtretung still: Lohnabtretung"}, Liste)
            Assert.Equal(Test_004_Formulare.Sql("SELECT ID FROM Grundbuch WHERE byt_Abteilung = 3"), Grundschuld)
            Assert.Equal(Test_004_Formulare.Sql("SELECT ID__VermVerb FROM Vertrag WHERE txt_Vertragsnummer = 'GK 0815'"), Pfand)
            ' 12 monthly rates of 100 from a month after the payout repay 100 · (1 − 1,01^−12) / 0,01 = 1.125,51
            ' at 1 % a month, so the effective annual rate (PAngV, months as twelfths) is 1,01^12 − 1 = 12,68 %
            Assert.Equal("12,68", Rendite)
            Assert.Equal(12.68, CDbl(Test_004_Formulare.Sql("SELECT VermVerb.dbl_Rendite FROM VermVerb INNER JOIN Vertrag ON Vertrag.ID__VermVerb = VermVerb.ID WHERE Vertrag.txt_Vertragsnummer = 'RK 815'")), 2)
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>
    ''' The calculation dialog of an annuity loan: a disagio of 2 % entered for 100.000,00, then the amount
    ''' changed to 200.000,00; on leaving the amount the disagio follows its percentage and is taken over.
    ''' </summary>
    <Fact>
    Public Sub Darlehensrechnung_rechnet_das_Disagio_zum_neuen_Betrag()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Dim Disagio As String = ""
            Dim Offen As String = Neu(Of Form_ImmoAnnuDarlehen)(f, "Immobiliendarlehen", "Annuitätendarlehen",
                Sub(d)
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_DarlehenBerechnen)(Sub() d.But_Darlehen_berechnen.PerformClick(),
                        Sub(b)
                            b.txtwStartwert.Text = "100.000,00"
                            b.txtpStartzinssatz.Text = "3,00"
                            b.txtwStartAnnuitaet.Text = "1.000,00"
                            b.txtdfaellig1.Text = "28.02.2020"
                            b.txtpDisagioP.Focus()
                            b.txtpDisagioP.Text = "2,000"
                            b.txtpDisagioP.Modified = True
                            b.txtwStartwert.Focus()
                            b.txtwStartwert.Text = "200.000,00"
                            b.but_OK.Focus()
                            b.but_OK.PerformClick()
                        End Sub))
                    Disagio = d.lblwDisagio.Text
                    d.but_Abbrechen.PerformClick()
                End Sub)
            Assert.Equal("", Offen)
            Assert.Equal("", Meldungen.Abholen())
            Assert.Equal("4.000,00", Disagio)
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    <Fact>
    Public Sub Annuitaetendarlehen_rechnet_den_Tilgungsplan_und_fuehrt_Aenderungen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Dim Gespeichert As String = "", Zeilen As Integer, Heute As Date, Vorher As Date
            Dim Alt As Double, Zins As Double, Tilgung As Double, Neu_ As Double, Rate As Double
            Dim Aenderungen As New List(Of String), NachLoeschen As Integer
            Dim Offen As String = Neu(Of Form_ImmoAnnuDarlehen)(f, "Immobiliendarlehen", "Annuitätendarlehen",
                Sub(d)
                    Annuitaet_berechnen(d)
                    ' a new loan is stored before its payout; the plan follows from the payout
                    d.but_Speichern.PerformClick()
                    Gespeichert = Meldungen.Abholen()
                    d.TabControl1.Focus()
                    d.TabControl1.SelectedTab = d.TabPage_Aenddaten
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Darlehensauszahlung)(Sub() d.but_NeuAuszahlung.PerformClick(),
                        Sub(a)
                            a.txtdDatum.Text = "15.01.2020"
                            a.txtwBetrag.Text = "100.000,00"
                            a.but_OK.PerformClick()
                        End Sub))
                    d.TabControl1.SelectedTab = d.TabPage_Tilgungsplan
                    Zeilen = d.DGV_TP.Rows.Count
                    ' the 13th rate: a month's interest at 3 % on the balance before it, the rest of 500 repays
                    Dim Raten As DataGridViewRow() = d.DGV_TP.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not IsDBNull(r.Cells("FaelligeRate").Value) AndAlso CDbl(r.Cells("FaelligeRate").Value) = 500).ToArray
                    Alt = CDbl(d.DGV_TP.Rows(Raten(12).Index - 1).Cells("Kapital").Value)
                    Zins = CDbl(Raten(12).Cells("bezZins").Value)
                    Tilgung = CDbl(Raten(12).Cells("Tilgung").Value)
                    Neu_ = CDbl(Raten(12).Cells("Kapital").Value)
                    Rate = CDbl(Raten(12).Cells("FaelligeRate").Value)
                    d.But_heute.PerformClick()
                    Heute = CDate(d.DGV_TP.CurrentRow.Cells("Datum").Value)
                    Vorher = CDate(d.DGV_TP.Rows(d.DGV_TP.CurrentRow.Index - 1).Cells("Datum").Value)

                    ' changes: the chooser of the list's context menu, then changed and deleted
                    d.TabControl1.SelectedTab = d.TabPage_Aenddaten
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Zinssatzaenderung)(
                        Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_AnnAendWahl)(Sub() d.NeuAnlegenTSMI.PerformClick(),
                            Sub(w)
                                w.rad_Zinssatz.Checked = True
                                w.but_OK.PerformClick()
                            End Sub)),
                        Sub(z)
                            z.txtdDatum.Text = "15.01.2025"
                            z.txtpBetrag.Text = "4,00"
                            z.RaB_NichtAnpassen.Checked = True
                            z.but_OK.PerformClick()
                        End Sub))
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Sondertilgung)(Sub() d.but_NeuSondertilgung.PerformClick(),
                        Sub(t)
                            t.txtdDatum.Focus()
                            t.txtdDatum.Text = "30.06.2021"
                            t.txtwBetrag.Focus()
                            t.txtwBetrag.Text = "5.000,00"
                            t.but_OK.PerformClick()
                        End Sub))
                    d.but_OK.PerformClick()
                End Sub)
            Assert.True(Offen = "", Offen)
            Assert.Equal("", Gespeichert)
            Assert.Equal("", Meldungen.Abholen())
            ' monthly 500 on 100.000 at 3 %: about 23 years of rates
            Assert.InRange(Zeilen, 270, 290)
            Assert.Equal(500, Rate)
            Assert.Equal(Math.Round(Alt * 0.03 / 12, 2), Zins, 2)
            Assert.Equal(500 - Zins, Tilgung, 2)
            Assert.Equal(Alt - Tilgung, Neu_, 2)
            Assert.True(Heute >= Date.Today AndAlso Vorher < Date.Today)

            ' opened again as the program opens a stored contract: a change is changed and one deleted
            Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'D 4711' AND byt_Dialog = 101")
            Assert.IsType(Of Guid)(ID)
            Dim Startwert As String = "", Rate2 As String = ""
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                Sub(d)
                    Startwert = d.lblwStartwert.Text
                    Rate2 = d.lblwStartAnnuitaet.Text
                    d.lbl_Vertragspartner.Text = "Testbank" ' the partner is entered as text above, not picked
                    d.TabControl1.Focus()
                    d.TabControl1.SelectedTab = d.TabPage_Aenddaten
                    Dim Zeile = Function(Anfang As String) d.DGV_Aend.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("txt_Art").Value).StartsWith(Anfang))
                    d.DGV_Aend.ClearSelection()
                    Zeile("Zinssatz").Selected = True
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Zinssatzaenderung)(Sub() d.but_Aendern.PerformClick(),
                        Sub(z)
                            z.txtpBetrag.Text = "4,50"
                            z.but_OK.PerformClick()
                        End Sub))
                    Aenderungen.AddRange(d.DGV_Aend.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_Art").Value)))
                    d.DGV_Aend.ClearSelection()
                    Zeile("Sondertilgung").Selected = True
                    Ja(Sub() d.but_Loeschen_DAenderg.PerformClick())
                    NachLoeschen = d.DGV_Aend.Rows.Count
                    Application.DoEvents()
                    d.but_OK.PerformClick()
                End Sub))
            Assert.Equal("100.000,00", Startwert)
            Assert.Equal("500,00", Rate2)
            Assert.Contains(Aenderungen, Function(a) a.StartsWith("Zinssatzänderung: 4,500%"))
            Assert.Contains(Aenderungen, Function(a) a.StartsWith("Sondertilgung: 5.000,00"))
            Assert.Equal(Aenderungen.Count - 1, NachLoeschen)
            Assert.Equal(4.5, CDbl(Test_004_Formulare.Sql("SELECT wae_Wert FROM Aenderungsdaten WHERE byt_Art = 3")), 2)
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Aenderungsdaten WHERE byt_Art = 4")))
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>
    ''' An instalment loan with quarterly rates: the last of 4 rates from 01.04.2020 falls due on
    ''' 01.01.2021, three intervals after the first, and the effective rate counts only those 4 rates.
    ''' </summary>
    <Fact>
    Public Sub Ratenkredit_vierteljaehrlich_endet_mit_der_letzten_Rate()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Dim Bis As String = "", Rendite As String = ""
            Dim Offen As String = Neu(Of Form_Ratenkredit)(f, "sonstige Kredite und Darlehen", "Ratenkredit",
                Sub(d)
                    d.txtdStartdatum.Text = "01.01.2020"
                    d.txtwStartwert.Text = "371,71"
                    d.txtdAb.Text = "01.04.2020"
                    d.txtiRatenanzahl.Text = "4"
                    d.comiIntervallAllMon.SelectedIndex = d.comiIntervallAllMon.FindStringExact("vierteljährlich")
                    d.txtwBetrag.Text = "100,00"
                    d.but_NeuBerechnen.PerformClick()
                    Bis = d.lbldbis.Text
                    Rendite = d.lblpRendite.Text
                    d.but_Abbrechen.PerformClick()
                End Sub)
            Assert.True(Offen = "", Offen)
            Assert.Equal("01.01.2021", Bis)
            ' 4 quarterly rates of 100 repay 100 · (1 − 1,03^−4) / 0,03 = 371,71 at 3 % a quarter: 1,03^4 − 1 = 12,55 %
            Assert.Equal("12,55", Rendite)
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>
    ''' An instalment loan of 2 monthly rates whose deviating last rate falls due today: both rates
    ''' count as paid, so the balance worked out is 0, not one regular rate less than nothing.
    ''' </summary>
    <Fact>
    Public Sub Ratenkredit_letzte_abweichende_Rate_heute_nichts_mehr_offen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Dim Stand As String = ""
            Dim Offen As String = Neu(Of Form_Ratenkredit)(f, "sonstige Kredite und Darlehen", "Ratenkredit",
                Sub(d)
                    d.txtdStartdatum.Text = Today.AddMonths(-2).ToShortDateString
                    d.txtwStartwert.Text = "150,00"
                    d.txtdAb.Text = Today.AddMonths(-1).ToShortDateString
                    d.txtiRatenanzahl.Text = "2"
                    d.comiIntervallAllMon.SelectedIndex = d.comiIntervallAllMon.FindStringExact("monatlich")
                    d.txtwBetrag.Text = "100,00"
                    d.txtwAbwLetzteRate.Text = "50,00"
                    d.but_NeuBerechnen.PerformClick()
                    Stand = d.txtwWertAktuell.Text
                    d.but_Abbrechen.PerformClick()
                End Sub)
            Assert.True(Offen = "", Offen)
            Assert.Equal(0, CDbl(Stand))
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

End Class
