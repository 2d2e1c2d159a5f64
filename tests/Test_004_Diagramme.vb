Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' 004's asset charts from the main window behind the licence check: the risk classes' list opens its
''' asset; the asset history (Vermögensentwicklung) chart view's "Datenbasis / manuell speichern" saves
''' today's values and lists the saved day. Needs DISPLAY.
''' </summary>
Public Class Test_004_Diagramme

    ''' <summary>
    ''' xUnit builds a new instance of the class for each fact, so Meldungen.Beobachten starts
    ''' collecting messages afresh before every test; each test then reads them with
    ''' Meldungen.Abholen.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Staende_werden_in_die_Historie_gespeichert_und_gezeigt()
        ' Every test opens its own main window here and closes it with Hauptfenster.Schliessen as
        ' its last step.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' Creates the cash asset through the Form_Bargeld dialog, with Tresor filling it in. An
        ' empty result means no message came up. The sums of 500 checked below assume this asset
        ' is the only one saved.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' Invokes the menu handler by name with a Nothing sender and empty event args, as a click
        ' would. The chart view then lands in the main window's PanelF.
        Hauptfenster.Aufrufen(f, "VermögensentwicklungToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' Messages from opening the chart are drained and not checked, so the later Abholen holds
        ' only those of the save step.
        Meldungen.Abholen()
        ' Single fails the test if the panel holds no chart view or more than one.
        Dim c As Form_VermEntw_Chart = f.PanelF.Controls.OfType(Of Form_VermEntw_Chart).Single
        ' These locals are filled inside the dialog lambda and read only after Bedienen returns,
        ' because the dialog is closed inside it.
        Dim Tage As Integer, Zeilen As Integer, Spalten As String = ""
        ' Bedienen runs the first action to open Form_Vermoegensentwicklung and the second on the
        ' opened dialog; an empty string is expected as its result.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vermoegensentwicklung)(Sub() c.but_HVE.PerformClick(),
                                                                                    Sub(d)
                                                                                        ' "Stände in Historie speichern?" is answered with its default, Ja
                                                                                        d.but_VermEntwSpeichern.PerformClick()
                                                                                        ' Counts the saved days right after the one save, so
                                                                                        ' exactly one is expected.
                                                                                        Tage = d.ListBox1.Items.Count
                                                                                        ' Selecting the first day loads that day's rows into
                                                                                        ' the grid read next.
                                                                                        d.ListBox1.SelectedIndex = 0
                                                                                        ' The grid's placeholder row for new entries is left
                                                                                        ' out, so only saved rows count.
                                                                                        Zeilen = d.DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                                                                        ' The visible headers are sorted before joining, so
                                                                                        ' the check does not depend on column order.
                                                                                        Spalten = String.Join("|", d.DGV.Columns.Cast(Of DataGridViewColumn).Where(Function(s) s.Visible).Select(Function(s) s.HeaderText).OrderBy(Function(s) s))
                                                                                        ' Closing the dialog lets Bedienen return.
                                                                                        d.Close()
                                                                                    End Sub))
        ' The save question must have appeared; the default Ja answer is what triggered the save.
        Assert.Contains("Stände in Historie speichern?", Meldungen.Abholen())
        ' The sum runs over the whole table, so 500 means the single asset was written exactly
        ' once.
        Assert.Equal(500D, CDec(Test_004_Formulare.Sql("SELECT SUM(wae_Wert) FROM VermEntwicklung")))
        ' One day, one row, and four visible columns in alphabetical order, matching the sorted
        ' join above.
        Assert.Equal(1, Tage)
        Assert.Equal(1, Zeilen)
        Assert.Equal("Beschreibung|gesp. am|Inhaber|Wert/Stand", Spalten)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Risikoklassen_zeigen_den_Vermoegenswert_und_oeffnen_ihn()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' Opens the risk class chart through its menu handler; unlike the history chart, it must
        ' raise no message.
        Hauptfenster.Aufrufen(f, "SicherheitToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", Meldungen.Abholen())
        Dim c As Form_SLK_Chart2 = f.PanelF.Controls.OfType(Of Form_SLK_Chart2).Single
        ' Only the entry whose Tag holds a Guid stands for the asset; items with no Tag or another
        ' Tag type are skipped, and Single requires exactly one asset entry.
        Dim Eintrag As ListViewItem = c.LiV.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag IsNot Nothing AndAlso TypeOf i.Tag Is Guid)
        ' The second column holds the amount in German number format.
        Assert.Equal("500,00", Eintrag.SubItems(1).Text)
        ' The entry is selected so that Aufrufen has an item to open.
        Eintrag.Selected = True
        Dim Betrag As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Bargeld)(Sub() c.AufrufenToolStripMenuItem.PerformClick(),
                                                                      Sub(d)
                                                                          ' Reads the amount as the opened dialog shows it;
                                                                          ' cancelling then closes it without saving.
                                                                          Betrag = d.txtwWertAktuell.Text
                                                                          d.but_abbrechen.PerformClick()
                                                                      End Sub))
        ' The dialog shows the same formatted amount as the list.
        Assert.Equal("500,00", Betrag)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Zukunftsansicht_listet_den_Vermoegenswert_unter_seiner_Kategorie()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' This overload of Aufrufen takes only the handler name.
        Hauptfenster.Aufrufen(f, "Form_EA_Entwicklung_Aufruf")
        Assert.Equal("", Meldungen.Abholen())
        ' Single requires exactly one top-level node, the asset's category.
        Dim Kategorie As TreeNode = f.PanelF.Controls.OfType(Of Form_Zukunft).Single.TreeView1.Nodes.Cast(Of TreeNode).Single
        Assert.Equal("Bargeld", Kategorie.Text)
        ' The category's single child names the asset and its amount in the form "500,-".
        Assert.Contains("Tresor, 500,-", Kategorie.Nodes.Cast(Of TreeNode).Single.Text)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Gesamtdokument_fuegt_die_gewaehlten_Teile_zusammen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' A contract partner is inserted directly, with its Guid in the {Guid {...}} literal form
        ' the SQL uses, so the partner part of the report has data.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 'Testbank', False)")
        Hauptfenster.Aufrufen(f, "Form_ReportAuswahl_Aufruf")
        Dim g As Form_Gesamtdokument = f.PanelF.Controls.OfType(Of Form_Gesamtdokument).Single
        ' Find with True searches all tree levels; Single fails if a key is missing or appears
        ' twice.
        For Each Teil As String In {"tt", "v_vertragspartner"}
            g.TreeView1.Nodes.Find(Teil, True).Single.Checked = True
        Next
        ' Choosing this window keeps the output embedded in the main window, where it is looked up
        ' below.
        g.rad_ThisWindow.Checked = True
        g.but_OK.PerformClick()
        Assert.Equal("", Meldungen.Abholen())
        ' one document of both parts, embedded in the main window
        Dim Vorschau As Form_Druckvorschau = f.PanelF.Controls.OfType(Of Form_Report_Einbettung).Single.Panel1.Controls.OfType(Of Form_Druckvorschau).Single
        ' The check is "at least two" rather than an exact count, because each part can run over
        ' more than one page.
        Assert.True(Vorschau.PrintControl1.PrintingSystem.Pages.Count >= 2)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Assetklassen_nennen_den_Vermoegenswert_ohne_Zuordnung()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' Opens the asset class view through its menu handler.
        Hauptfenster.Aufrufen(f, "AssetklassengliederungToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", Meldungen.Abholen())
        ' The view's own list must not be empty.
        Assert.True(f.PanelF.Controls.OfType(Of Form_Assets).Single.LiV.Items.Count > 0)
        ' cash has no asset class in the template: the view's grid lists it among the assets not classified
        Dim Liste As Form_ListeAnzeigen = Application.OpenForms.OfType(Of Form_ListeAnzeigen).Single
        ' Compares the grid's formatted values, not raw numbers: exactly one row, showing 500,00.
        Assert.Equal({"500,00"}, Liste.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("wae_Wertaktuell").FormattedValue)))
        ' The list is a separate open form, not part of PanelF, so it is closed here to keep it
        ' out of Application.OpenForms for later tests.
        Liste.Close()
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Verbindlichkeit_der_Historie_bleibt_nach_Aenderung_Verbindlichkeit()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' a saved liability held by both persons: the grid shows it as -1.000,00
        Test_004_Formulare.Sql("INSERT INTO VermEntwicklung (ID, ID__idKunde, dat_Datum, txt_Beschreibung, wae_Wert, wae_Wert1, wae_Wert2, jn__VermFord, byt_bPers, byt_bKategorie, txt_Kategorie, lon_Art) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, {Guid {" & M_Prog.IDKunde.ToString & "}}, " & Service.DatumInSQL(Today) & ", 'Darlehen', 1000, 600, 400, False, 3, 1, 'Darlehen', 0)")
        ' Opens the history chart over the row inserted above.
        Hauptfenster.Aufrufen(f, "VermögensentwicklungToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' Messages from opening are drained unchecked; only the edit step must stay silent.
        Meldungen.Abholen()
        Dim c As Form_VermEntw_Chart = f.PanelF.Controls.OfType(Of Form_VermEntw_Chart).Single
        Dim Angezeigt As String = ""
        ' The edit runs inside the history dialog opened from the chart's but_HVE button.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vermoegensentwicklung)(Sub() c.but_HVE.PerformClick(),
                                                                                    Sub(d)
                                                                                        ' Selects the inserted day so the grid shows its one
                                                                                        ' row.
                                                                                        d.ListBox1.SelectedIndex = 0
                                                                                        ' The row is selected so that but_Aendern edits it.
                                                                                        d.DGV.Rows(0).Selected = True
                                                                                        d.but_Aendern.PerformClick()
                                                                                        ' Captures the amount as shown before any change.
                                                                                        Angezeigt = d.txtwWert.Text
                                                                                        ' The new amount is entered with a minus sign, as
                                                                                        ' the liability appears in the grid.
                                                                                        d.txtwWert.Text = "-1.200,00"
                                                                                        d.but_ok.PerformClick()
                                                                                        d.Close()
                                                                                    End Sub))
        ' Saving the edit must raise no message.
        Assert.Equal("", Meldungen.Abholen())
        ' The next check expects the minus sign to return into the flag: -1.200,00 is stored as
        ' 1200 with jn__VermFord still False. The old shares, 600 and 400 of 1000 (60 % and 40 %),
        ' applied to 1200 give 720 and 480.
        Assert.Equal("-1.000,00", Angezeigt)
        ' still a liability, its new amount split 720 / 480 as before
        Assert.Equal("1200|False|720|480", String.Join("|", CDec(Test_004_Formulare.Sql("SELECT wae_Wert FROM VermEntwicklung")), CBool(Test_004_Formulare.Sql("SELECT jn__VermFord FROM VermEntwicklung")),
                                                       CDec(Test_004_Formulare.Sql("SELECT wae_Wert1 FROM VermEntwicklung")), CDec(Test_004_Formulare.Sql("SELECT wae_Wert2 FROM VermEntwicklung"))))
        ' Closes the main window as every test does.
        Hauptfenster.Schliessen(f)
    End Sub

End Class
