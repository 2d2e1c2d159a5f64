Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Income and expenses from 004's main window behind the licence check: regular entries and flat
''' amounts (Form_EinnAusg), the salary changed and deleted, the annual
''' overview, the account movements and the chronological list, the exemption orders, the household
''' book and its evaluations. Needs DISPLAY.
''' </summary>
Public Class Test_004_EinAus

    ''' <summary>
    ''' A new instance per fact means message collection restarts for each test.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>The main window with customer 1 and a bank among the contract partners.</summary>
    Private Shared Function Hauptfenster_mit_Bank() As Form_Main
        ' Every test of this class starts from this window.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The bank is inserted directly, with jn__jnKI True and jn__Auslandsbank False, so the
        ' contract dialogs' partner choice has a bank to offer.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnKI, jn__Auslandsbank) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Testbank', True, False)")
        ' Messages from opening are drained, so each test's later Assert.Equal("",
        ' Meldungen.Abholen()) sees only its own.
        Meldungen.Abholen()
        Return f
    End Function

    ''' <summary>Opens the view of the main window that Aufruf shows and returns it.</summary>
    Private Shared Function Ansicht(Of T As Form)(ByVal f As Form_Main, ByVal Aufruf As String) As T
        ' Opens the view by its handler name.
        Hauptfenster.Aufrufen(f, Aufruf)
        ' DoEvents processes pending window messages before the panel is searched.
        Application.DoEvents()
        ' Single fails if the view of type T is missing from PanelF or appears twice.
        Return f.PanelF.Controls.OfType(Of T).Single
    End Function

    ''' <summary>
    ''' Fills the regular entry dialog with a monthly cash amount from January of Jahr; OK without the
    ''' amount is refused first. The contract's partner is the bank.
    ''' </summary>
    Private Shared Sub Monatlich(ByVal d As Form_VEA, ByVal Bezeichnung As String, ByVal Jahr As Integer, ByVal Betrag As String, ByVal Vertrag As String)
        ' The first block fills only the general fields and leaves the amount empty.
        d.txtsEABezeichnung.Text = Bezeichnung
        d.comiIntervallAllMon.Text = "monatlich"
        d.comiZahlungsart.Text = "Barzahlung"
        d.txtdAb.Text = "01.01." & Jahr
        ' This first OK lacks the amount, so the dialog must refuse it and stay visible.
        d.but_OK.PerformClick()
        Assert.True(d.Visible)
        ' The amount sits on tab 0 and the contract fields on tab 1, so the tabs are switched as a
        ' user would.
        d.TabControl1.SelectedIndex = 0
        d.txtwBetrag.Text = Betrag
        d.TabControl1.SelectedIndex = 1
        ' The partner is picked through the dialog's but_WahlNeu button; an empty string means no
        ' message came up.
        Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
        ' Takes the second entry of the contract category list.
        d.comiVKat.SelectedIndex = 1
        d.txtsVBezeichnung.Text = Vertrag
        ' The second OK is made with the amount filled in.
        d.but_OK.PerformClick()
    End Sub

    ''' <summary>
    ''' Flattens each list row into its subitems joined by " | ", so a check can look for a name and
    ''' an amount in one string, such as a row holding Untermiete and 9.000,00.
    ''' </summary>
    Private Shared Function Texte(ByVal l As ListView) As String()
        Return l.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" | ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
    End Function

    <Fact>
    Public Sub Regelmaessige_und_pauschale_Betraege_erscheinen_in_Liste_Jahresuebersicht_und_Kontobewegungen()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        ' Try/Finally closes the main window even when an assertion fails.
        Try
            Dim e As Form_EinnAusg = Ansicht(Of Form_EinnAusg)(f, "Form_EA_Aufruf")
            ' Starting in January of the current year puts all twelve months into the year the
            ' views show.
            Dim Jahr As Integer = Today.Year
            ' a monthly income through Form_Wahl and the contract dialog; without its amount it is refused first
            Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_VEA)(Sub() e.but_NeuEin.PerformClick(), "sonstige Einkommen", "sonstige Einnahme", Sub(d) Monatlich(d, "Untermiete", Jahr, "750,00", "Untermietvertrag")))
            ' Drains the message of the refused first OK.
            Meldungen.Abholen()
            ' The list shows the yearly sum: 750,00 × 12 = 9.000,00.
            Assert.Contains(Texte(e.LiV_Einnahmen), Function(t) t.Contains("Untermiete") AndAlso t.Contains("9.000,00"))

            ' a flat amount for food
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_EinAusPauschDialog)(Sub() e.but_NeuAusVar.PerformClick(),
                Sub(p)
                    ' Takes the second category of the flat amount dialog.
                    p.comiKategorie.SelectedIndex = 1
                    p.com_Bezeichnung.Text = "Lebensmittel"
                    p.txtwMonBetrag.Text = "300,00"
                    p.comiZahlungsart.Text = "Barzahlung"
                    p.but_OK.PerformClick()
                End Sub))
            ' The flat amount is listed per year as well: 300,00 × 12 = 3.600,00.
            Assert.Contains(Texte(e.LiV_Ausgaben), Function(t) t.Contains("Lebensmittel") AndAlso t.Contains("3.600,00"))
            ' Exactly one EinAus row has JN__EINAUS False: the flat amount is the only one of that
            ' kind.
            Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE JN__EINAUS = False")))
            Assert.Equal("", Meldungen.Abholen())

            ' the annual overview shows the income and the flat amount in every month
            Dim j As Form_EinAusJahresuebersicht = Ansicht(Of Form_EinAusJahresuebersicht)(f, "Form_EA_Jahresuebersicht_Aufruf")
            ' Series 0 holds the income and series 1 the expenses. Point Today.Month − 1 is the
            ' current month, January being 0. Math.Abs keeps the check independent of the sign the
            ' chart plots, and 2 is the decimal precision.
            Assert.Equal(750, Math.Abs(j.ChartControlJahr.Series(0).Points(Today.Month - 1).Values(0)), 2)
            Assert.Equal(300, Math.Abs(j.ChartControlJahr.Series(1).Points(Today.Month - 1).Values(0)), 2)

            ' the account movements and the chronological list show the income month by month
            Dim k As Form_EinAus_Umsatzliste = Ansicht(Of Form_EinAus_Umsatzliste)(f, "Form_EA_Kontoumsaetze_Aufruf")
            ' One line per month from January: 12 lines with Untermiete and a date ending in "."
            ' and the year.
            Assert.Equal(12, Texte(k.LiV_Umsaetze).Count(Function(t) t.Contains("Untermiete") AndAlso t.Contains("." & Jahr)))
            ' The chronological list must show the same 12 months.
            Dim c As Form_EinAus_Umsatzliste2 = Ansicht(Of Form_EinAus_Umsatzliste2)(f, "Form_EA_chrono_Aufruf")
            Assert.Equal(12, Texte(c.LiV_Umsaetze).Count(Function(t) t.Contains("Untermiete") AndAlso t.Contains("." & Jahr)))

            Assert.Equal("", Meldungen.Abholen())
        Finally
            ' Always runs, pass or fail.
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>An amount raised by a rate from a start date, with no end date, still appears in every month.</summary>
    <Fact>
    Public Sub Dynamischer_Betrag_ohne_Enddatum_erscheint_in_Kontobewegungen()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim e As Form_EinnAusg = Ansicht(Of Form_EinnAusg)(f, "Form_EA_Aufruf")
            Dim Jahr As Integer = Today.Year
            ' Same monthly income as in the first test, created before it is turned dynamic.
            Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_VEA)(Sub() e.but_NeuEin.PerformClick(), "sonstige Einkommen", "sonstige Einnahme", Sub(d) Monatlich(d, "Untermiete", Jahr, "750,00", "Untermietvertrag")))
            ' Drains the refusal message from Monatlich's first OK.
            Meldungen.Abholen()
            ' 750,00 from January, 2 % more from July on
            Test_004_Formulare.Sql("UPDATE EinAus SET Byt_ArtBerechnung = 1, Dat_DynStart = " & Service.DatumInSQL(New Date(Jahr, 7, 1)) & ", wae_DynStartBetrag = 750, DBL_DynProz = 2, Byt_DynIntervall = 12, DAT_BIS = NULL WHERE txt_Bezeichnung = 'Untermiete'")

            ' The view is opened after the SQL update, so it reads the changed row.
            Dim k As Form_EinAus_Umsatzliste = Ansicht(Of Form_EinAus_Umsatzliste)(f, "Form_EA_Kontoumsaetze_Aufruf")
            ' Still 12 lines: with DAT_BIS NULL the amount has no end date, yet each month of the
            ' year must be listed, before and after the July start of the rise.
            Assert.Equal(12, Texte(k.LiV_Umsaetze).Count(Function(t) t.Contains("Untermiete") AndAlso t.Contains("." & Jahr)))
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>The rows of the contract ID: the contract, its income and expenses and its reminders.</summary>
    Private Shared Function Zeilen(ByVal ID As Object) As String
        ' Each table string ends with its ID column, so appending " = {Guid {...}}" completes the
        ' WHERE. The three counts are joined with "|", so a fully removed contract gives "0|0|0".
        Return String.Join("|", {"Vertrag WHERE ID", "EinAus WHERE ID__VERTRAG", "Termine WHERE ID__idVertrag"}.Select(Function(t) CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM " & t & " = {Guid {" & ID.ToString & "}}")).ToString))
    End Function

    <Fact>
    Public Sub Gehalt_erscheint_in_Kontobewegungen_und_Jahresuebersicht_und_wird_geaendert_und_geloescht()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim e As Form_EinnAusg = Ansicht(Of Form_EinnAusg)(f, "Form_EA_Aufruf")
            Dim Jahr As Integer = Today.Year
            ' The kind is passed empty for the salary dialog. Meldungen.Abholen() is appended so
            ' that a dialog failure or any raised message both make the string non-empty.
            Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_Gehalt)(Sub() e.but_NeuEin.PerformClick(), "Lohn, Gehalt", "",
                Sub(d)
                    Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                    d.comiVKat.SelectedIndex = 1
                    d.txtsVBezeichnung.Text = "Arbeitsvertrag"
                    d.txtdVertragsbeginn.Text = "01.01." & Jahr
                    d.txtwBrutto.Text = "3.250,00"
                    d.but_OK.PerformClick()
                End Sub) & Meldungen.Abholen())
            ' The gross of 3.250,00 is listed per year: × 12 = 39.000,00.
            Assert.Contains(Texte(e.LiV_Einnahmen), Function(t) t.Contains("Arbeitsvertrag") AndAlso t.Contains("39.000,00"))
            ' The new contract is found by byt_Dialog = 22; it is the only such contract at this
            ' point.
            Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE byt_Dialog = 22")

            ' the annual overview and the account movements show it month by month
            Dim j As Form_EinAusJahresuebersicht = Ansicht(Of Form_EinAusJahresuebersicht)(f, "Form_EA_Jahresuebersicht_Aufruf")
            ' The current month's point carries the monthly gross of 3250.
            Assert.Equal(3250, Math.Abs(j.ChartControlJahr.Series(0).Points(Today.Month - 1).Values(0)), 2)
            Dim k As Form_EinAus_Umsatzliste = Ansicht(Of Form_EinAus_Umsatzliste)(f, "Form_EA_Kontoumsaetze_Aufruf")
            ' One line per month of the year for the contract.
            Assert.Equal(12, Texte(k.LiV_Umsaetze).Count(Function(t) t.Contains("Arbeitsvertrag") AndAlso t.Contains("." & Jahr)))
            Assert.Equal("", Meldungen.Abholen())

            ' changed and deleted through the income list's menu
            e = Ansicht(Of Form_EinnAusg)(f, "Form_EA_Aufruf")
            ' Selects the income row with a subitem exactly "Arbeitsvertrag"; Single fails if
            ' there is none or more than one. It is run again before each menu click so a
            ' selection is in place every time.
            Dim Waehlen = Sub() e.LiV_Einnahmen.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(z) z.Text = "Arbeitsvertrag")).Selected = True
            Waehlen()
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() e.AnzBearbEINToolStripMenuItem.PerformClick(),
                Sub(d)
                    ' Only the gross is changed; OK saves it.
                    d.txtwBrutto.Text = "3.500,00"
                    d.but_OK.PerformClick()
                End Sub) & Meldungen.Abholen())
            ' The stored monthly amount of the contract's entry follows the new gross.
            Assert.Equal(3500D, CDec(Test_004_Formulare.Sql("SELECT WAE_BETRAG FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))
            Dim Brutto As String = ""
            Waehlen()
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() e.AnzBearbEINToolStripMenuItem.PerformClick(),
                Sub(d)
                    ' Reopening reads back the saved gross, and cancelling leaves it unchanged.
                    Brutto = d.txtwBrutto.Text
                    d.but_Abbrechen.PerformClick()
                End Sub))
            Assert.Equal("3.500,00", Brutto)
            Waehlen()
            ' The dialog opened by the delete item is confirmed with OK; messages are appended as
            ' above.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() e.LoeschenEINToolStripMenuItem.PerformClick(), Sub(d) d.but_OK.PerformClick()) & Meldungen.Abholen())
            ' The contract, its income entries and its reminders are all gone.
            Assert.Equal("0|0|0", Zeilen(ID))
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    <Fact>
    Public Sub Regelmaessige_Ausgaben_oeffnen_den_Dialog_ihrer_Art_und_erscheinen_in_der_Liste()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim e As Form_EinnAusg = Ansicht(Of Form_EinnAusg)(f, "Form_EA_Aufruf")
            ' a plain kind opens Form_VEA; without its amount it is refused first
            Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_VEA)(Sub() e.but_NeuAus.PerformClick(), "Kommunikation", "sonstige Ausgabe", Sub(d) Monatlich(d, "Internet", Today.Year, "40,00", "Internetvertrag")))
            Meldungen.Abholen()
            ' 40,00 × 12 = 480,00 per year in the expense list.
            Assert.Contains(Texte(e.LiV_Ausgaben), Function(t) t.Contains("Internet") AndAlso t.Contains("480,00"))
            ' The join ties the stored 40 to the contract named Internetvertrag with byt_Dialog =
            ' 1 and to an expense row.
            Assert.Equal(40D, CDec(Test_004_Formulare.Sql("SELECT e.WAE_BETRAG FROM EinAus e INNER JOIN Vertrag v ON e.ID__VERTRAG = v.ID WHERE e.JN__EINAUS = False AND e.TXT_BEZEICHNUNG = 'Internet' AND v.txt_Vertragsbezeichnung = 'Internetvertrag' AND v.byt_Dialog = 1")))
            Assert.Equal("", Meldungen.Abholen())

            ' a typed kind of insurance opens the insurance dialog (23) with its premium
            Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_Versicherung)(Sub() e.but_NeuAus.PerformClick(), "Kommunikation", "Handy-Versicherung",
                Sub(d)
                    ' The partner label is set directly instead of using the partner choice.
                    d.lbl_Vertragspartner.Text = "Testversicherung"
                    d.txt_Vertragsnummer.Text = "HY 1"
                    d.txtdVertragsbeginn.Text = "01.01." & Today.Year
                    ' Tab 2 holds the premium list whose but_Neu adds a premium.
                    d.TabControl1.SelectedIndex = 2
                    ' Test_004_Versicherung.Beitrag adds a premium of 5,00 from January; an empty
                    ' result means no message came up.
                    Assert.Equal("", Test_004_Versicherung.Beitrag(d.but_Neu, "5,00", "01.01." & Today.Year))
                    d.but_OK.PerformClick()
                End Sub) & Meldungen.Abholen())
            ' The premium is stored as the expense of the contract with number HY 1 and the given
            ' lon_VArt and byt_Dialog values.
            Assert.Equal(5D, CDec(Test_004_Formulare.Sql("SELECT e.WAE_BETRAG FROM EinAus e INNER JOIN Vertrag v ON e.ID__VERTRAG = v.ID WHERE e.JN__EINAUS = False AND v.txt_Vertragsnummer = 'HY 1' AND v.lon_VArt = 604160000 AND v.byt_Dialog = 23")))
            ' 5,00 × 12 = 60,00 per year in the expense list.
            Assert.Contains(Texte(e.LiV_Ausgaben), Function(t) t.Contains("Handy-Versicherung") AndAlso t.Contains("60,00"))
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    <Fact>
    Public Sub Freistellungsauftrag_wird_gelistet_geaendert_und_geloescht()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim l As Form_Freistellungsauftraege = Ansicht(Of Form_Freistellungsauftraege)(f, "Form_EA_Freistellungsauftraege_Aufruf")
            ' without an amount the dialog's own check refuses it
            Assert.Contains("offen bei", Test_004_Formulare.Bedienen(Of Form_Freistellungsauftrag)(Sub() l.but_neu.PerformClick(),
                Sub(d)
                    ' Only the partner is chosen; the amount stays empty for this first try.
                    Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                    d.but_OK.PerformClick()
                End Sub))
            ' Drains the refusal message.
            Meldungen.Abholen()
            ' The second try fills in amount and dates.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Freistellungsauftrag)(Sub() l.but_neu.PerformClick(),
                Sub(d)
                    Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                    d.txtwFreistellungsbetrag.Text = "801,00"
                    d.txtdGueltigAb.Text = "01.01.2024"
                    d.txtdErteiltAm.Text = "15.12.2023"
                    d.but_OK.PerformClick()
                End Sub))
            ' DGV1 lists one row for the single order.
            Assert.Equal(1, l.DGV1.Rows.Count)
            Assert.Equal("Testbank", CStr(l.DGV1.Rows(0).Cells("txt_Firma1").Value))
            ' DGV2 sums the orders: 801.
            Assert.Equal(801, CDbl(l.DGV2.Rows(0).Cells("Summe").Value))

            ' The row must be selected for but_Aendern to open it.
            l.DGV1.Rows(0).Selected = True
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Freistellungsauftrag)(Sub() l.but_Aendern.PerformClick(),
                Sub(d)
                    d.txtwFreistellungsbetrag.Text = "500,00"
                    d.but_OK.PerformClick()
                End Sub))
            ' The sum is 500, not 801 + 500 = 1301, so the change replaced the amount rather than
            ' adding an order.
            Assert.Equal(500, CDbl(l.DGV2.Rows(0).Cells("Summe").Value))
            l.DGV1.Rows(0).Selected = True
            ' Deletion goes through the dialog, confirmed with OK.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Freistellungsauftrag)(Sub() l.but_Loeschen.PerformClick(), Sub(d) d.but_OK.PerformClick()))
            Assert.Equal(0, l.DGV1.Rows.Count)
            ' Deletion removes the stored row as well as the grid row.
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Freistellungsauftraege")))
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>After a new expense the list marks that expense, also when another row was opened before.</summary>
    <Fact>
    Public Sub Haushaltsbuch_markiert_die_neue_Ausgabe()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim h As Form_HHEinAus = Ansicht(Of Form_HHEinAus)(f, "Form_HH_EinAus_Aufruf")
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.but_NeuAusgabe.PerformClick(),
                Sub(d)
                    ' Takes the first expense category.
                    d.Lib_Kategorie.SelectedIndex = 0
                    d.txt_Bezeichnung.Text = "Miete"
                    d.txtwBetrag.Text = "500,00"
                    d.but_OK.PerformClick()
                End Sub))
            ' the expense opened and saved again; its ID is the one the list last marked
            Application.DoEvents()
            ' The selection is cleared first so that exactly row 0, the Miete expense, is opened.
            h.DGV_Ausgaben.ClearSelection()
            h.DGV_Ausgaben.Rows(0).Selected = True
            ' Opens that expense and saves it unchanged, making it the row the list last marked.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.AnzeigenBearbeitenToolStripMenuItem1.PerformClick(),
                Sub(d) d.but_OK.PerformClick()))
            ' The new expense Markt is added after that.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.but_NeuAusgabe.PerformClick(),
                Sub(d)
                    d.Lib_Kategorie.SelectedIndex = 0
                    d.txt_Bezeichnung.Text = "Markt"
                    d.txtwBetrag.Text = "40,00"
                    d.but_OK.PerformClick()
                End Sub))
            ' DoEvents lets the list reload and set its selection before it is read.
            Application.DoEvents()
            Assert.Equal(2, h.DGV_Ausgaben.Rows.Count)
            ' Markt must be among the selected rows, although Miete was the row opened last.
            Assert.Contains("Markt", h.DGV_Ausgaben.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_Bezeichnung").Value)))
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    <Fact>
    Public Sub Haushaltsbuch_erfasst_Ausgaben_und_Einnahmen_und_wertet_sie_aus()
        Dim f As Form_Main = Hauptfenster_mit_Bank()
        Try
            Dim h As Form_HHEinAus = Ansicht(Of Form_HHEinAus)(f, "Form_HH_EinAus_Aufruf")
            ' two expenses with "OK und weiter", the first try without a category refused
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.but_NeuAusgabe.PerformClick(),
                Sub(d)
                    ' The payment type list offers eight entries.
                    Assert.Equal(8, d.com_Zahlungsart.Items.Count)
                    d.txt_Bezeichnung.Text = "Wocheneinkauf"
                    d.txtwBetrag.Text = "80,00"
                    ' No category is chosen, so this OK must be refused and the dialog stay
                    ' visible.
                    d.but_OK.PerformClick()
                    Assert.True(d.Visible)
                    ' Drains the refusal message.
                    Meldungen.Abholen()
                    d.Lib_Kategorie.SelectedIndex = 0
                    d.txt_Bezeichnung.Text = "Wocheneinkauf"
                    d.txtwBetrag.Text = "80,00"
                    ' "OK und weiter" saves and keeps the dialog open, so its fields are filled
                    ' again for the second expense.
                    d.but_OKundWeiter.PerformClick()
                    d.txt_Bezeichnung.Text = "Markt"
                    d.txtwBetrag.Text = "40,00"
                    d.com_Zahlungsart.Text = "Kreditkarte"
                    ' The plain OK saves Markt and closes the dialog.
                    d.but_OK.PerformClick()
                End Sub))
            ' One income of 25,00 under the first category.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.but_neueEinnahmen.PerformClick(),
                Sub(d)
                    d.Lib_Kategorie.SelectedIndex = 0
                    d.txt_Bezeichnung.Text = "Flohmarkt"
                    d.txtwBetrag.Text = "25,00"
                    d.but_OK.PerformClick()
                End Sub))
            Application.DoEvents()
            Assert.Equal(2, h.DGV_Ausgaben.Rows.Count)
            Assert.Equal(1, h.DGV_Einnahmen.Rows.Count)
            ' The payment type chosen for Markt alone was stored with it.
            Assert.Equal("Kreditkarte", CStr(Test_004_Formulare.Sql("SELECT txt_Zahlungsart FROM EinAusUnreg WHERE txt_Bezeichnung = 'Markt'")))
            Assert.Equal("", Meldungen.Abholen())

            ' the evaluation per category, its transfer as a flat amount, and the expense filter
            Dim a As Form_HHAuswertung = Ansicht(Of Form_HHAuswertung)(f, "Form_HH_Auswertung_Aufruf")
            ' Switches the evaluation to expenses.
            a.rad_Aus.Checked = True
            ' Both expenses share the first category, so a single line is listed.
            Assert.Equal(1, a.LiV_KatEinAus.Items.Count)
            ' The fourth column sums them: 80,00 + 40,00 = 120,00.
            Assert.Equal("120,00", a.LiV_KatEinAus.Items(0).SubItems(3).Text)
            ' The category line must be selected for the transfer menu item.
            a.LiV_KatEinAus.Items(0).Selected = True
            ' Only the payment type is set before OK in the flat amount dialog.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_EinAusPauschDialog)(Sub() a.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.PerformClick(),
                Sub(p)
                    p.comiZahlungsart.Text = "Barzahlung"
                    p.but_OK.PerformClick()
                End Sub))
            ' The confirmation message after the transfer.
            Assert.Contains("Pauschalbetrag wurde", Meldungen.Abholen())
            ' The transfer stores one EinAus row whose name starts with "Pauschale: ".
            Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE TXT_BEZEICHNUNG LIKE 'Pauschale: %'")))
            Dim s As Form_HHAuswListe = Ansicht(Of Form_HHAuswListe)(f, "Form_HH_AHS_Aufruf")
            ' Some cell of the list must hold the Double 120, the same category sum.
            Assert.Contains(s.DGV.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(z) TypeOf z.Value Is Double AndAlso CDbl(z.Value) = 120))
            Assert.Equal("", Meldungen.Abholen())
        Finally
            ' Always runs, pass or fail.
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

End Class
