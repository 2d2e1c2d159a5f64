Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's program settings (jobs M1–M5), worked from the main window behind the licence check:
''' Einstellungen > Programmeinstellungen opens Form_Einstellungen inside the main window. Needs DISPLAY.
''' </summary>
Public Class Test_004_Einstellungen
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Test_004_Kunden.Unregistriert()
    End Sub

    Friend Shared Function Einstellungen_oeffnen(ByVal f As Form_Main) As Form_Einstellungen
        f.TSMI_Einstellungen.PerformClick()
        Application.DoEvents()
        Return f.PanelF.Controls.OfType(Of Form_Einstellungen).Single
    End Function

    <Fact>
    Public Sub Startassistent_wieder_zeigen_und_Internetpruefung_abschalten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl = 1 WHERE int_lfdNr = 28")
        e.but_Startassistent.PerformClick()
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 28")))
        ' the tour shows at the next start; "nicht mehr anzeigen" on its last page and "Fertig" end that
        Hauptfenster.Aufrufen(f, "Start_Assistenten_anzeigen")
        Dim a As Form_StartAssistent1 = Application.OpenForms.OfType(Of Form_StartAssistent1).Single
        a.WizardControl1.SelectedPage = a.WizardControl1.Pages(a.WizardControl1.Pages.Count - 1)
        a.chk_NichtMehrAnzeigen.Checked = True
        a.WizardControl1.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of Button)).Single(Function(b) b.Text = "&Fertig").PerformClick()
        Assert.False(a.Visible)
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 28")))
        e.TabControl1.SelectedTab = e.TP_AllgEinstellungen
        e.chk_Internetverbindung_nicht_pruefen.Checked = True
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE int_lfdNr = 30")))
        Assert.True(M_Prog.Internetverbindung_nicht_pruefen)
        e.chk_Internetverbindung_nicht_pruefen.Checked = False
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Falscher_Stop_Wert_fuehrt_auf_den_Tab_Daten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TabPageDaten
        e.txtwStopPKurs.Text = "-5,00"
        e.but_WPStops.PerformClick()
        Assert.Same(e.TabPageDaten, e.TabControl1.SelectedTab)
        Assert.IsType(Of DBNull)(Test_004_Formulare.Sql("SELECT lon_Zahl FROM Daten WHERE txt_text = 'StopPKurs'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Neuer_Termin_Anlass_kommt_in_die_Liste()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Einstellungen_oeffnen(f)
        e.TabControl1.SelectedTab = e.TabPageDaten
        Dim Vorher As Integer = CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis'"))
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Listen)(Sub() e.but_AnlassEinstellungen.PerformClick(),
                                                                     Sub(d)
                                                                         d.but_Neu.PerformClick()
                                                                         d.but_speichernNeuanlage.PerformClick()     ' empty: the new row stays pending
                                                                         d.TextBox1.Text = "Jahresgespräch"     ' typed into the new row, not over the current one
                                                                         d.but_speichernNeuanlage.Focus()
                                                                         d.but_speichernNeuanlage.PerformClick()
                                                                         d.but_Neu.PerformClick()
                                                                         d.TextBox1.Text = "Jubiläum"
                                                                         d.but_speichernNeuanlage.Focus()
                                                                         d.but_speichernNeuanlage.PerformClick()
                                                                         d.but_OK.PerformClick()
                                                                     End Sub))
        Assert.Equal(Vorher + 2, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis'")))
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Liste WHERE txt_Kategorie = 'Termin Ereignis' AND txt_Text = 'Jahresgespräch'")))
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
        Dim Firma As Form_EinstellungenProf = e.TP_ProfFirma.Controls.OfType(Of Form_EinstellungenProf).Single
        Firma.txt_Firma.Text = "Muster Finanzberatung GmbH"
        Firma.txt_PLZOrt.Text = "12345 Musterstadt"
        Firma.but_OK.PerformClick()
        Assert.Equal("Muster Finanzberatung GmbH", Test_004_Formulare.Sql("SELECT txt_Text FROM Daten WHERE int_lfdNr = 51"))
        Assert.Equal("12345 Musterstadt", Test_004_Formulare.Sql("SELECT txt_Text FROM Daten WHERE int_lfdNr = 55"))
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

End Class
