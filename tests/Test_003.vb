Imports System.IO
Imports PBDBPfad
Imports Xunit

''' <summary>
''' 003's Form1: the database path changed through the folder dialog and set back to the local
''' folder, and both folders opened in the explorer stand-in (stubs/bin/explorer); the user's settings
''' folder is a temporary one (XDG_CONFIG_HOME). Needs DISPLAY.
''' </summary>
Public Class Test_003

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Pfad_aendern_und_zuruecksetzen()
        ' Basis holds both the data folder and the settings folder, so one GUID keeps each run
        ' apart.
        Dim Basis As String = Path.Combine(Path.GetTempPath, "Test_003_" & Guid.NewGuid.ToString("N"))
        Dim Daten As String = Path.Combine(Basis, "Daten")
        Dim Anw As String = Path.Combine(Basis, "elrador", "Vermoegensbilanz")
        Dim Vorher As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Directory.CreateDirectory(Daten)
        ' Set before Form1 is built, so the paths it shows come from the temporary settings
        ' folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Basis)
        Try
            Dim f As New Form1
            f.Show()
            Application.DoEvents()
            Dim lblDB As Control = f.Controls("lbl_PfadDatenbank")
            Assert.Equal(Anw, f.Controls("lbl_AnwPfad").Text)
            ' No ini exists yet, so the database path falls back to the application folder.
            Assert.Equal(Anw, lblDB.Text)

            ' The folder dialog opens at the folder shown and is confirmed with OK.
            lblDB.Text = Daten
            ' Presses the accept button of any other visible form, which confirms the modal folder
            ' dialog; its ticks run inside that dialog's message loop.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each d As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If d IsNot f AndAlso d.Visible AndAlso d.AcceptButton IsNot Nothing Then CType(d.AcceptButton, Button).PerformClick()
                                   Next
                               End Sub
            t.Start()
            CType(f.Controls("But_PfadDatenbank"), Button).PerformClick()
            t.Stop()
            ' The chosen folder comes back with a trailing "\", and the ini stores it the same
            ' way.
            Assert.Equal(Daten & "\", lblDB.Text)
            Assert.Contains("DBPfad=" & Daten & "\" & vbCrLf, File.ReadAllText(Path.Combine(Anw, "vermoegensbilanz.ini")))

            ' Resetting empties the DBPfad entry, and the label falls back to the settings folder.
            CType(f.Controls("but_PfadLoeschen"), Button).PerformClick()
            Assert.Equal(Anw, lblDB.Text)
            Assert.Contains("DBPfad=" & vbCrLf, File.ReadAllText(Path.Combine(Anw, "vermoegensbilanz.ini")))
            f.Close()
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Oeffnen_zeigt_die_Ordner_im_Explorer()
        Dim Basis As String = Path.Combine(Path.GetTempPath, "Test_003_" & Guid.NewGuid.ToString("N"))
        Dim Anw As String = Path.Combine(Basis, "elrador", "Vermoegensbilanz")
        Dim Vorher As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Directory.CreateDirectory(Anw)
        ' The Daten folder is never created; the assertion below only checks the path handed to
        ' the explorer, which is the ini's text, trailing backslash included.
        File.WriteAllText(Path.Combine(Anw, "vermoegensbilanz.ini"), "[Pfade]" & vbCrLf & "DBPfad=" & Basis & "\Daten\" & vbCrLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Basis)
        ' The record file lies inside Basis, so each run starts with its own.
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", Path.Combine(Basis, "Protokoll.txt"))
        Try
            Dim f As New Form1
            f.Show()
            Application.DoEvents()
            CType(f.Controls("but_imExplorerOeffnen"), Button).PerformClick()
            Assert.Contains("Explorer: " & Basis & "\Daten\" & vbLf, Test_004_Hilfe.Gemeldet("Daten"))
            CType(f.Controls("but_AnwPfadOeffnen"), Button).PerformClick()
            Assert.Contains("Explorer: " & Anw & vbLf, Test_004_Hilfe.Gemeldet(Anw & vbLf))
            f.Close()
        Finally
            ' Restored even when an assertion fails, so later tests read their own settings
            ' folder.
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Vorher)
        End Try
    End Sub

End Class
