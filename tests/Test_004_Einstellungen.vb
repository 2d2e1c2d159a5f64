Imports System.Reflection
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's program settings (with the database folder, the SQL console and the automatic backup),
''' worked from the main window behind the licence check:
''' Einstellungen > Programmeinstellungen opens Form_Einstellungen inside the main window. Needs DISPLAY.
''' </summary>
Public Class Test_004_Einstellungen
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test and disposes it afterwards, so
    ''' Test_004_Kunden.Unregistriert runs after each test here, whether the test passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Test_004_Kunden.Unregistriert()
    End Sub

    ''' <summary>
    ''' Friend and Shared so that other test classes, such as the fund savings tests, open the
    ''' settings the same way from their own main window.
    ''' </summary>
    Friend Shared Function Einstellungen_oeffnen(ByVal f As Form_Main) As Form_Einstellungen
        f.TSMI_Einstellungen.PerformClick()
        ' Lets the window process the messages the menu click queued, so the settings form is
        ' placed in PanelF before it is looked up.
        Application.DoEvents()
        ' Single throws unless PanelF holds exactly one Form_Einstellungen, so a second copy
        ' opened by the click fails the test as well.
        Return f.PanelF.Controls.OfType(Of Form_Einstellungen).Single
    End Function

    <Fact>
    Public Sub Startassistent_wieder_zeigen_und_Internetpruefung_abschalten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        ' Row 28 is forced to 1 first, so the button's effect of setting it to 0 shows whatever
        ' the database held before.
        Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl = 1 WHERE int_lfdNr = 28")
        e.but_Startassistent.PerformClick()
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 28")))
        ' the tour shows at the next start; "nicht mehr anzeigen" on its last page and "Fertig" end that
        Hauptfenster.Aufrufen(f, "Start_Assistenten_anzeigen")
        Dim a As Form_StartAssistent1 = Application.OpenForms.OfType(Of Form_StartAssistent1).Single
        ' Jumps to the last wizard page by index, Pages.Count - 1, because the "nicht mehr
        ' anzeigen" box and the Fertig button are used from there.
        a.WizardControl1.SelectedPage = a.WizardControl1.Pages(a.WizardControl1.Pages.Count - 1)
        a.chk_NichtMehrAnzeigen.Checked = True
        ' The button is searched by its caption, including the ampersand of the mnemonic, among
        ' the buttons of the wizard's direct child controls; Single fails if there is none or more
        ' than one.
        a.WizardControl1.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Button)).Single(Function(b) b.Text = "&Fertig").PerformClick()
        Assert.False(a.Visible)
        ' Finishing with the box checked writes 1 back to row 28, undoing the 0 the settings
        ' button set.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 28")))
        ' The tab is selected first, so the check box is on the page that is shown, as when a user
        ' clicks it.
        e.TabControl1.SelectedTab = e.TP_AllgEinstellungen
        e.chk_Internetverbindung_nicht_pruefen.Checked = True
        ' Checking the box alone, without any save button, stores 1 in row 30 and sets the flag in
        ' M_Prog.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 30")))
        Assert.True(M_Prog.Internetverbindung_nicht_pruefen)
        ' M_Prog keeps the flag for the whole process, so it is cleared again before later tests
        ' run in the same runner.
        e.chk_Internetverbindung_nicht_pruefen.Checked = False
        ' Nothing may have been collected in Meldungen over the whole sequence of clicks.
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Falscher_Stop_Wert_fuehrt_auf_den_Tab_Daten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TabPageDaten
        ' A negative price in German format, with the comma as the decimal separator.
        e.txtwStopPKurs.Text = "-5,00"
        e.but_WPStops.PerformClick()
        ' After refusing the value, the form still shows the Daten tab.
        Assert.Same(e.TabPageDaten, e.TabControl1.SelectedTab)
        ' The StopPKurs row's lon_Zahl must still be DBNull, so the refused value was not written.
        Assert.IsType(Of DBNull)(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE txt_text = 'StopPKurs'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Neuer_Termin_Anlass_kommt_in_die_Liste()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TabPageDaten
        ' Counted beforehand, so the check below sees only the rows this dialog added, whatever
        ' the list held at the start.
        Dim Vorher As Integer = CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis'"))
        ' Bedienen opens Form_Listen through the button and works it in the handler; its returned
        ' text must be empty.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Listen)(Sub() e.but_AnlassEinstellungen.PerformClick(),
                                                                     Sub(d)
                                                                         d.but_Neu.PerformClick()
                                                                         d.but_speichernNeuanlage.PerformClick()     ' empty: the new row stays pending
                                                                         d.TextBox1.Text = "Jahresgespräch"     ' typed into the new row, not over the current one
                                                                         ' Focus moves off TextBox1 first, as a real click
                                                                         ' would, so the text box's leave and validation
                                                                         ' handlers run before the save; PerformClick alone
                                                                         ' does not move the focus.
                                                                         d.but_speichernNeuanlage.Focus()
                                                                         d.but_speichernNeuanlage.PerformClick()
                                                                         ' A second new row, saved the same way, so two
                                                                         ' entries are added in one session of the dialog.
                                                                         d.but_Neu.PerformClick()
                                                                         d.TextBox1.Text = "Jubiläum"
                                                                         d.but_speichernNeuanlage.Focus()
                                                                         d.but_speichernNeuanlage.PerformClick()
                                                                         d.but_OK.PerformClick()
                                                                     End Sub))
        ' Exactly two rows more, so the empty save added none.
        Assert.Equal(Vorher + 2, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis'")))
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis' AND txt_Text = 'Jahresgespräch'")))
        ' Geburtstag, present before the dialog, is still there exactly once, so neither typed
        ' text replaced it.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis' AND txt_Text = 'Geburtstag'")))
        ' the main window is usable again after the dialog ended with Hide
        Test_004_Gemeinsam.Warten()
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub Firmendaten_fuer_den_Report_werden_gespeichert()
        Dim f As Form_Main = Test_004_Kunden.Professional_oeffnen(5)     ' the administrator sees the page
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TP_ProfFirma
        ' The company page holds an embedded Form_EinstellungenProf, and its fields are reached
        ' through it; Single requires exactly one.
        Dim Firma As Form_EinstellungenProf = e.TP_ProfFirma.Controls.OfType(Of Form_EinstellungenProf).Single
        Firma.txt_Firma.Text = "Muster Finanzberatung GmbH"
        Firma.txt_PLZOrt.Text = "12345 Musterstadt"
        ' OK on the embedded form stores both fields, which are read back below from rows 51 and
        ' 55 of Daten.
        Firma.but_OK.PerformClick()
        Assert.Equal("Muster Finanzberatung GmbH", Test_004_Formulare.Sql("SELECT txt_Text FROM Daten WHERE int_lfdNr = 51"))
        Assert.Equal("12345 Musterstadt", Test_004_Formulare.Sql("SELECT txt_Text FROM Daten WHERE int_lfdNr = 55"))
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    ''' <summary>Chooses Ordner one after the other in the folder dialogs shown while the returned timer runs, each with OK.</summary>
    Private Shared Function Ordner_waehlen(ParamArray Ordner As String()) As Timer
        ' Paths are handed out first in, first out, one for each accepted dialog, so the order of
        ' the arguments is the order of the dialogs.
        Dim Rest As New Queue(Of String)(Ordner)
        ' Uses reflection to reach the non-public nested DialogForm type of CommonDialog and its
        ' private field owner, which holds the dialog component a shown form belongs to; if either
        ' is absent, this line throws.
        Dim Eigner As FieldInfo = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic).GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' A Windows Forms timer ticks on the UI thread, inside a modal dialog's message loop as
        ' well, which lets it act while ShowDialog blocks the test.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' ToList takes a snapshot, because accepting a dialog closes its
                               ' form and changes Application.OpenForms during the loop.
                               For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) Eigner.DeclaringType.IsInstanceOfType(x)).ToList
                                   Dim Dialog As FolderBrowserDialog = TryCast(Eigner.GetValue(d), FolderBrowserDialog)
                                   ' Hidden forms, forms of other dialog kinds and any dialog
                                   ' shown after the queue is empty are left alone, so such a
                                   ' dialog stays open.
                                   If Not d.Visible OrElse Dialog Is Nothing OrElse Rest.Count = 0 Then Continue For
                                   Dialog.SelectedPath = Rest.Dequeue
                                   ' The path is set on the component and then the form's
                                   ' AcceptButton is clicked, the same as choosing the folder and
                                   ' pressing OK.
                                   CType(d.AcceptButton, Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        ' The caller stops the returned timer once its dialogs are done; until then it keeps
        ' watching every dialog that shows.
        Return t
    End Function

    ''' <summary>
    ''' The database folder chosen in Einstellungen > Datenbank; the program's own folder is refused
    ''' and the folder dialog shows again, the next folder goes into vermoegensbilanz.ini (in a
    ''' temporary settings folder, XDG_CONFIG_HOME). The restart that follows cannot run in the test
    ''' runner (Mono's Application.Restart needs an entry assembly).
    ''' </summary>
    <Fact>
    Public Sub Datenbankordner_aendern_nicht_in_den_Programmordner()
        ' A unique folder for each run, the Guid in format N being 32 hex digits without hyphens,
        ' so runs never share settings or data folders.
        Dim Basis As String = IO.Path.Combine(IO.Path.GetTempPath, "Test_004_Einstellungen_" & Guid.NewGuid.ToString("N"))
        Dim Neu As String = IO.Path.Combine(Basis, "Daten")
        IO.Directory.CreateDirectory(Neu)
        ' The old value is kept for the Finally block; setting Nothing there removes the variable
        ' again if it was unset.
        Dim XDG As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TP_Datenbank
        ' Set after the main window has opened and restored in Finally, so the folder choice runs
        ' with Basis as XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Basis)
        Try
            ' The first path, the folder of the assembly holding Form_Main, is the program's own
            ' folder and must be refused; the second, Neu, is taken when the dialog shows again.
            Dim t As Timer = Ordner_waehlen(IO.Path.GetDirectoryName(GetType(Form_Main).Assembly.Location), Neu)
            ' The click ends in NotSupportedException from the restart step, which comes after the
            ' ini has been written.
            Assert.Throws(Of NotSupportedException)(Sub() e.But_PfadDatenbank.PerformClick())
            t.Stop()
            ' Worked out before the Finally block restores the variable, so the lookup uses the
            ' same XDG_CONFIG_HOME the program saw when writing.
            Dim Ini As String = IO.Path.Combine(New IO.DirectoryInfo(FileIO.SpecialDirectories.CurrentUserApplicationData).Parent.FullName, "vermoegensbilanz.ini")
            ' The CRLF after the path makes the match end at the line's end, so the line holds
            ' exactly the new folder.
            Assert.Contains("DBPfad=" & Neu & vbCrLf, IO.File.ReadAllText(Ini))
            ' Both the refusal and the restart notice come back in this one string.
            Dim s As String = Meldungen.Abholen()
            Assert.Contains("Datenbankpfad festlegen: Datenbankpfad darf nicht das Programmverzeichnis sein!", s)
            Assert.Contains("Ändern des Datenbank-Pfades: Das Programm wird jetzt neu gestartet.", s)
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", XDG)
        End Try
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The keyword "mytest" behind "Spezial" shows the SQL console; it changes a row and answers an unknown table with the error.</summary>
    <Fact>
    Public Sub SQL_Konsole_nach_dem_Begriff()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        ' The keyword is entered under Testversion before the button reads it.
        Test_004_Umsaetze.Eingeben("Testversion", "mytest")
        e.but_Testversion.PerformClick()
        Try
            f.TSMI_PersDaten.PerformClick()     ' the settings open anew
            ' The variable e still points to the settings form that was shown before, so it is
            ' replaced by the newly opened one.
            e = Einstellungen_oeffnen(f)
            e.TabControl1.SelectedTab = e.TP_Datenbank
            Assert.True(e.But_SQL.Visible)
            e.But_SQL.PerformClick()
            ' Form_SQL opens as a top-level form of its own, so it is looked up in
            ' Application.OpenForms, not in PanelF.
            Dim s As Form_SQL = Application.OpenForms.OfType(Of Form_SQL).Single
            s.txt_SQL.Text = "UPDATE Daten SET txt_Text='geaendert' WHERE int_lfdNr=7"
            s.but_senden.PerformClick()
            ' int_lfdNr 7 matches one row, so the console reports one changed record.
            Assert.Equal("1 Datensätze geändert.", s.txt_Antwort.Text)
            Assert.Equal("geaendert", Test_004_Formulare.Sql("SELECT txt_Text FROM Daten WHERE int_lfdNr=7"))
            ' Clears what has been collected so far, so the check below sees only what the unknown
            ' table produced.
            Meldungen.Abholen()
            s.txt_SQL.Text = "SELECT * FROM Gibtsnicht"
            s.but_senden.PerformClick()
            ' The table's name appears in the collected error text, not in the answer box.
            Assert.Contains("Gibtsnicht", Meldungen.Abholen())
            s.Close()
        Finally
            ' Reset in Finally, even after a failed assertion, so later tests in the process do
            ' not run with M_Prog.Entwicklung on.
            M_Prog.Entwicklung = False
        End Try
        f.Close()
    End Sub

    ''' <summary>The automatic backup's settings on Einstellungen > Allgemein go into db.ini; its path is chosen and cleared again.</summary>
    <Fact>
    Public Sub Automatische_Datensicherung_in_db_ini()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TP_AllgEinstellungen
        ' db.ini lies in the standard database folder given by M_Prog.oDBank.
        Dim Ini As String = IO.Path.Combine(M_Prog.oDBank.StdDBpfad, "db.ini")
        ' A unique backup target that exists before the dialog selects it.
        Dim Ziel As String = IO.Path.Combine(IO.Path.GetTempPath, "Test_004_Einstellungen_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Ziel)
        ' The boxes and the counter are set before the folder is chosen; all four values are
        ' expected in db.ini afterwards.
        e.chk_taeglDS.Checked = True
        e.chk_ohneDokumenteSichern.Checked = True
        e.num_xProgStartsDS.Value = 5
        Dim t As Timer = Ordner_waehlen(Ziel)
        e.but_ProgDSPfad.PerformClick()
        t.Stop()
        Assert.Equal(Ziel, e.lbl_ProgDSPfad.Text)
        Dim Zeilen As String() = IO.File.ReadAllLines(Ini)
        ' Assert.Contains on the string array needs a whole line equal to the text, so nothing may
        ' follow the value.
        Assert.Contains("savedaily=1", Zeilen)
        Assert.Contains("saveohnedok=1", Zeilen)
        Assert.Contains("saveallstarts=5", Zeilen)
        Assert.Contains("dspath=" & Ziel, Zeilen)
        ' Knopf is 0 only around the clear button's click and is set back to -1 in Finally, even
        ' if the click throws.
        Meldungen.Knopf = 0
        Try
            e.but_PfadLoeschenDS.PerformClick()
        Finally
            Meldungen.Knopf = -1
        End Try
        Assert.Equal("", e.lbl_ProgDSPfad.Text)
        ' After clearing, the key stays in the file with an empty value instead of being removed.
        Assert.Contains("dspath=", IO.File.ReadAllLines(Ini))
        f.Close()
    End Sub

End Class
