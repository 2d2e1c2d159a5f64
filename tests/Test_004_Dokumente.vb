Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's documents of a customer, worked from the main window behind the licence check:
''' Allgemein > Dokumente opens Form_Dokumente_alle, whose "neu" and context menu open Form_Dokument.
''' Needs DISPLAY.
''' </summary>
Public Class Test_004_Dokumente

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>The list of documents in the main window.</summary>
    Private Shared Function Dokumente(ByVal f As Form_Main) As Form_Dokumente_alle
        f.Dokumente_TSMI.PerformClick()
        Return Test_004_Gemeinsam.Ansicht(Of Form_Dokumente_alle)(f)
    End Function

    ''' <summary>Selects the only row of the list, as a right click does before the context menu.</summary>
    Private Shared Sub Waehlen(ByVal l As Form_Dokumente_alle)
        l.LiV.SelectedItems.Clear()
        l.LiV.Items.Cast(Of ListViewItem).Single.Selected = True
    End Sub

    <Fact>
    Public Sub Gespeichertes_Dokument_wird_gezeigt_umbenannt_und_geloescht()
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", IO.Path.GetTempFileName)
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim l As Form_Dokumente_alle = Dokumente(f)
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Kontoauszug_" & Guid.NewGuid.ToString("N") & ".txt")
        IO.File.WriteAllText(Datei, "Kontoauszug März")
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.but_NeuDocKunde.PerformClick(),
                                                                       Sub(d)
                                                                           Dim Uhr As System.Windows.Forms.Timer = Test_004_Vertraege.Datei_oeffnen(Datei)
                                                                           d.but_DateiWaehlen.PerformClick()
                                                                           Uhr.Dispose()
                                                                           d.but_OK.PerformClick()
                                                                       End Sub))
        Assert.StartsWith("Dokumente: Neue Dokumente werden hier nicht mit einem bestimmten Vertrag verknüpft.", Meldungen.Abholen())
        ' stored as a packed copy in the documents folder, the original left alone
        Dim Name As String = IO.Path.GetFileName(Datei)
        Assert.True(IO.File.Exists(IO.Path.Combine(M_Prog.DokumentenPfad, Name & ".dat")))
        Assert.False(IO.File.Exists(IO.Path.Combine(M_Prog.DokumentenPfad, Name)))

        ' shown: the opener gets the unpacked copy
        Waehlen(l)
        l.DokumentAnzeigenToolStripMenuItem.PerformClick()
        Dim Entpackt As String = IO.Path.Combine(M_Prog.tmpPfad, Name)
        Assert.Contains("Geöffnet: " & Entpackt, Test_004_Hilfe.Gemeldet(Entpackt))
        Assert.Equal("Kontoauszug März", IO.File.ReadAllText(Entpackt))

        ' renamed
        Waehlen(l)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.DokumentAendernTSMI.PerformClick(),
                                                                       Sub(d)
                                                                           d.txt_Bezeichnung.Text = "Kontoauszug März"
                                                                           d.but_OK.PerformClick()
                                                                       End Sub))
        Assert.Equal("Kontoauszug März", l.LiV.Items.Cast(Of ListViewItem).Single.SubItems(1).Text)

        ' deleted: the entry and its packed copy
        Waehlen(l)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.VerknüpfungLöschenToolStripMenuItem.PerformClick(), Sub(d) d.but_OK.PerformClick()))
        Assert.Empty(l.LiV.Items)
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Dokumente")))
        Assert.False(IO.File.Exists(IO.Path.Combine(M_Prog.DokumentenPfad, Name & ".dat")))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' "scannen" of a new document with no scanner connected. The dialog offers the button from Windows
    ''' Vista on (Class_PC_BS_USER.GetOSVersion), which Mono's platform is not, so its handler runs here.
    ''' </summary>
    <Fact>
    Public Sub Scannen_ohne_Geraet_meldet_es_und_laesst_die_Datei_leer()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim l As Form_Dokumente_alle = Dokumente(f)
        Dim Pfad As String = "x", Scannen As Boolean
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.but_NeuDocKunde.PerformClick(),
                                                                       Sub(d)
                                                                           Hauptfenster.Aufrufen(d, "but_Scannen_Click", d.but_Scannen, EventArgs.Empty)
                                                                           Pfad = d.lbl_PfadDatei.Text
                                                                           Scannen = d.but_Scannen.Enabled
                                                                           d.but_Abbrechen.PerformClick()
                                                                       End Sub))
        Assert.Equal("", Pfad)
        Assert.True(Scannen)
        Dim Texte As String = Meldungen.Abholen()
        Assert.Contains("Ein Fehler ist aufgetreten! Überprüfen Sie ob das Gerät eingeschaltet und angeschlossen ist." & Environment.NewLine & Environment.NewLine & "Kein WIA-Gerät verfügbar.", Texte)
        Assert.EndsWith("Information: Es wurde kein Bild erfasst!", Texte)
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Dokumente")))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
