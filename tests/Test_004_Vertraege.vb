Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' 004's contracts from the main window behind the licence check (Hauptfenster): the salary and the
''' statutory pension contracts through the dispatcher (Form_Wahl, then the dialog; the pension also changed
''' and deleted through the contracts list), the expense kinds
''' of the template and the contract partners' list (a new partner taken over from the bank list). Needs DISPLAY.
''' </summary>
Public Class Test_004_Vertraege

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so each test starts its own
    ''' Meldungen.Beobachten(); the tests' later Meldungen.Abholen() calls read back the message
    ''' text, and most of them assert it is empty.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A contract partner of the given name; returns its ID.</summary>
    Friend Shared Function Partner_anlegen(ByVal Name As String) As Guid
        ' The ID is made here, not by the database, so callers can use it in later queries. The
        ' partner that Partner_waehlen and the contract dialogs then find is inserted with only
        ' ID, name and jn__Auslandsbank = False.
        Dim ID As Guid = Guid.NewGuid
        ' The Guid goes in as the literal {Guid {…}}, the same form every query in this class uses
        ' to match IDs.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES ({Guid {" & ID.ToString & "}}, '" & Name & "', False)")
        Return ID
    End Function

    ''' <summary>Chooses the first partner in the list that Knopf opens.</summary>
    Friend Shared Function Partner_waehlen(ByVal Knopf As Button) As String
        ' Bedienen takes two lambdas: one that opens Form_Vertragspartner_Liste by clicking Knopf,
        ' and one that works the list once it is shown. Its String result is passed back
        ' unchanged, and every caller asserts it equals "".
        Return Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Liste)(Sub() Knopf.PerformClick(),
                                                                          Sub(l)
                                                                              ' Row 0 is taken without looking at the name, so the
                                                                              ' list must hold at least one entry. The tests that
                                                                              ' call this insert exactly one partner beforehand,
                                                                              ' and later assert that partner's name on the
                                                                              ' contract.
                                                                              l.LiV_Liste.Items(0).Selected = True
                                                                              l.but_OK.PerformClick()
                                                                          End Sub)
    End Function

    <Fact>
    Public Sub Gehalt_wird_gespeichert_und_wieder_gelesen()
        ' Each test opens the main window first and closes it with Hauptfenster.Schliessen as its
        ' last step.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Partner_anlegen("Arbeitgeber GmbH")
        ' Neuanlage goes through the choice dialog with the sender Einnahme, the category "Lohn,
        ' Gehalt" and an empty kind. The lambda then fills the Form_Gehalt that opens.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Gehalt)(M_Prog.eAbsender.Einnahme, "Lohn, Gehalt", "",
                                                        Sub(d)
                                                            Assert.Equal("", Partner_waehlen(d.but_WahlNeu))
                                                            ' SelectedIndex 1 picks the second entry of
                                                            ' comiVKat, so the list must hold at least two.
                                                            d.comiVKat.SelectedIndex = 1
                                                            d.txtsVBezeichnung.Text = "Arbeitsvertrag Test"
                                                            ' The date is typed in the day.month.year form and
                                                            ' is read back unchanged at the end of the test.
                                                            d.txtdVertragsbeginn.Text = "01.04.2020"
                                                            ' "3000" is typed without separators. After saving,
                                                            ' the dialog shows it as "3.000,00".
                                                            d.txtwBrutto.Text = "3000"
                                                            d.but_OK.PerformClick()
                                                        End Sub))
        Assert.Equal("", Meldungen.Abholen())

        ' The contract is found by its name together with byt_Dialog = 22. The contracts made by
        ' the other dialogs in this class are checked with 21 and 1.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Arbeitsvertrag Test' AND byt_Dialog = 22")
        ' IsType fails here if the query yields no Guid. The next assertion expects the yearly
        ' amount of the linked income to be 3000 × 12 = 36000.
        Assert.IsType(Of Guid)(ID)
        ' the monthly gross salary as an income of the category "Lohn, Gehalt"
        Assert.Equal(36000D, CDec(Test_004_Formulare.Sql("SELECT wae_jahrBetrag FROM EinAus WHERE JN__EINAUS = True AND byt_bKat = 1 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        Dim Brutto As String = "", Arbeitgeber As String = "", Beginn As String = ""
        ' Dialogaufruf with eAenderArt.Aendern reopens the stored contract by its ID. The lambda
        ' only copies the field texts into locals and leaves with Abbrechen. The comparisons
        ' happen after Bedienen returns, once the dialog is closed.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                     Sub(d)
                                                                         Brutto = d.txtwBrutto.Text
                                                                         Arbeitgeber = d.lbl_Vertragspartner.Text
                                                                         Beginn = d.txtdVertragsbeginn.Text
                                                                         d.but_Abbrechen.PerformClick()
                                                                     End Sub))
        ' This is the "3000" typed above, now formatted with a thousands dot and two decimals.
        Assert.Equal("3.000,00", Brutto)
        Assert.Equal("Arbeitgeber GmbH", Arbeitgeber)
        Assert.Equal("01.04.2020", Beginn)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Sonstige_Ausgabe_einer_Kategorie_mit_Versicherungsarten_oeffnet_den_Vertrag_mit_Ausgabe()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Partner_anlegen("Telefonanbieter")
        ' This expense is entered under the category "Kommunikation" with the kind "sonstige
        ' Ausgabe", through Form_VEA.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_VEA)(M_Prog.eAbsender.Ausgabe, "Kommunikation", "sonstige Ausgabe",
                                                     Sub(d)
                                                         d.txtsEABezeichnung.Text = "Telefon"
                                                         d.txtwBetrag.Text = "30,00"
                                                         ' comiIntervallAllMon and comiZahlungsart are set by
                                                         ' their visible text, which must match an item for
                                                         ' the choice to take.
                                                         d.comiIntervallAllMon.Text = "vierteljährlich"
                                                         d.comiZahlungsart.Text = "Barzahlung"
                                                         ' The contract fields are filled only after the form
                                                         ' switches to its second tab.
                                                         d.TabControl1.SelectedIndex = 1
                                                         Assert.Equal("", Partner_waehlen(d.but_WahlNeu))
                                                         d.comiVKat.SelectedIndex = 1
                                                         d.txtsVBezeichnung.Text = "Telefonvertrag"
                                                         d.but_OK.PerformClick()
                                                     End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' Saving the expense must also have written exactly one contract row with this name and
        ' byt_Dialog = 1.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Telefonvertrag' AND byt_Dialog = 1")))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Gesetzliche_Rente_mit_Beitrag_und_Rente_wird_gespeichert_gelesen_geaendert_und_geloescht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The statutory pension is reached under the sender Einnahme, the category "sonstige
        ' Einkommen" and the kind "gesetzliche Rente".
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_GRV)(M_Prog.eAbsender.Einnahme, "sonstige Einkommen", "gesetzliche Rente",
                                                     Sub(d)
                                                         ' The insurance number is the key that finds this
                                                         ' contract again later in the test.
                                                         d.txt_Vertragsnummer.Text = "12 345678 A 123"
                                                         d.txtwRI_RenteMitWE.Text = "1.500,00"
                                                         ' but_Neu opens a nested Form_Beitraege for the
                                                         ' contribution. That dialog closes with but_ok
                                                         ' before the pension dialog saves.
                                                         Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                                                                         Sub(b)
                                                                                                                             b.txt_AufwandBezeichnung.Text = "Rentenbeitrag"
                                                                                                                             b.comiAufwandKategorie.Text = "Vorsorge, Sicherheit"
                                                                                                                             b.txtwBetrag.Text = "400,00"
                                                                                                                             b.txtdAb.Text = "01.01.2020"
                                                                                                                             b.but_ok.PerformClick()
                                                                                                                         End Sub))
                                                         ' but_E_Neu3 opens the same Form_Beitraege, this
                                                         ' time for the pension that is paid out. It gets its
                                                         ' own category and start date.
                                                         Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_E_Neu3.PerformClick(),
                                                                                                                         Sub(b)
                                                                                                                             b.txt_AufwandBezeichnung.Text = "Altersrente"
                                                                                                                             b.comiAufwandKategorie.Text = "Versicherung, Rente"
                                                                                                                             b.txtwBetrag.Text = "1.200,00"
                                                                                                                             b.txtdAb.Text = "01.01.2040"
                                                                                                                             b.but_ok.PerformClick()
                                                                                                                         End Sub))
                                                         d.but_OK.PerformClick()
                                                     End Sub))
        Assert.Equal("", Meldungen.Abholen())

        ' The contract is looked up by the insurance number from the form, together with
        ' byt_Dialog = 21.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = '12 345678 A 123' AND byt_Dialog = 21")
        Assert.IsType(Of Guid)(ID)
        ' Two EinAus rows point at the contract: one from the contribution and one from the
        ' pension.
        Assert.Equal(2, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        Dim Beitraege As Integer, Renten As Integer, Rente As String = ""
        ' Reopening the contract in change mode shows whether both rows and the pension amount
        ' were read back. The counts come from DGV (contributions) and DGV_E (pensions).
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_GRV)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                  Sub(d)
                                                                      Beitraege = d.DGV.Rows.Count
                                                                      Renten = d.DGV_E.Rows.Count
                                                                      Rente = d.txtwRI_RenteMitWE.Text
                                                                      d.but_Abbrechen.PerformClick()
                                                                  End Sub))
        Assert.Equal(1, Beitraege)
        Assert.Equal(1, Renten)
        Assert.Equal("1.500,00", Rente)

        ' the insurance number changed through the contracts list and read again
        Hauptfenster.Aufrufen(f, "VertraegeToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' The contracts list is not a separate window. It is hosted in the main window's PanelF,
        ' and Single fails unless exactly one such list is there.
        Dim v As Form_Vertraege = f.PanelF.Controls.OfType(Of Form_Vertraege).Single
        ' The row is matched by its Tag. ID is the boxed Guid from the query, so Equals compares
        ' values. Waehlen runs again before every button press, so each action starts from a
        ' freshly selected row whatever the previous dialog left.
        Dim Waehlen = Sub() v.LiV_Vertraege.Items.Cast(Of ListViewItem).Single(Function(i) ID.Equals(i.Tag)).Selected = True
        Waehlen()
        ' The dialog's result is joined with Meldungen.Abholen(), so one assertion demands both a
        ' clean dialog run and no message.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_GRV)(Sub() v.but_Aendern.PerformClick(),
            Sub(d)
                d.txt_Vertragsnummer.Text = "12 345678 B 456"
                d.but_OK.PerformClick()
            End Sub) & Meldungen.Abholen())
        ' The database must hold the new number right after OK.
        Assert.Equal("12 345678 B 456", CStr(Test_004_Formulare.Sql("SELECT txt_Vertragsnummer FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}")))
        Dim Nummer As String = ""
        Waehlen()
        ' Opening the contract again reads the number back through the dialog, not only through
        ' SQL.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_GRV)(Sub() v.but_Aendern.PerformClick(),
            Sub(d)
                Nummer = d.txt_Vertragsnummer.Text
                d.but_Abbrechen.PerformClick()
            End Sub))
        Assert.Equal("12 345678 B 456", Nummer)

        ' and deleted there with its contributions, pension, reminders and insurance row
        Waehlen()
        ' but_Loeschen opens the same Form_GRV, and its OK confirms the deletion.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_GRV)(Sub() v.but_Loeschen.PerformClick(), Sub(d) d.but_OK.PerformClick()) & Meldungen.Abholen())
        ' Each string completes the query. For example, "Vertrag WHERE ID" gives SELECT COUNT(*)
        ' FROM Vertrag WHERE ID = {Guid {…}}. Joining the four counts means a leftover row shows
        ' up at its position, e.g. "0|1|0|0" for a remaining EinAus row.
        Assert.Equal("0|0|0|0", String.Join("|", {"Vertrag WHERE ID", "EinAus WHERE ID__VERTRAG", "Termine WHERE ID__idVertrag", "Versicherung WHERE ID__idVertrag"}.
                                                 Select(Function(t) CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM " & t & " = {Guid {" & ID.ToString & "}}")).ToString)))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Vertragspartner_zeigen_Neu_und_Loeschen_ohne_Kundenfilter()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Hauptfenster.Aufrufen(f, "VertragspartnerToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' The partner list is hosted in PanelF as well. The three checks that follow show it opens
        ' unfiltered, with New and Delete offered.
        Dim vp As Form_Vertragspartner = f.PanelF.Controls.OfType(Of Form_Vertragspartner).Single
        Assert.False(vp.Chk_nurKunde.Checked)
        Assert.True(vp.but_Neu.Visible)
        Assert.True(vp.but_Loeschen.Visible)

        ' a new partner taken over from the bank list (vbdaten's KI table; the template holds no banks)
        Test_004_Formulare.Vbdaten("INSERT INTO KI (Bankleitzahl, Bezeichnung, PLZ, Ort, Kurzbezeichnung) VALUES (?, ?, ?, ?, ?)", 10020030, "Testbank Berlin", "10117", "Berlin", "TBB")
        ' New opens the partner dialog, and But_Banken inside it opens the bank list. Choosing a
        ' bank there fills the partner before OK saves it.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Dialog)(Sub() vp.but_Neu.PerformClick(),
            Sub(d)
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Bankenliste)(
                    Sub()
                        Try
                            d.But_Banken.PerformClick()
                        Finally
                            ' a fault in the list (it escapes its ShowDialog under Mono) leaves its window open
                            Application.OpenForms.OfType(Of Form_Bankenliste).ToList.ForEach(Sub(l) l.Close())
                        End Try
                    End Sub,
                    Sub(b)
                        ' Row 0 is the single bank inserted above.
                        b.DGV.Rows(0).Selected = True
                        b.But_OK.PerformClick()
                    End Sub))
                d.but_OK.PerformClick()
            End Sub))
        ' The saved partner carries the bank's code as lon_BLZ, its Bezeichnung as txt_Firma1 and
        ' its Ort as txt_Ort, and jn__jnKI is set to True.
        Assert.Equal(10020030, CInt(Test_004_Formulare.Sql("SELECT lon_BLZ FROM Vertragspartner WHERE txt_Firma1 = 'Testbank Berlin' AND txt_Ort = 'Berlin' AND jn__jnKI = True")))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Alle_Vertraege_zeigen_den_Vertrag_und_oeffnen_ihn()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Partner_anlegen("Arbeitgeber GmbH")
        ' a salary contract, entered as a regular income
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Gehalt)(M_Prog.eAbsender.Einnahme, "Lohn, Gehalt", "",
                                                        Sub(d)
                                                            Assert.Equal("", Partner_waehlen(d.but_WahlNeu))
                                                            d.comiVKat.SelectedIndex = 1
                                                            d.txtsVBezeichnung.Text = "Arbeitsvertrag Liste"
                                                            d.txtwBrutto.Text = "2000"
                                                            d.but_OK.PerformClick()
                                                        End Sub))
        ' The list is opened after the salary contract is saved, so the new contract is already in
        ' it when the list loads.
        Hauptfenster.Aufrufen(f, "VertraegeToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' This single Abholen covers messages from both the save and the opening of the list.
        Assert.Equal("", Meldungen.Abholen())
        Dim v As Form_Vertraege = f.PanelF.Controls.OfType(Of Form_Vertraege).Single
        ' The first column holds the contract name; Single requires exactly one row with this
        ' name.
        Dim Eintrag As ListViewItem = v.LiV_Vertraege.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Arbeitsvertrag Liste")
        ' The second column shows the partner's name.
        Assert.Equal("Arbeitgeber GmbH", Eintrag.SubItems(1).Text)

        ' but_Aendern acts on the selected row, so the row must be selected first.
        Eintrag.Selected = True
        Dim Brutto As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() v.but_Aendern.PerformClick(),
                                                                     Sub(d)
                                                                         Brutto = d.txtwBrutto.Text
                                                                         d.but_Abbrechen.PerformClick()
                                                                     End Sub))
        ' "2000" comes back formatted as "2.000,00", as in the first salary test.
        Assert.Equal("2.000,00", Brutto)
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Answers the next open-file dialog with Datei, as a user types its name and presses Open.</summary>
    Friend Shared Function Datei_oeffnen(ByVal Datei As String) As System.Windows.Forms.Timer
        ' A Windows Forms timer ticks on the UI thread through the message loop. It therefore
        ' keeps firing while a modal dialog pumps messages, checking every 200 ms.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 ' Visible forms are copied into an array first, because clicking
                                 ' Open can close a form while the loop is still running.
                                 For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToArray
                                     ' Alle starts with the form and grows while i walks through
                                     ' it. Each control's children are appended in turn, until
                                     ' every nested control has been visited.
                                     Dim Alle As New List(Of Control), i As Integer = 0
                                     Alle.Add(d)
                                     Do While i < Alle.Count
                                         Alle.AddRange(Alle(i).Controls.Cast(Of Control))
                                         i += 1
                                     Loop
                                     ' The ampersand of a keyboard shortcut is stripped, so
                                     ' "&Open" matches too. Forms without such a button are
                                     ' skipped.
                                     Dim Oeffnen As Button = Alle.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                                     If Oeffnen Is Nothing Then Continue For
                                     ' The timer stops before the click, so a later tick cannot
                                     ' answer the next dialog as well.
                                     Uhr.Stop()
                                     ' The first editable combo box (style DropDown) takes the
                                     ' path; First throws if the form has none.
                                     Alle.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Datei
                                     Oeffnen.PerformClick()
                                 Next
                             End Sub
        ' The timer runs before it is returned. The caller must obtain it before the click that
        ' opens the dialog, because PerformClick only returns once the dialog has closed, and must
        ' dispose of it afterwards.
        Uhr.Start()
        Return Uhr
    End Function

    <Fact>
    Public Sub Dokument_wird_dem_Vertrag_angehaengt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Partner_anlegen("Telefonanbieter")
        ' The "N" format gives 32 hex digits without hyphens, so each run writes a file with a new
        ' name to the temp folder.
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Vertrag_" & Guid.NewGuid.ToString("N") & ".txt")
        IO.File.WriteAllText(Datei, "Vertragstext")
        ' The -1 start value makes the final check fail if the handler never reaches the count.
        Dim Dokumente As Integer = -1
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_VEA)(M_Prog.eAbsender.Ausgabe, "Kommunikation", "sonstige Ausgabe",
                                                     Sub(d)
                                                         ' The Dokumente tab is selected and pending messages
                                                         ' are processed before Form_Dokumente is looked up
                                                         ' among the tab's controls.
                                                         d.TabControl1.Focus()
                                                         d.TabControl1.SelectedTab = d.TabPageDokumente
                                                         Application.DoEvents()
                                                         Dim l As Form_Dokumente = d.TabPageDokumente.Controls.OfType(Of Form_Dokumente).Single
                                                         Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.but_Neu_Dok.PerformClick(),
                                                                                                                        Sub(n)
                                                                                                                            ' The timer is started before but_DateiWaehlen,
                                                                                                                            ' since that click blocks until the file dialog is
                                                                                                                            ' answered.
                                                                                                                            Dim Uhr As System.Windows.Forms.Timer = Datei_oeffnen(Datei)
                                                                                                                            n.but_DateiWaehlen.PerformClick()
                                                                                                                            Uhr.Dispose()
                                                                                                                            n.but_OK.PerformClick()
                                                                                                                        End Sub))
                                                         ' The count is read while the dialog is still open.
                                                         ' The expense itself is then cancelled, yet the
                                                         ' final SQL check still expects one stored document.
                                                         Dokumente = l.DGV.Rows.Count
                                                         d.but_Abbrechen.PerformClick()
                                                     End Sub))
        Assert.Equal(1, Dokumente)
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Dokumente")))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Versicherung_zuordnen_zeigt_und_speichert_die_Zuordnung()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The -1 start values make the checks fail if the handler stops before assigning them.
        Dim Haupt As String = "", Zugeordnet As Integer = -1, Gespeichert As Integer = -1, VNr As Long = 0, Zusatz As Long = 0
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Zurodnungen)(Sub() Call New Form_Zurodnungen().Aufruf_Versicherungen(),
                                                                          Sub(z)
                                                                              ' Row 1 of the main grid is selected. Label5 must
                                                                              ' then show that contract's txt_VBezeichnung from
                                                                              ' VNR, as the check below asserts.
                                                                              z.DGV_Haupt.Rows(1).Selected = True
                                                                              Haupt = z.Label5.Text
                                                                              VNr = CLng(z.DGV_Haupt.Rows(1).Cells("lon_VNr").Value)
                                                                              ' ClearSelection comes first, so only row 2 of the
                                                                              ' available grid is assigned.
                                                                              z.DGV_verfgb.ClearSelection()
                                                                              z.DGV_verfgb.Rows(2).Selected = True
                                                                              Zusatz = CLng(z.DGV_verfgb.Rows(2).Cells("lon_VNr").Value)
                                                                              z.but_Zuordnen.PerformClick()
                                                                              Zugeordnet = z.DGV_Zuo.Rows.Count
                                                                              ' The query runs before the dialog closes, so it
                                                                              ' shows the assignment is stored by but_Zuordnen
                                                                              ' itself.
                                                                              Gespeichert = CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Zuordnungen WHERE byt_Art=2 AND lon_1=" & VNr & " AND lon_2=" & Zusatz))
                                                                              ' Removing the single assigned row must delete its
                                                                              ' stored row as well. After closing, the Zuordnungen
                                                                              ' table is expected to be empty.
                                                                              z.DGV_Zuo.Rows(0).Selected = True
                                                                              z.but_Entfernen.PerformClick()
                                                                              z.but_Schliessen.PerformClick()
                                                                          End Sub))
        Assert.Equal(CStr(Test_004_Formulare.Sql("SELECT txt_VBezeichnung FROM VNR WHERE lon_VNr=" & VNr)), Haupt)
        Assert.Equal(1, Zugeordnet)
        Assert.Equal(1, Gespeichert)
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Zuordnungen")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Delete answered with No leaves the dialog in change mode: OK then saves the edit and does not delete the partner.</summary>
    <Fact>
    Public Sub Vertragspartner_Loeschen_mit_Nein_dann_OK_speichert_die_Aenderung()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Partner_anlegen("Nein Partner")
        Hauptfenster.Aufrufen(f, "VertragspartnerToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim vp As Form_Vertragspartner = f.PanelF.Controls.OfType(Of Form_Vertragspartner).Single
        ' The partner's row is found by the txt_Firma1 cell, so the name must be unique in the
        ' grid.
        vp.DGV_VP.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("txt_Firma1").Value) = "Nein Partner").Selected = True
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertragspartner_Dialog)(Sub() vp.but_Aendern.PerformClick(),
            Sub(d)
                Meldungen.Knopf = 1     ' No to "Vertragspartner wirklich löschen?"
                Try
                    d.But_Loeschen.PerformClick()
                Finally
                    Meldungen.Knopf = -1
                End Try
                ' The dialog is still open after the refusal, so the edit is made on the same
                ' dialog.
                d.txt_Ort.Text = "Neustadt"
                d.but_OK.PerformClick()
            End Sub))
        ' The confirmation question must have been shown even though it was answered No.
        Assert.Contains("wirklich löschen", Meldungen.Abholen())
        ' Reading back the new Ort shows the partner row still exists and holds the change.
        Assert.Equal("Neustadt", CStr(Test_004_Formulare.Sql("SELECT txt_Ort FROM Vertragspartner WHERE ID = {Guid {" & ID.ToString & "}}")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The customer's refresh (Extras, "Daten aktualisieren (Kunde)") on two auto-renewing contracts whose stored
    ''' earliest notice date has passed: the running one gets the next (end less the notice period), the cancelled one keeps its own.
    ''' </summary>
    <Fact>
    Public Sub Daten_aktualisieren_setzt_die_naechste_Kuendigung_laufender_Vertraege()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' Ende lies a year ahead. Alt lies six months back, so both stored earliest notice dates
        ' have already passed.
        Dim Ende As Date = Today.AddYears(1), Alt As Date = Today.AddMonths(-6)
        ' The second element goes into dat_gekuendigtZum as raw SQL: Null marks the running
        ' contract KV 1, and a date literal equal to Ende marks the cancelled KV 2.
        For Each Vertrag As String() In {({"KV 1", "Null"}), ({"KV 2", Service.DatumInSQL(Ende)})}
            Dim ID As Guid = Guid.NewGuid
            ' Both rows share the notice period of 3 months, automatic renewal True and the same
            ' end date. Only dat_gekuendigtZum differs.
            Test_004_Formulare.Sql("INSERT INTO Vertrag (ID, ID__idKunde, txt_Vertragsbezeichnung, txt_Vertragsnummer, byt_Vertragseigner, dat_Vertragsende, dat_KuendFruehestens, byt_KuendigungsfristMon, txt_KueMoeglZum, dat_gekuendigtZum, jn__autoverlaengerung, jn__geloescht) " &
                                   "VALUES ({Guid {" & ID.ToString & "}}, {Guid {" & M_Prog.IDKunde.ToString & "}}, 'Kündigung', '" & Vertrag(0) & "', 1, " & Service.DatumInSQL(Ende) & ", " & Service.DatumInSQL(Alt) & ", 3, 'Ende Vertragslaufzeit', " & Vertrag(1) & ", True, False)")
            ' Each contract also gets an open Termine row dated on its end.
            Test_004_Formulare.Sql("INSERT INTO Termine (ID, ID__idVertrag, ID__idKunde, byt_lfdNr, byt_PersNr, dat_Datum, jn__erledigt, jn__intern) " &
                                   "VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, {Guid {" & ID.ToString & "}}, {Guid {" & M_Prog.IDKunde.ToString & "}}, 3, 1, " & Service.DatumInSQL(Ende) & ", False, False)")
        Next
        ' The refresh is triggered through the menu handler itself. Afterwards no message may have
        ' been collected.
        Hauptfenster.Aufrufen(f, "DatenAktualisierenKundeToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", Meldungen.Abholen())
        ' The helper reads a contract's earliest notice date, found by its number.
        Dim Kuendigung = Function(Nummer As String) CDate(Test_004_Formulare.Sql("SELECT dat_KuendFruehestens FROM Vertrag WHERE txt_Vertragsnummer = '" & Nummer & "'"))
        ' For KV 1 the expected date is Ende minus 3 months, that is today plus 12 months minus 3
        ' months, i.e. today plus 9 months.
        Assert.Equal(Ende.AddMonths(-3), Kuendigung("KV 1"))
        ' KV 2 keeps the Alt date it was inserted with.
        Assert.Equal(Alt, Kuendigung("KV 2"))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>A new contract from the contract list: the chosen category's own remark shows in the choice dialog, whose list spans four kinds.</summary>
    <Fact>
    Public Sub Neuer_Vertrag_zeigt_die_Bemerkung_der_gewaehlten_Kategorie()
        ' Starten is used here instead of Hauptfenster.Oeffnen, and no main window is closed at
        ' the end.
        Test_004_Formulare.Starten()
        Dim Bemerkung As String = ""
        ' Dialogaufruf_NEUANLAGE with the sender Vertrag and an empty string opens the choice
        ' dialog directly.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(Sub() M_Prog.Dialogaufruf_NEUANLAGE(M_Prog.eAbsender.Vertrag, ""),
                                                                   Sub(w)
                                                                       ' SelectedItem is set by its string, so an item
                                                                       ' equal to "Versicherungen" must be in the list.
                                                                       w.LiB_Kategorie.SelectedItem = "Versicherungen"
                                                                       Bemerkung = w.lbl_Bemerkung.Text
                                                                       w.but_Abbrechen.PerformClick()
                                                                   End Sub))
        ' Only the start of the remark is compared.
        Assert.StartsWith("EMPFEHLUNG: Erfassen Sie Versicherungen", Bemerkung)
    End Sub

End Class
