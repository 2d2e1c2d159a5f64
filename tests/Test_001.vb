Imports System.IO
Imports Datensicherung
Imports ICSharpCode.SharpZipLib.Zip
Imports Xunit

''' <summary>
''' 001's backup through Class_Zip.DatensicherungInZipDatei, its three Art modes and the password
''' export. The dialogs the code opens (the warning of the unregistered zip library, the save
''' dialog, Form_PW2, the error message) are answered through their own controls. Needs DISPLAY.
''' </summary>
Public Class Test_001

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A data folder as the program keeps it: databases, documents, db.ini and Error.log.</summary>
    Private Shared Function Datenordner() As String
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_001_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Pfad, "dokumente"))
        File.WriteAllText(Path.Combine(Pfad, "db.ini"), "[datensicherung]" & vbCrLf & "dspath=" & vbCrLf)
        File.WriteAllText(Path.Combine(Pfad, "Error.log"), "Fehler")
        File.WriteAllText(Path.Combine(Pfad, "vermoegensbilanz.mdb"), "Daten")
        File.WriteAllText(Path.Combine(Pfad, "dokumente", "brief.pdf.dat"), "Dokument")
        Return Pfad
    End Function

    Private Shared Function Alle(ByVal c As Control) As IEnumerable(Of Control)
        Dim Liste As New List(Of Control)
        For Each k As Control In c.Controls
            Liste.Add(k)
            Liste.AddRange(Alle(k))
        Next
        Return Liste
    End Function

    ''' <summary>
    ''' A running timer that works the dialogs of a backup or restore: Form_PW2 (001's or 004's) gets
    ''' Kennwort, each file dialog the next of Dateien, or Cancel when none is left; the message boxes
    ''' are left to the watcher of Meldungen.
    ''' </summary>
    Friend Shared Function Dialoge(ByVal Kennwort As String, ByVal ParamArray Dateien As String()) As Timer
        Dim Rest As New Queue(Of String)(Dateien)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Not f.Visible Then Continue For
                                   If f.Name = "Form_PW2" Then
                                       f.Controls("txt_PW1").Text = Kennwort
                                       f.Controls("txt_PW2").Text = Kennwort
                                       CType(f.Controls("but_OK"), Button).PerformClick()
                                   ElseIf Not f.GetType.Name.Contains("MessageBox") Then
                                       Dim Knoepfe = Alle(f).OfType(Of Button).GroupBy(Function(b) b.Text.Replace("&", "")).ToDictionary(Function(g) g.Key, Function(g) g.First)
                                       If Not Knoepfe.ContainsKey("Cancel") Then Continue For
                                       If Rest.Count = 0 Then Knoepfe("Cancel").PerformClick() : Continue For
                                       Alle(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Rest.Dequeue
                                       If Knoepfe.ContainsKey("Save") Then Knoepfe("Save").PerformClick() Else Knoepfe("Open").PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs 001's backup while Dialoge works its dialogs.</summary>
    Private Shared Sub Sichern(ByVal Art As Byte, ByVal Quelle As String, ByVal Ziel As String, ByVal MitPW As Boolean, _
                               ByVal Kennwort As String, ByVal ParamArray Zieldateien As String())
        Meldungen.Abholen()
        Dim t As Timer = Dialoge(Kennwort, Zieldateien)
        Dim ZIP As New Class_Zip
        ZIP.DatensicherungInZipDatei(Art, Quelle, Ziel, False, MitPW, New TextBox, MitPW)
        t.Stop()
    End Sub

    Private Shared Function Eintraege(ByVal ZipDatei As String) As List(Of String)
        Using zf As New ZipFile(ZipDatei)
            Return zf.Cast(Of ZipEntry).Where(Function(e) e.IsFile).Select(Function(e) e.Name).OrderBy(Function(n) n).ToList
        End Using
    End Function

    <Fact>
    Public Sub Art2_sichert_den_Ordner_mit_Zeitstempel_in_den_Zielordner()
        Dim Quelle As String = Datenordner()
        Dim Ziel As String = Datenordner()
        Sichern(2, Quelle, Ziel, False, "")

        Dim Zip As String = Directory.GetFiles(Ziel, "vermoegensbilanz-*.zip").Single
        Assert.Matches("^vermoegensbilanz-\d{4}-\d\d-\d\d-\d{4}\.zip$", Path.GetFileName(Zip))
        Assert.Equal(New String() {"dokumente/brief.pdf.dat", "save_db.ini", "save_Error.log", "vermoegensbilanz.mdb"}, Eintraege(Zip))
        ' db.ini and Error.log carry their own names again; the save_ copies are gone.
        Assert.True(File.Exists(Path.Combine(Quelle, "db.ini")) AndAlso File.Exists(Path.Combine(Quelle, "Error.log")))
        Assert.Empty(Directory.GetFiles(Quelle, "save_*"))
        Assert.Equal("Datensicherung: RegKeySevZip falsch", Meldungen.Abholen()) ' only the warning of the unregistered library
    End Sub

    <Fact>
    Public Sub Art1_sichert_in_die_im_Dialog_gewaehlte_Datei_nicht_in_den_Datenordner()
        ' 003 stores the data folder with a trailing "\"; the save dialog gives its folder without it.
        Dim Quelle As String = Datenordner()
        Dim Zieldatei As String = Path.Combine(Datenordner(), "gewaehlt.zip")
        Sichern(1, Quelle & "\", "", False, "", Path.Combine(Quelle, "gewaehlt.zip"), Zieldatei)

        Assert.Contains("Datensicherung: Der gewählte Speicherort ist der Pfad für die aktiven Datenbanken.", Meldungen.Abholen())
        Assert.Empty(Directory.GetFiles(Quelle, "*.zip"))
        Assert.Equal(4, Eintraege(Zieldatei).Count)
    End Sub

    <Fact>
    Public Sub Art3_Export_mit_Kennwort_ist_AES256_und_oeffnet_nur_mit_dem_Kennwort()
        Dim Quelle As String = Datenordner()
        Dim Zieldatei As String = Path.Combine(Datenordner(), "export.zip")
        Sichern(3, Quelle, Zieldatei, True, "geheim123")

        Using zf As New ZipFile(Zieldatei)
            Dim e As ZipEntry = zf.GetEntry("vermoegensbilanz.mdb")
            Assert.Equal(256, e.AESKeySize)
            zf.Password = "falsch"
            Assert.ThrowsAny(Of Exception)(Function() New StreamReader(zf.GetInputStream(e)).ReadToEnd())
            zf.Password = "geheim123"
            Assert.Equal("Daten", New StreamReader(zf.GetInputStream(e)).ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub Art3_ohne_Ziel_wird_mit_Meldung_abgewiesen()
        Dim Quelle As String = Datenordner()
        Sichern(3, Quelle, "", False, "")

        Assert.Equal("Fehler: Kein Zielpfad angegeben -ohne Dialog-", Meldungen.Abholen())
        Assert.Empty(Directory.GetFiles(Quelle, "*.zip"))
    End Sub

End Class
