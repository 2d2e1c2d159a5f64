Imports System.IO
Imports Systeminfo
Imports Xunit

''' <summary>
''' 002's report as Form_SI builds it when shown: this machine's processor, system, locale, user,
''' screen and drive, and the data folder (db.ini, Error.log) that vermoegensbilanz.ini names (in a
''' temporary settings folder, XDG_CONFIG_HOME); the report saved to a file, and the homepage link,
''' which reaches the desktop's opener (stubs/bin/xdg-open). Needs DISPLAY.
''' </summary>
Public Class Test_002

    ''' <summary>
    ''' Beobachten returns at once if its watcher already runs, so each test class can call it; a
    ''' message box from Form_SI is then answered instead of blocking the test.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>Runs Aktion with a settings folder whose vermoegensbilanz.ini holds DBPfad.</summary>
    Private Shared Sub MitEinstellungen(ByVal DBPfad As String, ByVal Aktion As Action(Of String))
        Dim Basis As String = Path.Combine(Path.GetTempPath, "Test_002_" & Guid.NewGuid.ToString("N"))
        Dim Anw As String = Path.Combine(Basis, "elrador", "Vermoegensbilanz")
        ' The variable is process-wide, so its old value is kept for the Finally block; if it was
        ' unset (Nothing), restoring removes it again.
        Dim Vorher As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Directory.CreateDirectory(Anw)
        ' DBPfad is written as given, so an empty argument yields the line "DBPfad=" with no
        ' value.
        File.WriteAllText(Path.Combine(Anw, "vermoegensbilanz.ini"), "[Pfade]" & vbCrLf & "DBPfad=" & DBPfad & vbCrLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Basis)
        Try
            ' Aktion gets the settings folder so its assertions can compare paths with it.
            Aktion(Anw)
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Bericht_aus_diesem_Rechner()
        ' The data folder lies apart from the settings folder, so the report's DB-Pfad line can
        ' only come from the ini.
        Dim Daten As String = Path.Combine(Path.GetTempPath, "Test_002_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Daten)
        ' progstarts=7 is a line the report must quote back in its DB.INI section.
        File.WriteAllText(Path.Combine(Daten, "db.ini"), "[datensicherung]" & vbCrLf & "progstarts=7" & vbCrLf)
        File.WriteAllText(Path.Combine(Daten, "Error.log"), "Fehler von 004" & vbCrLf) ' the name Class_Fehler writes
        MitEinstellungen(Daten, Sub(Anw)
                                    Dim f As New Form_SI
                                    f.Show()
                                    ' The report is built when the form is shown; DoEvents runs
                                    ' the queued messages before TextBox1 is read.
                                    Application.DoEvents()
                                    ' Find with True searches nested controls too; indexing (0)
                                    ' throws if TextBox1 is missing.
                                    Dim s As String = f.Controls.Find("TextBox1", True)(0).Text
                                    f.Close()
                                    ' The expected processor name is the text after the first
                                    ' colon of the first "model name" line, trimmed.
                                    Dim Modell As String = File.ReadAllLines("/proc/cpuinfo").First(Function(z) z.StartsWith("model name")).Split(":"c)(1).Trim
                                    Assert.Contains("  Name: " & Modell & vbNewLine, s)
                                    Assert.Contains(vbTab & New Microsoft.VisualBasic.Devices.ComputerInfo().OSFullName & vbNewLine, s)
                                    ' The expected country and currency text is fixed German
                                    ' formatting, so it only matches under that locale.
                                    Assert.Contains(vbTab & "Land:  de-DE" & vbNewLine & vbTab & "Währung: 1.234,12 €" & vbNewLine, s) ' the locale of test.sh
                                    Assert.Contains(vbTab & "Benutzer: " & Environment.UserName & vbNewLine, s)
                                    Assert.Contains("Benutzername: " & Environment.UserName & vbCrLf, s)
                                    Assert.Contains("Bildschirmauflösung: " & Screen.PrimaryScreen.Bounds.Width & " x " & Screen.PrimaryScreen.Bounds.Height & " Pixel", s)
                                    Assert.Contains("DB-Pfad:  " & Daten & vbNewLine, s)
                                    Assert.Contains("Laufwerk:" & vbTab & "Caption: /" & vbNewLine, s)
                                    Assert.Contains("Dateien in " & Daten & vbNewLine, s)
                                    Assert.Contains(vbNewLine & vbTab & "db.ini              ", s)
                                    ' Both files' contents must appear unchanged, CRLF included,
                                    ' between their headers.
                                    Assert.Contains("DB.INI:" & vbNewLine & vbNewLine & "[datensicherung]" & vbCrLf & "progstarts=7", s)
                                    Assert.Contains("ERROR.LOG: ===" & vbNewLine & vbNewLine & "Fehler von 004" & vbCrLf & "ENDE ERROR.LOG ===", s)
                                End Sub)
    End Sub

    <Fact>
    Public Sub Leerer_DBPfad_ergibt_Anwendungsordner()
        MitEinstellungen("", Sub(Anw)
                                 Dim dbpfad As String = ""
                                 ' dbpfad is checked after the call as well, so the empty ini
                                 ' entry must yield the settings folder both as the result and in
                                 ' the argument.
                                 Assert.Equal(Anw, Form_SI.Ermittle_DBPfad(dbpfad))
                                 Assert.Equal(Anw, dbpfad)
                             End Sub)
    End Sub

    <Fact>
    Public Sub Speichern_schreibt_den_Bericht_in_die_gewaehlte_Datei()
        Dim Datei As String = Path.Combine(Path.GetTempPath, "Test_002_" & Guid.NewGuid.ToString("N") & ".txt")
        Dim f As New Form_SI
        f.Show()
        Application.DoEvents()
        ' Dialoge types Datei into the save dialog; a further file dialog would be cancelled since
        ' the queue is then empty. A Windows Forms timer ticks from the modal dialog's own message
        ' loop, so it works while PerformClick below is still blocked.
        Dim t As Timer = Test_001.Dialoge("", Datei)
        CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
        ' Stopped at once so it cannot act on dialogs of later tests.
        t.Stop()
        ' The saved file must equal the report text exactly, with nothing added.
        Assert.Equal(f.Controls.Find("TextBox1", True)(0).Text, File.ReadAllText(Datei))
        f.Close()
    End Sub

    <Fact>
    Public Sub Homepage_geht_an_den_Browser()
        ' A new file name per run, so no earlier entries are found there.
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", Path.Combine(Path.GetTempPath, "Test_002_" & Guid.NewGuid.ToString("N") & ".txt"))
        Dim f As New Form_SI
        f.Show()
        Application.DoEvents()
        CType(f.Controls.Find("StatusStrip1", True)(0), StatusStrip).Items("ToolStripStatusLabel3").PerformClick()
        Assert.EndsWith("/http://www.bilanz-software.example" & vbLf, Test_004_Hilfe.Gemeldet("www.bilanz-software.example"))
        f.Close()
    End Sub

End Class
