Imports System.IO
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's restore (Extras > "Gesicherte Daten wiederherstellen", Form_DS) of a backup from 004's Extras
''' menu, of one made by 001 and of an export with its own password, each into the main window's
''' data folder after the data changed; then the data are opened again through Datei > Öffnen, as the
''' restore tells the user. Needs DISPLAY.
''' </summary>
Public Class Test_004_Datensicherung

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Const Abfrage As String = "SELECT txt_Text FROM Daten WHERE int_lfdNr=7"

    ''' <summary>A ZIP file name in a new folder outside the data folder.</summary>
    Private Shared Function Archiv() As String
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_Datensicherung_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        Return Path.Combine(Ordner, "vermoegensbilanz-test.zip")
    End Function

    ''' <summary>
    ''' Changes a Daten row, restores Zip through Form_DS (the archive chosen in its open dialog; its
    ''' password prompt gets Kennwort, or is cancelled when Kennwort is empty), opens the data again
    ''' through Datei > Öffnen and checks that the row is the backup's. Returns whether the prompt came.
    ''' </summary>
    Private Shared Function Wiederherstellen(ByVal f As Form_Main, ByVal Zip As String, ByVal Kennwort As String) As Boolean
        Dim Gefragt As Boolean = False
        Dim Vorher As Object = Test_004_Formulare.Sql(Abfrage)
        Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='geändert' WHERE int_lfdNr=7", M_Prog.oDB.Conn)
        Assert.Equal("geändert", Test_004_Formulare.Sql(Abfrage))
        Dim t As Timer = Test_001.Dialoge("", Zip)
        Test_004_Formulare.Bedienen(Of Form_DS)(Sub() f.RücksicherungDialogToolStripMenuItem.PerformClick(),
                                                Sub(ds)
                                                    ds.btnOpen.PerformClick()
                                                    ds.but_S1weiter.PerformClick()
                                                    ds.but_s2Weiter.PerformClick()
                                                    Test_004_Formulare.Bedienen(Of Form_PW)(Sub() ds.btnUnzip.PerformClick(),
                                                                                            Sub(p)
                                                                                                Gefragt = True
                                                                                                p.txt_Password.Text = Kennwort
                                                                                                If Kennwort = "" Then p.but_Abbrechen.PerformClick() Else p.but_OK.PerformClick()
                                                                                            End Sub)
                                                    ds.But_Schliessen.PerformClick()
                                                End Sub)
        t.Stop()
        f.TSMI_Ku1.PerformClick()
        Assert.Equal(Vorher, Test_004_Formulare.Sql(Abfrage))
        Return Gefragt
    End Function

    <Fact>
    Public Sub Sicherung_aus_dem_Extras_Menue_wird_wiederhergestellt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Zip As String = Archiv()
        Dim t As Timer = Test_001.Dialoge("", Zip)
        f.TSMI_DS_sev.PerformClick()
        t.Stop()
        Assert.True(File.Exists(Zip))

        Assert.False(Wiederherstellen(f, Zip, ""))
        ' the settings show the data folder again, and its tab can be worked
        Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
        Assert.True(e.TP_Datenbank.Enabled)
        Assert.Equal(Path.Combine(M_Prog.oDBank.StdDBpfad, "vb2.mdb"), e.Lbl_DBPfadAktuell.Text)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Sicherung_von_001_wird_wiederhergestellt_mit_Error_log()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Daten As String = M_Prog.oDBank.DBPfad
        Dim Zip As String = Archiv()
        File.WriteAllText(Path.Combine(Daten, "Error.log"), "Fehler")
        Call New Datensicherung.Class_Zip().DatensicherungInZipDatei(3, Daten, Zip, False, False, New TextBox, False)
        File.Delete(Path.Combine(Daten, "Error.log"))

        Assert.False(Wiederherstellen(f, Zip, ""))
        Hauptfenster.Schliessen(f)
        ' the backup's save_ copy takes the place of the Error.log that is missing now
        Assert.Equal("Fehler", File.ReadAllText(Path.Combine(Daten, "Error.log")))
        Assert.Empty(Directory.GetFiles(Daten, "save_*"))
    End Sub

    <Fact>
    Public Sub Export_wird_erst_mit_seinem_Kennwort_wiederhergestellt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Zip As String = Archiv()
        Dim t As Timer = Test_001.Dialoge("geheim123", Zip)
        f.DatenbankExportierenToolStripMenuItem.PerformClick()
        t.Stop()
        Meldungen.Abholen()

        Assert.True(Wiederherstellen(f, Zip, "geheim123"))
        Hauptfenster.Schliessen(f)
        Assert.Contains("DB-Import: Importdatei kann nicht geöffnet werden.", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Verschluesselte_Datei_wird_wieder_entschluesselt()
        Dim Datei As String = Path.Combine(Path.GetDirectoryName(Archiv()), "test.pdf")
        Dim Inhalt As Byte() = Enumerable.Range(0, 1000).Select(Function(i) CByte(i Mod 256)).ToArray
        File.WriteAllBytes(Datei, Inhalt)
        ' each with a new instance, as the main window's handlers do
        Call New Class_DateiVerschluesseln().Datei_verschluesseln(Datei, Datei & "1")
        File.Delete(Datei)
        Call New Class_DateiVerschluesseln().Datei_entschluesseln(Datei & "1", Datei)
        Assert.Equal(Inhalt, File.ReadAllBytes(Datei))
    End Sub

End Class
