Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Versicherung and Form_Lebensversicherung behind the licence check, opened through the
''' program's own dispatcher (Form_Wahl, then the chosen dialog) on a data folder made by
''' DBank.ProgrammStart; the modal dialogs are worked as a user would while they are shown. Needs DISPLAY.
''' </summary>
Public Class Test_004_Versicherung

    ''' <summary>
    ''' A new instance is made for each Fact, so the watcher is started before every test here, as
    ''' in the other test classes.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A new liability insurance "HV 4711" at "Testversicherung" from 2024 with a premium of 12,50.</summary>
    Friend Shared Function Haftpflicht_anlegen() As String
        ' Neuanlage goes through the program's own selection with this category and kind, which
        ' must match the entries offered there word for word; the result is text, and both callers
        ' here assert it empty.
        Return Test_004_Formulare.Neuanlage(Of Form_Versicherung)(M_Prog.eAbsender.Versicherung, "Haftpflicht", "Haus- und Grundbesitzerhaftpflichtversicherung",
                                                         Sub(d)
                                                             ' The partner is written straight into its label
                                                             ' rather than chosen in the partner dialog, and the
                                                             ' number "HV 4711" is what the tests below look the
                                                             ' contract up by.
                                                             d.lbl_Vertragspartner.Text = "Testversicherung"
                                                             d.txt_Vertragsnummer.Text = "HV 4711"
                                                             d.txtdVertragsbeginn.Text = "01.01.2024"
                                                             ' the premium, entered in its own dialog from the page of the premiums
                                                             d.TabControl1.SelectedIndex = 2
                                                             ' Tab index 2 holds the premiums; the premium dialog
                                                             ' is opened from this page's but_Neu and must end
                                                             ' with no leftover text before OK saves the
                                                             ' contract.
                                                             Assert.Equal("", Beitrag(d.but_Neu, "12,50", "01.01.2024"))
                                                             d.but_OK.PerformClick()
                                                         End Sub)
    End Function

    ''' <summary>A premium of Betrag from Ab, entered in the premium dialog that Knopf opens.</summary>
    Friend Shared Function Beitrag(ByVal Knopf As Button, ByVal Betrag As String, ByVal Ab As String) As String
        ' The first delegate only triggers the modal dialog; the second works it while it is
        ' shown. Amount and date are typed as a user would, German style, for example "12,50" and
        ' "01.01.2024".
        Return Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() Knopf.PerformClick(),
                                                              Sub(b)
                                                                  b.txtwBetrag.Text = Betrag
                                                                  b.txtdAb.Text = Ab
                                                                  b.but_ok.PerformClick()
                                                              End Sub)
    End Function

    <Fact>
    Public Sub Versicherung_mit_Beitrag_wird_gespeichert_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        Assert.Equal("", Haftpflicht_anlegen())
        Assert.Equal("", Meldungen.Abholen())

        ' The contract is pinned by its number together with its stored lon_VArt and byt_Dialog
        ' values; IsType fails if no such row was found, since then the result is no Guid.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'HV 4711' AND lon_VArt = 601080000 AND byt_Dialog = 23")
        Assert.IsType(Of Guid)(ID)
        ' The typed "12,50" must arrive as the decimal 12.5 in EinAus under this contract; the
        ' Guid goes into the query in the {Guid {...}} form used throughout these tests.
        Assert.Equal(12.5D, CDec(Test_004_Formulare.Sql("SELECT wae_Betrag FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        ' opened again as the program opens a stored contract
        Dim Nummer As String = "", Beitraege As Integer
        ' Reopened through Dialogaufruf in change mode; the handler only reads the number and the
        ' premium rows and leaves by Abbrechen, so nothing is written.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Versicherung)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                           Sub(d)
                                                                               Nummer = d.txt_Vertragsnummer.Text
                                                                               Beitraege = d.DGV.Rows.Count
                                                                               d.but_Abbrechen.PerformClick()
                                                                           End Sub))
        Assert.Equal("HV 4711", Nummer)
        ' Exactly one premium row is expected: the one entered at creation.
        Assert.Equal(1, Beitraege)
    End Sub

    ''' <summary>A premium's start on a 31st, typed key by key: only the whole date moves to the 30th.</summary>
    <Fact>
    Public Sub Beitrag_ab_dem_31_getippt_beginnt_am_30()
        Test_004_Formulare.Starten()
        Dim Ab As String = ""
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Versicherung)(M_Prog.eAbsender.Versicherung, "Haftpflicht", "Haus- und Grundbesitzerhaftpflichtversicherung",
                                                         Sub(d)
                                                             d.lbl_Vertragspartner.Text = "Testversicherung"
                                                             d.txt_Vertragsnummer.Text = "HV 4711"
                                                             d.TabControl1.SelectedIndex = 2
                                                             Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                                                                              Sub(b)
                                                                                                                                  b.txtwBetrag.Text = "12,50"
                                                                                                                                  ' Appending one character at a time makes the box
                                                                                                                                  ' see each partial text, "3", "31", "31.", and so
                                                                                                                                  ' on, as typing would, instead of one finished
                                                                                                                                  ' value.
                                                                                                                                  For Each Zeichen As Char In "31.12.2024"
                                                                                                                                      b.txtdAb.Text &= Zeichen
                                                                                                                                  Next
                                                                                                                                  ' Read before the next line overwrites it, so Ab
                                                                                                                                  ' holds what the typing alone produced; it is
                                                                                                                                  ' asserted to be the 30th although 31.12.2024 was
                                                                                                                                  ' typed.
                                                                                                                                  Ab = b.txtdAb.Text
                                                                                                                                  ' set whole, as a wrong date's check would wait for its own box
                                                                                                                                  b.txtdAb.Text = "30.12.2024"
                                                                                                                                  b.but_ok.PerformClick()
                                                                                                                              End Sub))
                                                             d.but_OK.PerformClick()
                                                         End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal("30.12.2024", Ab)
    End Sub

    ''' <summary>Deleting an insurance keeps its reminder that holds a memo: detached from the contract, as an internal one.</summary>
    <Fact>
    Public Sub Versicherung_loeschen_behaelt_den_Termin_mit_Notiz()
        Test_004_Formulare.Starten()
        Assert.Equal("", Haftpflicht_anlegen())
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'HV 4711' AND lon_VArt = 601080000 AND byt_Dialog = 23")
        ' The reminder with byt_lfdNr 1 of the new contract gets a memo; if saving made no such
        ' reminder, the update changes nothing and the final query finds no row.
        Test_004_Formulare.Sql("UPDATE Termine SET mem_Memo = 'Police im Ordner' WHERE ID__idVertrag = {Guid {" & ID.ToString & "}} AND byt_lfdNr = 1")
        ' "löschen" asks first; the watcher answers "Ja"
        Meldungen.Knopf = 0
        Try
            ' The handler only clicks löschen; the question it raises is answered by the watcher
            ' with the button set above.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Versicherung)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                               Sub(d) d.but_loeschen.PerformClick()))
        Finally
            ' Knopf goes back to -1 even when the dialog fails, so the answer chosen here does not
            ' carry into later tests.
            Meldungen.Knopf = -1
        End Try
        ' The contract row is gone, yet its reminder is still found by its memo and now carries
        ' jn__intern.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}")))
        Assert.True(CBool(Test_004_Formulare.Sql("SELECT jn__intern FROM Termine WHERE mem_Memo = 'Police im Ordner'")))
    End Sub

    <Fact>
    Public Sub Lebensversicherung_mit_Beitrag_wird_gespeichert_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        ' The life insurance is created from the assets side (eAbsender.Vermoegen), unlike the
        ' liability insurance, with its own category and kind.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Lebensversicherung)(M_Prog.eAbsender.Vermoegen, "Lebens- und Rentenversicherungen", "Kapitallebensversicherung",
                                                               Sub(d)
                                                                   d.txtsVertragsnummer.Text = "LV 4711"
                                                                   d.lbl_Vertragspartner.Text = "Testversicherung"
                                                                   d.txtdVertragsbeginn.Text = "01.01.2010"
                                                                   d.txtdVertragsende.Text = "01.01.2040"
                                                                   ' Nominal amount and current value are typed with
                                                                   ' German separators, like the other amounts.
                                                                   d.txtwNominalbetrag.Text = "50.000,00"
                                                                   d.txtwWertAktuell.Text = "8.000,00"
                                                                   d.txtdWertdatum.Text = "31.12.2023"
                                                                   ' Its premium button is but_Neu_DGV and needs no tab
                                                                   ' switch here, unlike Form_Versicherung's but_Neu.
                                                                   Assert.Equal("", Beitrag(d.but_Neu_DGV, "100,00", "01.01.2010"))
                                                                   d.but_ok.PerformClick()
                                                               End Sub))
        Assert.Equal("", Meldungen.Abholen())

        ' Looked up by number and its byt_Dialog value; another value here would find nothing and
        ' fail the IsType check.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'LV 4711' AND byt_Dialog = 20")
        Assert.IsType(Of Guid)(ID)
        ' the premium beside the contract's own benefit entry
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE wae_Betrag = 100 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        ' opened again as the program opens a stored contract
        Dim Nummer As String = "", Beitraege As Integer
        ' Same reopening as for the liability insurance; here the cancel button is named
        ' but_abbrechen.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Lebensversicherung)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                                 Sub(d)
                                                                                     Nummer = d.txtsVertragsnummer.Text
                                                                                     Beitraege = d.DGV.Rows.Count
                                                                                     d.but_abbrechen.PerformClick()
                                                                                 End Sub))
        Assert.Equal("LV 4711", Nummer)
        ' Only the premium is in the grid, so one row is expected.
        Assert.Equal(1, Beitraege)
    End Sub

    <Fact>
    Public Sub Versicherungsliste_zeigt_die_neue_Versicherung_mit_Zusatzdeckung()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' A partner flagged jn__jnVersich is written directly, so the partner choice in the dialog
        ' has an insurer to offer; its name is what the list is checked for later.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnVersich, jn__Auslandsbank) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Testversicherung', True, False)")
        ' The list is opened by calling the menu handler by name with no sender and empty
        ' arguments, as a click would.
        Hauptfenster.Aufrufen(f, "VersicherungenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", Meldungen.Abholen())
        ' Single fails unless exactly one Versicherungen list sits in the main panel.
        Dim v As Form_Versicherungen = f.PanelF.Controls.OfType(Of Form_Versicherungen).Single
        Dim Dialog As String = "", Deckungen As Integer
        ' The calls nest: the outer Bedienen waits for Form_Wahl, and its trigger is the inner
        ' Bedienen, whose own trigger clicks but_Neu. The click first shows Form_Wahl, answered by
        ' the last handler below, and only then Form_Versicherung, worked by the inner handler;
        ' the inner result is kept in Dialog.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(
            Sub() Dialog = Test_004_Formulare.Bedienen(Of Form_Versicherung)(Sub() v.but_Neu.PerformClick(),
                                                                              Sub(d)
                                                                                  ' Partner_waehlen picks the partner through the
                                                                                  ' dialog's own choice button.
                                                                                  Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                                                                                  d.txt_Vertragsnummer.Text = "PH 4711"
                                                                                  ' an add-on coverage, stored by its dialog and listed in the coverage grid
                                                                                  d.TabControl1.SelectedIndex = 1
                                                                                  Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_VersDeckung)(Sub() d.but_Deckung_neu.PerformClick(),
                                                                                                                                                    Sub(z)
                                                                                                                                                        ' The last kind in the list is taken; with an empty
                                                                                                                                                        ' list the index would be -1, which selects nothing.
                                                                                                                                                        z.ComiVersArt.SelectedIndex = z.ComiVersArt.Items.Count - 1
                                                                                                                                                        z.txt_Deckung.Text = "Zusatzdeckung"
                                                                                                                                                        z.but_OK.PerformClick()
                                                                                                                                                    End Sub))
                                                                                  ' Counted while the dialog is still open; the count
                                                                                  ' is asserted after it closes.
                                                                                  Deckungen = d.DGV_Deckung.Rows.Count
                                                                                  d.TabControl1.SelectedIndex = 2
                                                                                  Assert.Equal("", Beitrag(d.but_Neu, "10,00", "01.01.2024"))
                                                                                  d.but_OK.PerformClick()
                                                                              End Sub),
            Sub(w)
                ' Category and kind are chosen by their text; they decide which dialog follows,
                ' here Form_Versicherung.
                w.LiB_Kategorie.SelectedItem = "Haftpflicht"
                w.LiB_Art.SelectedItem = "Haftpflichtversicherung privat"
                w.but_OK.PerformClick()
            End Sub))
        ' Joined so that one assert shows both what the inner dialog left and any message.
        Assert.Equal("", Dialog & Meldungen.Abholen())
        ' The SubItems count is checked first so a shorter row cannot throw; the partner's name is
        ' expected in the ninth column, index 8.
        Assert.Contains(v.LiV.Items.Cast(Of ListViewItem), Function(i) i.SubItems.Count > 8 AndAlso i.SubItems(8).Text = "Testversicherung")
        Assert.Equal(1, Deckungen)
        ' The added coverage is looked up in the Versicherung table by byt_lfdNr 2 and its typed
        ' text.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Versicherung WHERE byt_lfdNr = 2 AND txt_Deckung = 'Zusatzdeckung'")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>A risk kind typed into its Einstellungen dialog (Form_Versicherungsrisiko), opened from the list l; Feld2 "" switches the second field off.</summary>
    Private Shared Function Risikoart(ByVal l As Form_Versicherungsrisiken, ByVal Name As String, ByVal Feld1 As String, ByVal Feld2 As String) As String
        ' CheckBox1 is always switched on; CheckBox2 follows Feld2, so Fahrraddiebstahl with ""
        ' gets no second field and an empty third name.
        Return Test_004_Formulare.Bedienen(Of Form_Versicherungsrisiko)(Sub() l.but_Neu.PerformClick(),
                                                                        Sub(r)
                                                                            r.txt_Bezeichnung.Text = Name
                                                                            r.CheckBox1.Checked = True
                                                                            r.txt_Bezeichnung2.Text = Feld1
                                                                            r.CheckBox2.Checked = Feld2 <> ""
                                                                            r.txt_Bezeichnung3.Text = Feld2
                                                                            r.but_OK.PerformClick()
                                                                        End Sub)
    End Function

    ''' <summary>The rows of the risks grid DGV_R by the risk's name.</summary>
    Private Shared Function Risiken(ByVal d As Form_Versicherung) As Dictionary(Of String, DataGridViewRow)
        ' ToDictionary throws on a repeated name, so each risk name must appear only once in the
        ' grid.
        Return d.DGV_R.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells("txt_Bezeichnung").Value))
    End Function

    <Fact>
    Public Sub Hausrat_mit_Risiken_aus_den_Einstellungen_speichert_Eintraege_und_Haken()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The settings dialog comes from the helper in the Einstellungen tests; its Daten page
        ' holds the risk buttons.
        Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TabPageDaten
        ' Both risk kinds are added within one opening of the list, which is then closed with
        ' but_schliessen.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Versicherungsrisiken)(Sub() e.but_VersicherungenRisiken.PerformClick(),
                                                                                   Sub(l)
                                                                                       Assert.Equal("", Risikoart(l, "Wasserrohrbruch", "Summe", "SB"))
                                                                                       Assert.Equal("", Risikoart(l, "Fahrraddiebstahl", "bis Euro", ""))
                                                                                       l.but_schliessen.PerformClick()
                                                                                   End Sub))
        ' both assigned to the Hausratversicherung
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Zurodnungen)(Sub() e.but_VersicherungenRisikoZuO.PerformClick(),
                                                                          Sub(z)
                                                                              ' The main grid's row with lon_VNr 604020000 is made
                                                                              ' current, the same value the new contract is found
                                                                              ' by below; Single fails unless exactly one row has
                                                                              ' it.
                                                                              z.DGV_Haupt.CurrentCell = z.DGV_Haupt.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("lon_VNr").Value) = 604020000).Cells("txt_VBezeichnung")
                                                                              ' Every available entry is selected, so both new
                                                                              ' risk kinds are assigned in one click.
                                                                              z.DGV_verfgb.SelectAll()
                                                                              z.but_Zuordnen.PerformClick()
                                                                              z.but_Schliessen.PerformClick()
                                                                          End Sub))
        Assert.Equal("", Meldungen.Abholen())

        ' a new Hausratversicherung lists both risks; entries and ticks typed into its grid
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Versicherung)(M_Prog.eAbsender.Versicherung, "Haus, Wohnung, Inventar", "Hausratversicherung",
                                                                           Sub(d)
                                                                               d.lbl_Vertragspartner.Text = "Testversicherung"
                                                                               d.TabControl1.SelectedIndex = 1
                                                                               ' Rows are taken by risk name after the switch to
                                                                               ' tab 1; values are set on the cells directly, not
                                                                               ' typed into editors.
                                                                               Dim r = Risiken(d)
                                                                               r("Wasserrohrbruch").Cells("txt_EText1").Value = "65.000"
                                                                               r("Wasserrohrbruch").Cells("txt_EText2").Value = "150"
                                                                               ' Single finds the row's one checkbox cell by type;
                                                                               ' Checked is stored as byt_bJN 1 and Unchecked as 0,
                                                                               ' as the queries after saving check.
                                                                               r("Wasserrohrbruch").Cells.OfType(Of DataGridViewCheckBoxCell).Single.Value = CheckState.Checked
                                                                               r("Fahrraddiebstahl").Cells("txt_EText1").Value = "1.500"
                                                                               r("Fahrraddiebstahl").Cells.OfType(Of DataGridViewCheckBoxCell).Single.Value = CheckState.Unchecked
                                                                               d.TabControl1.SelectedIndex = 2
                                                                               Assert.Equal("", Beitrag(d.but_Neu, "8,00", "01.01.2024"))
                                                                               d.but_OK.PerformClick()
                                                                           End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' The entries are kept as typed text: "65.000" is compared as a string, not as a number.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM VersRisiko WHERE txt_Bezeichnung = 'Wasserrohrbruch' AND byt_bJN = 1 AND txt_EText1 = '65.000' AND txt_EText2 = '150'")))
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM VersRisiko WHERE txt_Bezeichnung = 'Fahrraddiebstahl' AND byt_bJN = 0 AND txt_EText1 = '1.500'")))

        ' opened again: the entries and each tick as stored
        Dim ID As Guid = CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE lon_VArt = 604020000"), Guid)
        Dim Gezeigt As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Versicherung)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
                                                                           Sub(d)
                                                                               ' The fixed order, Wasserrohrbruch then
                                                                               ' Fahrraddiebstahl, sets the order of the text
                                                                               ' compared below.
                                                                               For Each r In {Risiken(d)("Wasserrohrbruch"), Risiken(d)("Fahrraddiebstahl")}
                                                                                   ' A checkbox cell's FormattedValue here is the
                                                                                   ' CheckState name, so the stored ticks show as
                                                                                   ' "Checked" and "Unchecked".
                                                                                   Gezeigt &= r.Cells.OfType(Of DataGridViewCheckBoxCell).Single.FormattedValue.ToString & " " & r.Cells("txt_EText1").Value.ToString & "|"
                                                                               Next
                                                                               d.but_Abbrechen.PerformClick()
                                                                           End Sub))
        Assert.Equal("Checked 65.000|Unchecked 1.500|", Gezeigt)
        Hauptfenster.Schliessen(f)
    End Sub

End Class
