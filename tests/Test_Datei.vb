Imports System.IO
Imports Datensicherung
Imports Xunit

''' <summary>
''' 001's Class_Datei over the profile-string API (under Mono the kernel32 stand-in beside the
''' tests): a value or the default, the key and section lists, writing and deleting.
''' </summary>
Public Class Test_Datei

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>
    ''' Each call gets its own folder holding a file named vermoegensbilanz.ini, and returns its
    ''' full path.
    ''' </summary>
    Private Shared Function IniDatei(ByVal Inhalt As String) As String
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_Datei_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        File.WriteAllText(Path.Combine(Ordner, "vermoegensbilanz.ini"), Inhalt)
        Return Path.Combine(Ordner, "vermoegensbilanz.ini")
    End Function

    <Fact>
    Public Sub INIRead_liefert_Wert_oder_Vorgabe()
        Dim Ini As String = IniDatei("[Pfade]" & vbCrLf & "DBPfad = /home/jürgen/Daten\ " & vbCrLf & "[datensicherung]" & vbCrLf & "progstarts=3" & vbCrLf)
        Dim Datei As New Class_Datei
        ' The value is read with the spaces around "=" and after it trimmed, but the trailing
        ' backslash kept. Section and key match whatever their case.
        Assert.Equal("/home/jürgen/Daten\", Datei.INIRead(Ini, "pfade", "dbpfad", "x"))
        Assert.Equal("3", Datei.INIRead(Ini, "datensicherung", "progstarts"))
        ' A missing key gives the default; a missing file gives the default as well.
        Assert.Equal("0", Datei.INIRead(Ini, "datensicherung", "saveohnedok", "0"))
        Assert.Equal("0", Datei.INIRead(Ini & ".fehlt", "Pfade", "DBPfad", "0"))
    End Sub

    <Fact>
    Public Sub INIRead_listet_Schluessel_und_Abschnitte()
        Dim Ini As String = IniDatei("[Pfade]" & vbCrLf & "DBPfad=" & vbCrLf & "[datensicherung]" & vbCrLf & "dspath=/tmp" & vbCrLf & "datelastds=01.02.2024" & vbCrLf)
        Dim Datei As New Class_Datei
        ' With a section but no key, the key names come back in file order, each ending in a null
        ' character. With no section, the section names come back the same way.
        Assert.Equal("dspath" & vbNullChar & "datelastds" & vbNullChar, Datei.INIRead(Ini, "datensicherung"))
        Assert.Equal("Pfade" & vbNullChar & "datensicherung" & vbNullChar, Datei.INIRead(Ini))
    End Sub

    <Fact>
    Public Sub INIWrite_und_INIDelete()
        Dim Ini As String = IniDatei("")
        Dim Datei As New Class_Datei
        Datei.INIWrite(Ini, "Pfade", "DBPfad", "/home/a\")
        Datei.INIWrite(Ini, "datensicherung", "dspath", "/tmp")
        Datei.INIWrite(Ini, "datensicherung", "progstarts", "1")
        ' Writing an existing key again replaces its value where it stands instead of adding a
        ' line.
        Datei.INIWrite(Ini, "datensicherung", "progstarts", "2")
        Assert.Equal("[Pfade]|DBPfad=/home/a\|[datensicherung]|dspath=/tmp|progstarts=2|", File.ReadAllText(Ini).Replace(vbCrLf, "|"))
        Datei.INIDelete(Ini, "datensicherung", "dspath")
        ' A delete with no key removes the whole section.
        Datei.INIDelete(Ini, "Pfade")
        Assert.Equal("[datensicherung]|progstarts=2|", File.ReadAllText(Ini).Replace(vbCrLf, "|"))
    End Sub

End Class
