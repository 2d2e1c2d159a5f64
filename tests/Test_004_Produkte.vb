Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' 004's product dialogs created through the choice dialog as the lists' "neu" does it
''' (M_Prog.Dialogaufruf_NEUANLAGE) and opened again through M_Prog.Dialogaufruf, behind the licence
''' check. Needs DISPLAY.
''' </summary>
Public Class Test_004_Produkte

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so Meldungen.Beobachten runs once
    ''' before every test here, ahead of the Meldungen.Abholen calls each test makes.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>The balance view of the main window (navigation bar "Vermögen - Verbindlichk.").</summary>
    Friend Shared Function Bilanz(ByVal f As Form_Main) As Form_VVBilanz
        ' Clicks the navigation bar item and then takes the Form_VVBilanz view from the main
        ' window. The tests below use the returned list for its "neu" button, its filter check box
        ' and its quick entry.
        Test_004_Gemeinsam.Klicken(f, "NavBarItem_VV_VV")
        Return Test_004_Gemeinsam.Ansicht(Of Form_VVBilanz)(f)
    End Function

    ''' <summary>The list's "neu" for assets, the category and kind chosen in Form_Wahl, then Eingabe works the dialog T.</summary>
    Friend Shared Function Liste_Neu(Of T As Form)(ByVal Liste As Form_VVBilanz, ByVal Kategorie As String, ByVal Art As String, ByVal Eingabe As Action(Of T)) As String
        ' Gewaehlt receives the click that opens the choice dialog, the category and kind to pick
        ' there, and Eingabe for the following dialog of type T. Its text result is passed
        ' straight through, and every caller here asserts it equal to "".
        Return Test_004_Formulare.Gewaehlt(Of T)(Sub() Liste.but_NeuVerm.PerformClick(), Kategorie, Art, Eingabe)
    End Function

    ''' <summary>
    ''' Creates a KFZ asset from the balance list and checks its stored kind. It then reopens the
    ''' asset and links it to the entry that Test_004_Versicherung.Haftpflicht_anlegen creates.
    ''' </summary>
    <Fact>
    Public Sub Vermoegenswert_uebernimmt_die_gewaehlte_Art()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Dim Art As String = ""
        Assert.Equal("", Liste_Neu(Of Form_Vermoegenswerte)(Liste, "Vermögensgegenstände", "KFZ",
                                                            Sub(d)
                                                                ' The kind combo box is read before the test types
                                                                ' anything, so Art holds only what the dialog took
                                                                ' over from the kind picked in the choice dialog.
                                                                Art = d.comiArt1.Text
                                                                d.txt_Bezeichnung.Text = "Oldtimer"
                                                                d.txtwStartwert.Text = "12.000,00"
                                                                d.txtwWertaktuell.Text = "15.000,00"
                                                                d.but_ok.PerformClick()
                                                            End Sub))
        Assert.Equal("KFZ", Art)
        Assert.Equal("", Meldungen.Abholen())
        ' The saved row is found by its name together with its byt_Dialog value. CLng converts
        ' whatever numeric type the query returns, so it can be compared with the Long literal.
        Assert.Equal(203030000L, CLng(Test_004_Formulare.Sql("SELECT lon_Art FROM VermVerb WHERE txt_Bezeichnung = 'Oldtimer' AND byt_Dialog = 5")))

        ' a premium linked to it on its links tab through "Hinzufügen" and the list of unlinked entries
        Assert.Equal("", Test_004_Versicherung.Haftpflicht_anlegen())
        ' Sql returns an Object, so ID stays untyped here. It is cast with CType to Guid where
        ' Dialogaufruf needs it, and turned into text for the {Guid {...}} literals of the later
        ' queries.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM VermVerb WHERE txt_Bezeichnung = 'Oldtimer'")
        Dim Verknuepft As String = ""
        ' The asset is reopened for change through M_Prog.Dialogaufruf rather than through the
        ' list. The nested Bedienen handles the dialog that "Hinzufügen" opens from the links tab.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vermoegenswerte)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                              Sub(d)
                                                                                  d.TabControl1.SelectedTab = d.TabPage_Vertragsverknuepfung
                                                                                  Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ListeEAFuerVerknuepfungen)(Sub() d.but_Hinzufuegen.PerformClick(),
                                                                                                                                                                 Sub(l)
                                                                                                                                                                     ' Only the first row is selected, so the assertion
                                                                                                                                                                     ' below expects that row to become the asset's
                                                                                                                                                                     ' linked entry.
                                                                                                                                                                     l.DataGridView1.Rows(0).Selected = True
                                                                                                                                                                     l.but_OK.PerformClick()
                                                                                                                                                                 End Sub))
                                                                                  ' The names in the links grid are read with
                                                                                  ' FormattedValue while the dialog is still open. The
                                                                                  ' dialog is then left with "abbrechen", so the link
                                                                                  ' must already be stored by the selection dialog's
                                                                                  ' OK.
                                                                                  Verknuepft = String.Join(";", d.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("TXT_BEZEICHNUNG").FormattedValue))
                                                                                  d.but_abbrechen.PerformClick()
                                                                              End Sub))
        ' The names joined with ";" must equal the single value Sql returns. Several linked rows
        ' would give "a;b" and fail, so exactly one EinAus row is expected to point at the asset.
        Assert.Equal(Test_004_Formulare.Sql("SELECT TXT_BEZEICHNUNG FROM EinAus WHERE ID__LV_VermVerb = {Guid {" & ID.ToString & "}}"), Verknuepft)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a savings bond with chk_effStuecke ticked and checks the total interest shown. It
    ''' then inserts a document row straight into the database and checks that the reopened dialog
    ''' lists it.
    ''' </summary>
    <Fact>
    Public Sub Sparbrief_rechnet_ohne_Stueckzins_und_listet_seine_Dokumente()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Dim Zins As String = ""
        Assert.Equal("", Liste_Neu(Of Form_Sparbrief)(Liste, "Bankguthaben", "Sparbrief",
                                                      Sub(d)
                                                          d.txt_Bezeichnung.Text = "Sparbrief Test"
                                                          d.chk_effStuecke.Checked = True
                                                          d.txtpZinssatz1.Text = "3,00"
                                                          d.txtdZinslaufAb.Text = "01.02.2024"
                                                          d.txtdEnddatum.Text = "01.02.2029"
                                                          d.txtdStartdatum.Text = "01.02.2024"
                                                          d.txtwNominalbetrag.Text = "10.000,00"
                                                          d.txtpZinssatz2.Text = "100,00"
                                                          ' The label is read after "berechnen" and before OK,
                                                          ' because OK closes the dialog. Its formatted text
                                                          ' is compared as a string, with thousands point and
                                                          ' decimal comma.
                                                          d.but_berechnen.PerformClick()
                                                          Zins = d.lblwZinsGesamtoStZi.Text
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        ' five years of 3 % on 10.000, no accrued interest paid
        Assert.Equal("1.500,00", Zins)
        Assert.Equal("", Meldungen.Abholen())
        ' The contract is found by its name and byt_Dialog. IsType then fails if the query matched
        ' nothing or returned something other than a Guid.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Sparbrief Test' AND byt_Dialog = 19")
        Assert.IsType(Of Guid)(ID)

        ' a document attached to it is listed on the documents tab; OK then returns from the dialog
        Test_004_Formulare.Sql("INSERT INTO Dokumente (ID, dat_Datum, ID__Vertrag, jn__anKunde, jn__Verknuepfung, txt_Art, txt_Bezeichnung, txt_Pfaddatei) VALUES ({Guid {" &
                               Guid.NewGuid.ToString & "}}, #03/01/2024#, {Guid {" & ID.ToString & "}}, False, True, 'Vertrag', 'Zeichnungsschein', '/tmp/Zeichnungsschein.pdf')")
        Dim Erledigt As Boolean = False, Dokumente As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Sparbrief)(Sub()
                                                                           ' Erledigt is set only after Dialogaufruf has
                                                                           ' returned inside the action given to Bedienen.
                                                                           ' Assert.True(Erledigt) therefore shows that the
                                                                           ' call came back once OK closed the dialog.
                                                                           M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern)
                                                                           Erledigt = True
                                                                       End Sub,
                                                                       Sub(d)
                                                                           ' Switching to the documents tab and then calling
                                                                           ' Application.DoEvents lets pending window messages
                                                                           ' run before Single looks for the Form_Dokumente on
                                                                           ' that page. Single throws if the page holds none or
                                                                           ' several.
                                                                           d.TabControl1.SelectedTab = d.TabPageDokumente
                                                                           Application.DoEvents()
                                                                           Dim Raster As DataGridView = d.TabPageDokumente.Controls.OfType(Of Form_Dokumente).Single.DGV
                                                                           ' Each row's txt_Bezeichnung is joined with "|". A
                                                                           ' second document would therefore add "|..." and
                                                                           ' fail the comparison with the single name.
                                                                           Dokumente = String.Join("|", Raster.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("txt_Bezeichnung").Value.ToString))
                                                                           d.but_ok.PerformClick()
                                                                       End Sub))
        Assert.True(Erledigt)
        Assert.Equal("Zeichnungsschein", Dokumente)
        Assert.Equal("", Meldungen.Abholen())
        f.Dispose()
    End Sub

    ''' <summary>A savings bond ending on 29 February: its coupons fall on 28 February of the years before.</summary>
    <Fact>
    Public Sub Sparbrief_mit_Ende_am_29_Februar_rechnet_seine_Zinsen()
        ' Uses the same inputs as the test before, except for the dates. Interest runs from
        ' 01.03.2024 and the bond ends on 29.02.2028, an end date that exists only in a leap year.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Dim Zins As String = ""
        Assert.Equal("", Liste_Neu(Of Form_Sparbrief)(Liste, "Bankguthaben", "Sparbrief",
                                                      Sub(d)
                                                          d.txt_Bezeichnung.Text = "Sparbrief Schaltjahr"
                                                          d.chk_effStuecke.Checked = True
                                                          d.txtpZinssatz1.Text = "3,00"
                                                          d.txtdZinslaufAb.Text = "01.03.2024"
                                                          d.txtdEnddatum.Text = "29.02.2028"
                                                          d.txtdStartdatum.Text = "01.03.2024"
                                                          d.txtwNominalbetrag.Text = "10.000,00"
                                                          d.txtpZinssatz2.Text = "100,00"
                                                          ' Read before OK for the same reason as in the
                                                          ' previous test. The expected value counts one
                                                          ' coupon per year before the end date.
                                                          d.but_berechnen.PerformClick()
                                                          Zins = d.lblwZinsGesamtoStZi.Text
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        ' four coupons of 3 % on 10.000, on 28 February 2025 to 2028
        Assert.Equal("1.200,00", Zins)
        Assert.Equal("", Meldungen.Abholen())
        f.Dispose()
    End Sub

    ''' <summary>A Typ A bought in the depot: the values shown after "berechnen", the stored interest row and current value.</summary>
    Private Function Bundesschatzbrief_Typ_A(ByVal Zinslauf As String) As String
        ' Each call opens and disposes its own main window and creates its own depot. The one test
        ' below can therefore call it twice with different start dates.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Dim IDDepot As Guid = Test_004_Formulare.Depot_anlegen()
        Dim Werte As String = ""
        Assert.Equal("", Liste_Neu(Of Form_Bundesschatzbrief)(Liste, "Wertpapiere", "Bundesschatzbrief",
                                                             Sub(d)
                                                                 d.comiArt1.SelectedIndex = 0
                                                                 ' The depot is chosen by setting SelectedValue to
                                                                 ' the text form of the GUID that Depot_anlegen
                                                                 ' returned.
                                                                 d.comiDepot.SelectedValue = IDDepot.ToString
                                                                 d.txtdZinslaufAb.Text = Zinslauf
                                                                 ' The same date goes into the interest start and the
                                                                 ' start date, so the bond begins earning on the day
                                                                 ' it is bought.
                                                                 d.txtdStartdatum.Text = Zinslauf
                                                                 d.txtwNominalbetrag.Text = "5.000,00"
                                                                 ' All six yearly rates get 6,00. Each year then pays
                                                                 ' 6 % of 5.000,00, which is 300,00, the figure the
                                                                 ' expectations below use.
                                                                 For Each t As TextBox In {d.TxtpZinssatz1, d.TxtpZinssatz2, d.TxtpZinssatz3, d.TxtpZinssatz4, d.TxtpZinssatz5, d.TxtpZinssatz6}
                                                                     t.Text = "6,00"
                                                                 Next
                                                                 d.but_Berechnen.PerformClick()
                                                                 ' The three text boxes are read after "berechnen"
                                                                 ' and before OK, joined with "|" in the order
                                                                 ' txtwRueckkaufswert, txtwBetrag, txtwEndwert.
                                                                 Werte = d.txtwRueckkaufswert.Text & "|" & d.txtwBetrag.Text & "|" & d.txtwEndwert.Text
                                                                 d.but_ok.PerformClick()
                                                             End Sub))
        Assert.Equal("", Meldungen.Abholen())
        f.Dispose()
        ' Two database values follow the dialog fields: wae_Betrag of the EinAus row with
        ' byt_lfdNr = 1, and wae_WertAktuell of the VermVerb row with byt_Dialog = 11. ToString
        ' leaves out the dialog's formatting, which is why the expectations mix "300,00" with
        ' "300". These queries run after f.Dispose.
        Return Werte & "|" & Test_004_Formulare.Sql("SELECT wae_Betrag FROM EinAus WHERE byt_lfdNr = 1").ToString & "|" & Test_004_Formulare.Sql("SELECT wae_WertAktuell FROM VermVerb WHERE byt_Dialog = 11").ToString
    End Function

    <Fact>
    Public Sub Bundesschatzbrief_Typ_A_zahlt_die_Zinsen_aus()
        ' running: 6 % of 5.000 paid yearly, the value is nominal plus the interest accrued since the last payment
        Dim Werte As String() = Bundesschatzbrief_Typ_A("01.03.2023").Split("|"c)
        ' Fields 1 to 3 of the five are compared exactly: txtwBetrag "300,00", txtwEndwert
        ' "5.000,00" and the stored interest row 300. The last field is not checked in this
        ' running case.
        Assert.Equal("300,00|5.000,00|300", String.Join("|", Werte, 1, 3))
        ' Field 0 depends on the day the test runs, since interest accrues from 1 March of each
        ' year. It can only lie between 5.000 and 5.000 plus one year's 300.
        Assert.InRange(CDbl(Werte(0)), 5000, 5300)
        ' matured in 2016: the value of the maturity date (nominal and the last year's interest), the yearly interest stored
        Assert.Equal("5.300,00|300,00|5.000,00|300|5300", Bundesschatzbrief_Typ_A("01.03.2010"))
    End Sub

    ''' <summary>
    ''' Makes a cash item, switches the list's filter on, flags the item in the dialog behind
    ''' but_EinstOhneKZ and checks that the flag was stored.
    ''' </summary>
    <Fact>
    Public Sub Filter_zeigt_die_Vermoegenswerte_und_merkt_die_Auswahl()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Assert.Equal("", Liste_Neu(Of Form_Bargeld)(Liste, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' Starting at -1 means that a dialog which never reaches the input code leaves Zeilen at
        ' -1, so the expected count of 1 fails.
        Dim Zeilen As Integer = -1
        Liste.chk_Filter.Checked = True
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Uebersicht_Nicht_Mitzaehlen)(Sub() Liste.but_EinstOhneKZ.PerformClick(),
                                                                                          Sub(d)
                                                                                              Zeilen = d.DGV.Rows.Count
                                                                                              ' The check box cell of the only row, the cash item
                                                                                              ' made above, is set directly, and OK stores the
                                                                                              ' change.
                                                                                              d.DGV.Rows(0).Cells("JN__NichtMitzaehlen").Value = True
                                                                                              d.but_OK.PerformClick()
                                                                                          End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal(1, Zeilen)
        ' the flagged item is left out of the counts
        Assert.True(CBool(Test_004_Formulare.Sql("SELECT JN__NichtMitzaehlen FROM VermVerb WHERE byt_Dialog = 3")))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Kontostaende_aus_der_Schnellerfassung_erreichen_die_Bilanz()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Assert.Equal("", Liste_Neu(Of Form_Bargeld)(Liste, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        Dim Zeilen As Integer = -1
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kurserfassung)(Sub() Liste.but_Schnellerfassung.PerformClick(),
                                                                            Sub(d)
                                                                                ' One row is expected, the cash item just made. Its
                                                                                ' NeuerWert cell gets 750 and OK saves it.
                                                                                Zeilen = d.DataGridView1.Rows.Count
                                                                                d.DataGridView1.Rows(0).Cells("NeuerWert").Value = 750
                                                                                d.but_OK.PerformClick()
                                                                            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal(1, Zeilen)
        ' CDec turns the stored amount into a Decimal so it compares with 750D whatever numeric
        ' type the query returns.
        Assert.Equal(750D, CDec(Test_004_Formulare.Sql("SELECT wae_WertAktuell FROM VermVerb WHERE byt_Dialog = 3")))
        ' the list shows the new balance after the recalculation
        Assert.Contains(Liste.LiV_Vermoegen.Items.Cast(Of ListViewItem), Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(t) t.Text = "750,00"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Bausparvertrag_fuehrt_historische_Zinsertraege()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        ' Creates a building savings contract, then reopens it and enters a past year's interest
        ' income on its history tab. It checks the grid's columns, the grid's rows and the stored
        ' row.
        Assert.Equal("", Liste_Neu(Of Form_Bausparvertrag)(Liste, "Bausparvertrag", "",
                                                          Sub(d)
                                                              d.txtsVertragsnummer.Text = "BV 4711"
                                                              ' The partner is set by writing the label's text
                                                              ' directly, not through a partner dialog.
                                                              d.lbl_Vertragspartner.Text = "Bausparkasse"
                                                              d.txt_Tarif.Text = "Classic"
                                                              d.txtpMindestguthaben.Text = "40,00"
                                                              d.txtlMindestsparzeit.Text = "84"
                                                              d.txtwNominalbetrag.Text = "50.000,00"
                                                              d.txtdVertragsbeginn.Text = "01.01.2020"
                                                              d.txtpGuthabenzinssatz.Text = "0,50"
                                                              d.txtwWertAktuell.Text = "5.000,00"
                                                              d.txtdWertdatum.Text = "01.12.2026"
                                                              d.but_ok.PerformClick()
                                                          End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' The contract is found by its number, which is unique to this test.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'BV 4711'")
        Assert.IsType(Of Guid)(ID)

        ' reopened: the tab of historical interest shows the columns it sets up, and an interest income of a
        ' past year, entered there, is listed
        Dim Ertrag As String = "x", Zeilen As Integer = -1, Spalten As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Bausparvertrag)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                             Sub(d)
                                                                                 d.TabControl1.SelectedTab = d.TabPageHistErtraege
                                                                                 ' As on the documents tab, DoEvents runs before
                                                                                 ' Single looks for exactly one
                                                                                 ' Form_Historische_Zinsertraege on the page.
                                                                                 Application.DoEvents()
                                                                                 Dim h As Form_Historische_Zinsertraege = d.TabPageHistErtraege.Controls.OfType(Of Form_Historische_Zinsertraege).Single
                                                                                 ' Reads the visible columns in display order with
                                                                                 ' their formats before the new income is added. It
                                                                                 ' gives "Datum (dd.MM.yyyy)|...".
                                                                                 Spalten = Test_004_Listen.Spalten(h.DGV_Ertraege)
                                                                                 ' Ertrag takes the nested Bedienen's text instead of
                                                                                 ' asserting inside. It starts as "x", so a helper
                                                                                 ' that never assigns it fails the assertion too.
                                                                                 Ertrag = Test_004_Formulare.Bedienen(Of Form_ErtragZins)(Sub() h.But_Neu.PerformClick(),
                                                                                                                                         Sub(z)
                                                                                                                                             z.txtdDatum.Text = "30.12.2025"
                                                                                                                                             z.ComiErtragsart.SelectedIndex = 0
                                                                                                                                             z.txtweBrutto.Text = "25,00"
                                                                                                                                             z.txtwNetto.Text = "25,00"
                                                                                                                                             z.but_OK.PerformClick()
                                                                                                                                         End Sub)
                                                                                 ' Counted after the ErtragZins dialog has closed,
                                                                                 ' while the contract dialog is still open.
                                                                                 Zeilen = h.DGV_Ertraege.Rows.Count
                                                                                 ' The contract dialog is cancelled. The stored row
                                                                                 ' counted below must therefore come from the
                                                                                 ' ErtragZins dialog's OK alone.
                                                                                 d.but_abbrechen.PerformClick()
                                                                             End Sub))
        Assert.Equal("Datum (dd.MM.yyyy)|Bezeichnung|Brutto (n)|Netto (n)", Spalten)
        Assert.Equal("", Ertrag)
        Assert.Equal("", Meldungen.Abholen())
        ' Both counts go into one string so a single assertion checks them: the rows in
        ' EinAusEinzeln whose ID__idFremd is the contract's ID, and the rows the grid showed.
        Assert.Equal("1|1", Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAusEinzeln WHERE ID__idFremd = {Guid {" & ID.ToString & "}}").ToString & "|" & Zeilen)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Makes a contract like the one before, adds a monthly contribution with no end, and tries to
    ''' close the contract. It expects a message, and the contract stays undeleted.
    ''' </summary>
    <Fact>
    Public Sub Bausparvertrag_mit_unbefristetem_Beitrag_wird_nicht_aufgeloest()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Assert.Equal("", Liste_Neu(Of Form_Bausparvertrag)(Liste, "Bausparvertrag", "",
                                                          Sub(d)
                                                              d.txtsVertragsnummer.Text = "BV 4712"
                                                              d.lbl_Vertragspartner.Text = "Bausparkasse"
                                                              d.txt_Tarif.Text = "Classic"
                                                              d.txtpMindestguthaben.Text = "40,00"
                                                              d.txtlMindestsparzeit.Text = "84"
                                                              d.txtwNominalbetrag.Text = "50.000,00"
                                                              d.txtdVertragsbeginn.Text = "01.01.2020"
                                                              d.txtpGuthabenzinssatz.Text = "0,50"
                                                              d.txtwWertAktuell.Text = "5.000,00"
                                                              d.txtdWertdatum.Text = "01.12.2026"
                                                              d.but_ok.PerformClick()
                                                          End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' Here the ID is cast to Guid at once, because it is used only as a Guid and as text.
        Dim ID As Guid = CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'BV 4712'"), Guid)

        ' a monthly contribution without end date runs on past the closing date: closing is refused
        Dim Beitrag As String = "x", Aufloesung As String = "x"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Bausparvertrag)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                ' The contribution gets only a start date and an amount, and no end date. That is
                ' the condition the closing check below rejects.
                Beitrag = Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                        Sub(b)
                                                                            b.txtdAb.Text = "01.01.2020"
                                                                            b.txtwBetrag.Text = "50,00"
                                                                            b.but_ok.PerformClick()
                                                                        End Sub)
                Aufloesung = Test_004_Formulare.Bedienen(Of Form_Vertragsaufloesung)(Sub() d.but_KontoAufloesen.PerformClick(),
                                                                                    Sub(a)
                                                                                        ' The closing date 31.12.2025 lies after the
                                                                                        ' contribution's start of 01.01.2020, while the
                                                                                        ' contribution has no end.
                                                                                        a.dtp_aufloesungsdatum.Value = CDate("31.12.2025")
                                                                                        a.but_OK.PerformClick()
                                                                                    End Sub)
                ' Closing is expected to be refused, leaving the contract dialog open. The Visible
                ' check lets the same code run whether or not the dialog has already gone.
                If d.Visible Then d.but_abbrechen.PerformClick()
            End Sub))
        Assert.Equal("", Beitrag)
        Assert.Equal("", Aufloesung)
        ' StartsWith is used because Abholen may return more text after this message.
        Assert.StartsWith("Vertrag auflösen: Bitte berichtigen Sie zuerst die 'bis incl.'-Daten der Beiträge!", Meldungen.Abholen())
        ' The contract row must still carry jn__geloescht False after the refused closing.
        Assert.False(CBool(Test_004_Formulare.Sql("SELECT jn__geloescht FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}")))
        f.Dispose()
    End Sub

    ''' <summary>Selects the list row of the given name in the list of assets.</summary>
    Private Shared Sub Zeile_waehlen(ByVal v As Form_Verm, ByVal Name As String)
        ' The selection is cleared first, so only the named row ends up selected. Single throws
        ' unless exactly one row carries that name.
        v.LiV_Vermoegen.SelectedItems.Clear()
        v.LiV_Vermoegen.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = Name).Selected = True
    End Sub

    ''' <summary>
    ''' "Haus am See" (Seeweg 1) made through the list of assets' "neu" and saved; in its land register then a
    ''' Wegerecht (section 2) and a Grundschuld of 200.000,00 (section 3) for "Testbank", a partner made in the
    ''' list of partners that the land charge's dialog opens. Returns the two lists' rows (rank and kind).
    ''' </summary>
    Friend Shared Function Immobilie_mit_Grundbuch(ByVal f As Form_Main) As String
        Test_004_Gemeinsam.Klicken(f, "NavBarItem_VV_Verm")
        Dim v As Form_Verm = Test_004_Gemeinsam.Ansicht(Of Form_Verm)(f)
        ' For each row, sub-items 1 and 2 are joined by a space, and the rows are joined by "|".
        ' An empty list gives "".
        Dim Zeilen = Function(l As ListView) String.Join("|", l.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text))
        Dim Grundbuch As String = ""
        Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_Immobilie)(Sub() v.NeuToolStripMenuItem.PerformClick(), "Haus- und Grundbesitz", "Immobilie",
            Sub(d)
                d.txt_Bezeichnung.Text = "Haus am See"
                d.txt_Adresse.Text = "Seeweg 1"
                d.comiArt1.SelectedIndex = 1
                d.comiNutzung.SelectedIndex = 1
                d.txtwStartwert.Text = "300.000,00"
                d.txtwWertaktuell.Text = "350.000,00"
                ' "speichern" is clicked first and the dialog is used further. OK comes only at
                ' the end, after both land register entries.
                d.but_speichern.PerformClick()
                d.TabControl1.Focus()
                d.TabControl1.SelectedTab = d.TabPage_Grundbuch
                d.TabControl2.SelectedTab = d.TabPage_A2
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_GBLastenBeschr)(Sub() d.but_Neu2.PerformClick(),
                    Sub(g)
                        g.txtiRangstelle.Text = "1"
                        ' FindStringExact picks the entry by its exact text, so the test does not
                        ' depend on the order of entries. If the text is missing, it yields -1,
                        ' which leaves the combo box with no selection.
                        g.comiArt.SelectedIndex = g.comiArt.FindStringExact("Wegerecht")
                        g.txtdDatumEintrag.Text = "01.03.2020"
                        g.but_ok.PerformClick()
                    End Sub))
                d.TabControl2.SelectedTab = d.TabPage_A3
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Grundpfandrecht)(Sub() d.but_Neu3.PerformClick(),
                    Sub(g)
                        g.txtiRangstelle.Text = "1"
                        g.comiArt.SelectedIndex = g.comiArt.FindStringExact("Grundschuld (mit Brief)")
                        g.txtwBetrag.Text = "200.000,00"
                        g.txtdDatumEintrag.Text = "01.03.2020"
                        ' Three dialogs nest here: the land charge dialog opens the partner list,
                        ' and the list's "neu" opens the partner dialog. They close innermost
                        ' first: partner OK, list OK, then charge OK.
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Liste)(Sub() g.but_WahlNeu.PerformClick(),
                            Sub(l)
                                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Dialog)(Sub() l.but_Neu.PerformClick(),
                                    Sub(p)
                                        p.txt_Firma1.Text = "Testbank"
                                        p.but_OK.PerformClick()
                                    End Sub))
                                l.but_OK.PerformClick()
                            End Sub))
                        g.but_ok.PerformClick()
                    End Sub))
                ' Both sections' lists are read after their dialogs have closed and before the
                ' asset's OK, joined with " / ".
                Grundbuch = Zeilen(d.LiV_A2) & " / " & Zeilen(d.LiV_A3)
                d.but_ok.PerformClick()
            End Sub))
        Return Grundbuch
    End Function

    <Fact>
    Public Sub Immobilie_fuehrt_Rechte_und_Grundpfandrechte_im_Grundbuch()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The helper's two lists must show rank 1 with each kind, one entry per section.
        Assert.Equal("1 Wegerecht / 1 Grundschuld (mit Brief)", Immobilie_mit_Grundbuch(f))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Immobilie_mit_Erbbaurecht_wird_angelegt_geaendert_und_geloescht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Test_004_Gemeinsam.Klicken(f, "NavBarItem_VV_Verm")
        Dim v As Form_Verm = Test_004_Gemeinsam.Ansicht(Of Form_Verm)(f)
        ' The partner exists before the dialog opens. Partner_waehlen then works through
        ' d.but_WahlNeu once the first OK has been refused.
        Test_004_Vertraege.Partner_anlegen("Kirchengemeinde")
        Dim Reiter As Boolean, Abgelehnt As String = ""
        Assert.Equal("", Test_004_Formulare.Gewaehlt(Of Form_Immobilie)(Sub() v.NeuToolStripMenuItem.PerformClick(), "Haus- und Grundbesitz", "mit Erbbaurecht",
            Sub(d)
                ' Read first: whether choosing "mit Erbbaurecht" added the Erbbaurecht tab to the
                ' dialog.
                Reiter = d.TabControl1.TabPages.Contains(d.TabPage_Erbbaurecht)
                d.txt_Bezeichnung.Text = "Haus am See"
                d.comiArt1.SelectedIndex = 1
                d.comiNutzung.SelectedIndex = 1
                d.txtwStartwert.Text = "300.000,00"
                d.txtwWertaktuell.Text = "350.000,00"
                ' The first OK comes while the ground lease fields are still empty.
                d.but_ok.PerformClick()
                ' the ground lease's fields are still empty: the dialog stays on their tab
                If d.Visible Then Abgelehnt = d.TabControl1.SelectedTab.Name
                Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                d.txtdVertragsbeginn.Text = "01.01.2000"
                d.txtdVerlaengerungsdatum.Text = "01.01.2005"
                d.txtdVertragsende.Text = "31.12.2098"
                d.txtwBetrag.Text = "100,00"
                d.txtpProzentErhoehung.Text = "5,00"
                d.txtiJahreZinsAnpassung.Text = "5"
                d.comiZahlungsart.Text = "Barzahlung"
                ' The second OK comes with the lease filled in, and it is expected to close the
                ' dialog.
                d.but_ok.PerformClick()
            End Sub))
        ' If the first OK had closed the dialog, Abgelehnt would stay "" and this assertion fails.
        Assert.Equal("TabPage_Erbbaurecht", Abgelehnt)
        Assert.True(Reiter)
        Assert.Equal("", Meldungen.Abholen())
        Dim ID As Guid = CType(Test_004_Formulare.Sql("SELECT ID FROM VermVerb WHERE txt_Bezeichnung = 'Haus am See' AND byt_Dialog = 4"), Guid)
        ' A contract row tied to the asset through ID__VermVerb must exist, with this name.
        Assert.Equal("Erbbaurechtsvertrag", Test_004_Formulare.Sql("SELECT txt_Vertragsbezeichnung FROM Vertrag WHERE ID__VermVerb = {Guid {" & ID.ToString & "}}"))

        ' changed from the list ("Anzeigen, Ändern")
        Zeile_waehlen(v, "Haus am See")
        ' "Anzeigen, Ändern" opens the dialog for the row that Zeile_waehlen selected.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Immobilie)(Sub() v.AnzeigenToolStripMenuItem.PerformClick(),
            Sub(d)
                d.txtwWertaktuell.Text = "360.000,00"
                d.but_ok.PerformClick()
            End Sub))
        Assert.Equal(360000D, CDec(Test_004_Formulare.Sql("SELECT wae_WertAktuell FROM VermVerb WHERE ID = {Guid {" & ID.ToString & "}}")))

        ' deleted from the list: the dialog asks with OK
        Zeile_waehlen(v, "Haus am See")
        ' "Löschen" opens the same dialog, and its OK confirms the deletion.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Immobilie)(Sub() v.LöschenToolStripMenuItem.PerformClick(), Sub(d) d.but_ok.PerformClick()))
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM VermVerb WHERE ID = {Guid {" & ID.ToString & "}}")))
        ' Deleting the asset also removes its ground lease contract. Both counts must be 0.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE ID__VermVerb = {Guid {" & ID.ToString & "}}")))
        ' The list no longer shows the item, so it was refreshed after the deletion.
        Assert.DoesNotContain(v.LiV_Vermoegen.Items.Cast(Of ListViewItem), Function(i) i.Text = "Haus am See")
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Geloeschter_Vermoegenswert_gibt_seine_Zahlungen_frei()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Bilanz(f)
        Assert.Equal("", Liste_Neu(Of Form_Vermoegenswerte)(Liste, "Vermögensgegenstände", "KFZ",
                                                            Sub(d)
                                                                d.txt_Bezeichnung.Text = "Oldtimer"
                                                                d.txtwStartwert.Text = "12.000,00"
                                                                d.txtwWertaktuell.Text = "15.000,00"
                                                                d.but_ok.PerformClick()
                                                            End Sub))
        Assert.Equal("", Test_004_Versicherung.Haftpflicht_anlegen())
        ' Messages from the setup are collected and discarded, so the check after the deletion
        ' sees only the delete question.
        Meldungen.Abholen()
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM VermVerb WHERE txt_Bezeichnung = 'Oldtimer'")
        ' The UPDATE has no WHERE clause, so every EinAus row is pointed at the asset, not only
        ' the premium just made.
        Test_004_Formulare.Sql("UPDATE EinAus SET ID__LV_VermVerb = {Guid {" & ID.ToString & "}}")

        ' deleted with "Löschen" and Ja: its linked premium is unlinked, not left pointing at it
        Meldungen.Knopf = 0
        ' Knopf is set to 0 just before this Try and put back to -1 in Finally. The preset answer
        ' does not outlive this call even if the assertion throws.
        Try
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vermoegenswerte)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                                  Sub(d) d.but_loeschen.PerformClick()))
        Finally
            Meldungen.Knopf = -1
        End Try
        Assert.Equal("Löschen: Diesen Vermögensgegenstand unwiderrufbar löschen?", Meldungen.Abholen())
        ' No row may still point at the asset after the deletion.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE ID__LV_VermVerb = {Guid {" & ID.ToString & "}}")))
        ' Every EinAus row now carries Guid.Empty, so the count of such rows must equal the count
        ' of all rows.
        Assert.Equal(CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus")), CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE ID__LV_VermVerb = {Guid {" & Guid.Empty.ToString & "}}")))
        f.Dispose()
    End Sub

End Class
