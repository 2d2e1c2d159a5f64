Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Girokonto, Form_Bargeld and Form_gesetzlAE behind the licence check, on a data folder made by
''' DBank.ProgrammStart: each is created as a new user does it, through the program's choice dialog
''' (M_Prog.Dialogaufruf_NEUANLAGE), and opened again through M_Prog.Dialogaufruf. Needs DISPLAY.
''' </summary>
Public Class Test_004_Konten

    Public Sub New()
        ' Runs for each test, since xUnit makes a new instance per test.
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Girokonto_wird_angelegt_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        ' The account is created through the choice dialog under category "Bankguthaben" and type
        ' "Girokonto". The callback fills the fields and saves, and an empty result means nothing
        ' was reported.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Girokonto)(M_Prog.eAbsender.Vermoegen, "Bankguthaben", "Girokonto",
                                                      Sub(d)
                                                          d.txt_Vertragsnummer.Text = "GK 4711"
                                                          d.lbl_Vertragspartner.Text = "Testbank"
                                                          d.txtwWertAktuell.Text = "1.234,56"
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' The saved row is found by its number and dialog number 2.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'GK 4711' AND byt_Dialog = 2")
        ' Getting a Guid back shows that the row was stored.
        Assert.IsType(Of Guid)(ID)

        Dim Betrag As String = "", Nummer As String = "", Ueberdeckt As Boolean = True
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                        Sub(d)
                                                                            Betrag = d.txtwWertAktuell.Text
                                                                            Nummer = d.txt_Vertragsnummer.Text
                                                                            ' The two group boxes' bounds are compared on the
                                                                            ' reopened dialog, after it has laid out the stored
                                                                            ' account.
                                                                            Ueberdeckt = d.GroupBoxGeb.Bounds.IntersectsWith(d.GroupBoxKonto.Bounds)
                                                                            d.but_abbrechen.PerformClick()
                                                                        End Sub))
        Assert.Equal("1.234,56", Betrag)
        Assert.Equal("GK 4711", Nummer)
        ' the fee box keeps its place below the account box
        Assert.False(Ueberdeckt)

        ' deleting from a list opens the account with the question; the default answer No keeps it
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Loeschen),
                                                                        Sub(d) d.but_abbrechen.PerformClick()))
        Assert.StartsWith("Löschen: Dieses Konto mit allen Daten unwiderrufbar löschen?", Meldungen.Abholen())
        ' Exactly one account row is still there after the question.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE byt_Dialog = 2")))
    End Sub

    <Fact>
    Public Sub Bargeld_wird_angelegt_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        ' Bargeld has no type below its category, so an empty type is passed. The fields are
        ' filled by Test_004_Formulare.Tresor.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        Assert.Equal("", Meldungen.Abholen())
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM VermVerb WHERE byt_Dialog = 3")
        Assert.IsType(Of Guid)(ID)

        Dim Betrag As String = "", Art As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Bargeld)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                      Sub(d)
                                                                          Betrag = d.txtwWertAktuell.Text
                                                                          Art = d.txt_Art1.Text
                                                                          d.but_abbrechen.PerformClick()
                                                                      End Sub))
        ' These are the values expected from what Tresor entered, read back from the stored row.
        Assert.Equal("500,00", Betrag)
        Assert.Equal("Tresor", Art)
    End Sub

    <Fact>
    Public Sub GesetzlicheEinnahme_wird_angelegt_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        ' a type under the category, where the template lacks one
        If CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM ListenKategorie WHERE txt_Kategorie = 'staatliche Leistungen'")) = 0 Then
            ' Creating the income needs a type "Kindergeld" under the category, so one is inserted
            ' when the template lacks it.
            Test_004_Formulare.Sql("INSERT INTO ListenKategorie (txt_Kategorie, txt_Text, byt_Dialog, byt_Nr, lon_identNr, lon_VNr) VALUES ('staatliche Leistungen', 'Kindergeld', 6, 1, 210401, 501010000)")
        End If
        Dim Offen = Test_004_Formulare.Neuanlage(Of Form_gesetzlAE)(M_Prog.eAbsender.Einnahme, "staatliche Leistungen", "Kindergeld",
                                                      Sub(d)
                                                          d.lbl_Vertragspartner.Text = "Familienkasse"
                                                          ' Focus is moved into the amount box and then onto
                                                          ' OK before the click, so the box is entered and
                                                          ' left as a user would do it.
                                                          d.txtwBetrag.Focus()
                                                          d.txtwBetrag.Text = "250,00"
                                                          d.but_OK.Focus()
                                                          d.but_OK.PerformClick()
                                                      End Sub)
        ' The dialog's result and any collected message are joined, so one assert covers both.
        Assert.Equal("", Offen & Meldungen.Abholen())
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE byt_Dialog = 6")
        Assert.IsType(Of Guid)(ID)
        ' The yearly amount is the monthly 250,00 times 12, which gives 3000.
        Assert.Equal(3000D, CDec(Test_004_Formulare.Sql("SELECT wae_jahrBetrag FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        Dim Betrag As String = "", Bezeichnung As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_gesetzlAE)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                        Sub(d)
                                                                            Betrag = d.txtwBetrag.Text
                                                                            Bezeichnung = d.txtsBezeichnung.Text
                                                                            d.but_Abbrechen.PerformClick()
                                                                        End Sub))
        Assert.Equal("250,00", Betrag)
        Assert.Equal("Kindergeld", Bezeichnung)
    End Sub

    <Fact>
    Public Sub Tagesgeld_wird_angelegt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(f)
        ' This account is created from the balance list and not through the choice dialog.
        Assert.Equal("", Test_004_Produkte.Liste_Neu(Of Form_Girokonto)(Liste, "Bankguthaben", "Tagesgeld",
                                                      Sub(d)
                                                          d.txt_Vertragsnummer.Text = "TG 4711"
                                                          d.lbl_Vertragspartner.Text = "Testbank"
                                                          d.comiSicherheit.SelectedIndex = 1
                                                          d.txtwWertAktuell.Text = "5.000,00"
                                                          d.txtpHabenzinssatz.Text = "2,000"
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' The row is found by its number and its stored lon_VArt value.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'TG 4711' AND lon_VArt = 102010200")
        Assert.IsType(Of Guid)(ID)
        Dim Typ As String = "", Bis As String = "", Zinsen As String = "", Ertrag As String = "x", Ertraege As Integer = -1
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                        Sub(d)
                                                                            Typ = d.comiKontoTyp.Text
                                                                            ' the call-money example: a duration of 12 months gives "Anlage bis"
                                                                            Test_004_Formulare.Bedienen(Of Form_Tagesgeld_Berechnungsbeispiel)(Sub() d.but_Beispielberechnung.PerformClick(),
                                                                                                                                              Sub(b)
                                                                                                                                                  ' Both dates are set to one fixed day before the
                                                                                                                                                  ' duration is entered.
                                                                                                                                                  b.DTP_Anlagedatum.Value = #1/15/2025#
                                                                                                                                                  b.DTP_faellig.Value = #1/15/2025#
                                                                                                                                                  b.TxtiAnlagedauer.Focus()
                                                                                                                                                  b.TxtiAnlagedauer.Text = "12"
                                                                                                                                                  b.but_Berechnen.Focus()
                                                                                                                                                  b.but_Berechnen.PerformClick()
                                                                                                                                                  ' The start date and the computed end are joined
                                                                                                                                                  ' with "|" and split again in the assert below.
                                                                                                                                                  Bis = b.DTP_Anlagedatum.Value.ToShortDateString & "|" & b.txtdAnlageBis.Text
                                                                                                                                                  ' the interest with tax switched on in the plan's chart: person 1 pays no church tax
                                                                                                                                                  Zinsen = b.lblwGesamtzins.Text
                                                                                                                                                  ' The tax switch sits on the chart form inside
                                                                                                                                                  ' PanelDiaZP. The total is read before and after it
                                                                                                                                                  ' is switched on.
                                                                                                                                                  b.PanelDiaZP.Controls.OfType(Of Form_ChartZP).Single.Chk_ZastAbzug.Checked = True
                                                                                                                                                  Zinsen &= "|" & b.lblwGesamtzins.Text
                                                                                                                                                  b.but_schliessen.PerformClick()
                                                                                                                                              End Sub)
                                                                            ' interest income entered on its tab is listed there
                                                                            d.TabControl1.SelectedTab = d.TabPage_Ertraege
                                                                            Ertrag = Test_004_Formulare.Bedienen(Of Form_TG_Ertraege)(Sub() d.But_NeuErtraege.PerformClick(),
                                                                                                                            Sub(t)
                                                                                                                                t.txtdDatum.Text = "30.12.2025"
                                                                                                                                t.txtwBrutto.Text = "100,00"
                                                                                                                                ' The net is the gross minus 25 % tax and 5,5 % of
                                                                                                                                ' that tax: 100 - 25 - 1,375 = 73,625, which rounds
                                                                                                                                ' to 73,63.
                                                                                                                                t.txtwBetragNetto.Text = "73,63"
                                                                                                                                t.but_ok.PerformClick()
                                                                                                                            End Sub)
                                                                            ' The grid is read while the dialog is still open,
                                                                            ' after the income dialog has saved.
                                                                            Ertraege = d.DGV_Ertraege.Rows.Count
                                                                            d.but_abbrechen.PerformClick()
                                                                        End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal("", Ertrag)
        ' Exactly one income row must be linked to the account.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAusEinzeln WHERE ID__idFremd = {Guid {" & ID.ToString & "}}")))
        Assert.Equal(1, Ertraege)
        Assert.Equal("Tagesgeld", Typ)
        ' The end date must be the start date plus 12 months, compared as short date strings.
        Assert.Equal(CDate(Bis.Split("|"c)(0)).AddMonths(12).ToShortDateString, Bis.Split("|"c)(1))
        ' 2 % on 5.000,00 for a year, paid monthly: with tax 25 % and 5,5 % of it are taken from each payment
        Assert.Equal("100,93|74,10", Zinsen)
        f.Dispose()
    End Sub

    ''' <summary>Changes the savings account ID through the contracts list with Aendern; returns the messages shown.</summary>
    Private Shared Function Ueber_die_Vertraege_aendern(Of T As Form)(ByVal f As Form_Main, ByVal ID As Object, ByVal Aendern As Action(Of T)) As String
        ' The menu handler is called by name with no sender, which opens the contracts list in the
        ' main window's panel.
        Hauptfenster.Aufrufen(f, "VertraegeToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim v As Form_Vertraege = f.PanelF.Controls.OfType(Of Form_Vertraege).Single
        ' ID is an Object holding a boxed Guid, so Equals compares Guid values with each item's
        ' Tag. Single fails unless exactly one item matches.
        v.LiV_Vertraege.Items.Cast(Of ListViewItem).Single(Function(i) ID.Equals(i.Tag)).Selected = True
        ' The dialog's result is followed by any collected message, so an empty string means both
        ' were empty.
        Return Test_004_Formulare.Bedienen(Of T)(Sub() v.but_Aendern.PerformClick(), Aendern) & Meldungen.Abholen()
    End Function

    ''' <summary>The balance stored in the details row of the savings account ID.</summary>
    Private Shared Function Kontostand(ByVal ID As Object) As Decimal
        ' The balance lives in the details row, which is reached through the account's
        ' ID__Vertragsdetails.
        Return CDec(Test_004_Formulare.Sql("SELECT d.wae_Kontostand FROM DetailSparprodukt d INNER JOIN Vertrag v ON v.ID__Vertragsdetails = d.ID WHERE v.ID = {Guid {" & ID.ToString & "}}"))
    End Function

    ''' <summary>
    ''' Deletes the savings account ID (made by its dialog T, number Dialog) from the balance list, the
    ''' question answered "Ja": the account and all its rows are gone, and it is no longer listed.
    ''' </summary>
    Private Shared Sub Aus_der_Bilanz_loeschen(Of T As Form)(ByVal f As Form_Main, ByVal ID As Object, ByVal Dialog As Integer)
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(f)
        ' Items in the balance list are tagged with the asset row's ID, so the account's
        ' ID__VermVerb is looked up first.
        Dim IDVV As Guid = CType(Test_004_Formulare.Sql("SELECT ID__VermVerb FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}"), Guid)
        Liste.LiV_Vermoegen.Items.Cast(Of ListViewItem).Single(Function(i) IDVV.Equals(i.Tag)).Selected = True
        ' The preset answer is set for the deletion question and put back to -1 in Finally, so a
        ' failure here does not leave it set for later tests.
        Meldungen.Knopf = 0
        Try
            Test_004_Formulare.Bedienen(Of T)(Sub() Liste.LöschenToolStripMenuItem.PerformClick(),
                Sub(d)
                    ' nothing to do: the dialog asks and deletes in its Shown handler, then hides itself
                    ' (a click here could land between the answer and the deletion)
                End Sub)
        Finally
            Meldungen.Knopf = -1
        End Try
        Assert.StartsWith("Löschen: Dieses Sparkonto", Meldungen.Abholen())
        ' Each entry is a table with its filter. The table name is written into both the expected
        ' and the actual string, so a failing assert names the table. DetailSparprodukt is counted
        ' without a filter, so no savings details row of any account may remain.
        For Each Zeilen As String In {"Vertrag WHERE ID = {Guid {" & ID.ToString & "}}", "EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}",
                                      "Termine WHERE ID__idVertrag = {Guid {" & ID.ToString & "}}", "VermVerb WHERE byt_Dialog = " & Dialog, "DetailSparprodukt"}
            Assert.Equal(Zeilen & ": 0", Zeilen & ": " & CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM " & Zeilen)))
        Next
        ' After the deletion the list must no longer show an item tagged with the asset ID.
        Assert.DoesNotContain(Liste.LiV_Vermoegen.Items.Cast(Of ListViewItem), Function(i) IDVV.Equals(i.Tag))
    End Sub

    <Fact>
    Public Sub SparSoVerb_wird_angelegt_berechnet_und_wieder_gelesen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' A bank partner is inserted so that the partner list has an entry to pick.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnKI, jn__Auslandsbank) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Testbank', True, False)")
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(f)
        ' The same input steps are used for both attempts; only the balance differs.
        Dim Eingabe = Sub(d As Form_SparSoVerb, Stand As String)
                          d.txt_Vertragsnummer.Text = "SV 4711"
                          ' the bank is chosen by a click on its label
                          Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Liste)(Sub() Hauptfenster.Aufrufen(d, "but_WahlNeu_Click", d.lbl_Vertragspartner, EventArgs.Empty),
                                                                                                      Sub(l)
                                                                                                          l.LiV_Liste.Items(0).Selected = True
                                                                                                          l.but_OK.PerformClick()
                                                                                                      End Sub))
                          d.comiSicherheit.SelectedIndex = 1
                          d.txtpHabenzinssatz.Text = "2,00"
                          d.txtwKontostand.Text = Stand
                          d.but_ok.PerformClick()
                      End Sub
        ' without a balance the dialog's own check refuses
        Assert.EndsWith("offen bei txtwKontostand", Test_004_Produkte.Liste_Neu(Of Form_SparSoVerb)(Liste, "Bankguthaben", "Sparen mit Sonderverbindung", Sub(d) Eingabe(d, "")))
        Assert.Equal("", Test_004_Produkte.Liste_Neu(Of Form_SparSoVerb)(Liste, "Bankguthaben", "Sparen mit Sonderverbindung", Sub(d) Eingabe(d, "10.000,00")))
        Assert.Equal("", Meldungen.Abholen())
        ' Dialog number 24 is used again when the account is deleted at the end.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'SV 4711' AND lon_VArt = 102020402 AND byt_Dialog = 24")
        Assert.IsType(Of Guid)(ID)
        ' the balance of today, and 2 % of it as yearly interest
        Assert.Equal(10000D, CDec(Test_004_Formulare.Sql("SELECT wae_WertAktuell FROM VermVerb WHERE byt_Dialog = 24")))
        ' The yearly amount is 2 % of 10.000,00, which is 200.
        Assert.Equal(200D, CDec(Test_004_Formulare.Sql("SELECT wae_Betrag FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        Dim Gelesen As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_SparSoVerb)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                         Sub(d)
                                                                             ' The four values are joined with "|". The interest
                                                                             ' rate entered as 2,00 is read back with three
                                                                             ' decimals.
                                                                             Gelesen = d.txt_Vertragsnummer.Text & "|" & d.txtwKontostand.Text & "|" & d.lblwWertaktuell.Text & "|" & d.txtpHabenzinssatz.Text
                                                                             d.but_abbrechen.PerformClick()
                                                                         End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal("SV 4711|10.000,00|10.000,00|2,000", Gelesen)

        ' changed through the contracts list: the new balance is stored and read again
        Assert.Equal("", Ueber_die_Vertraege_aendern(Of Form_SparSoVerb)(f, ID, Sub(d)
                                                                                d.txtwKontostand.Text = "12.000,00"
                                                                                d.but_ok.PerformClick()
                                                                            End Sub))
        ' Kontostand reads the details row, so this shows the change reached that row and not only
        ' the form.
        Assert.Equal(12000D, Kontostand(ID))
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_SparSoVerb)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                         Sub(d)
                                                                             Gelesen = d.txtwKontostand.Text
                                                                             d.but_abbrechen.PerformClick()
                                                                         End Sub))
        Assert.Equal("12.000,00", Gelesen)

        ' deleted from the balance list, answered "Ja"
        Aus_der_Bilanz_loeschen(Of Form_SparSoVerb)(f, ID, 24)
        f.Dispose()
    End Sub

    ''' <summary>A normal savings account: made from the balance list, changed through the contracts list (the details row too), deleted.</summary>
    <Fact>
    Public Sub Sparkonto_wird_geaendert_und_geloescht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The bank is inserted again, because this test picks a partner from the list just as the
        ' previous one does.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnKI, jn__Auslandsbank) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Testbank', True, False)")
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(f)
        Assert.Equal("", Test_004_Produkte.Liste_Neu(Of Form_Sparkonto)(Liste, "Bankguthaben", "Sparkonto",
            Sub(d)
                d.txt_Vertragsnummer.Text = "SK 4711"
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Liste)(Sub() Hauptfenster.Aufrufen(d, "but_WahlNeu_Click", d.lbl_Vertragspartner, EventArgs.Empty),
                                                                                            Sub(l)
                                                                                                l.LiV_Liste.Items(0).Selected = True
                                                                                                l.but_OK.PerformClick()
                                                                                            End Sub))
                d.comiSicherheit.SelectedIndex = 1
                d.txtpHabenzinssatz.Text = "1,00"
                ' The current-balance option is chosen before the balance is entered.
                d.rad_KtoStandAkt.Checked = True
                d.txtwKontostand.Text = "5.000,00"
                d.but_ok.PerformClick()
            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' CType to Guid throws if no row is found, so this line also checks that the account was
        ' saved.
        Dim ID As Guid = CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'SK 4711' AND byt_Dialog = 16"), Guid)

        Assert.Equal("", Ueber_die_Vertraege_aendern(Of Form_Sparkonto)(f, ID, Sub(d)
                                                                               d.txtwKontostand.Text = "6.000,00"
                                                                               d.but_ok.PerformClick()
                                                                           End Sub))
        Assert.Equal(6000D, Kontostand(ID))
        ' Dialog number 16 matches the dialog number used in the query above.
        Aus_der_Bilanz_loeschen(Of Form_Sparkonto)(f, ID, 16)
        f.Dispose()
    End Sub

End Class
