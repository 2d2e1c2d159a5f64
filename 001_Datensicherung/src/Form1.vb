Imports System.IO

''' <summary>
''' Hauptfenster: sichert den Datenordner mit Class_Zip in eine ZIP-Datei. Der Datenordner ist
''' DBPfad im Abschnitt [Pfade] der vermoegensbilanz.ini, sonst der Standardordner, in dem auch
''' die INI-Datei liegt.
''' </summary>
Public Class Form1

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Drei Parent-Schritte entfernen Firma, Produkt und Version, die CurrentUserApplicationData
        ' anhängt; übrig bleibt der Anwendungsdaten-Ordner des Benutzers.
        Dim MyProfile As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
        Dim MyAnwPfad As String = Path.Combine(Path.Combine(MyProfile.Parent.Parent.Parent.FullName, "elrador"), "Vermoegensbilanz")
        Dim Datei As New Class_Datei
        Dim ret As String = Datei.INIRead(Path.Combine(MyAnwPfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", "")
        If ret = "" Then
            lbl_DBPfad.Text = MyAnwPfad
        Else
            lbl_DBPfad.Text = ret
        End If
    End Sub

    Private Sub but_Sichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Sichern.Click
        ' 1 = Speicherort im Dialog wählen, 2 = ohne Dialog in den Zielordner, 3 = ohne Dialog in die Zieldatei
        Dim Art As Byte = 1
        If rad_Ordner.Checked Then Art = 2
        If rad_Datei.Checked Then Art = 3
        Dim ZIP As New Class_Zip
        ZIP.DatensicherungInZipDatei(Art, lbl_DBPfad.Text, txt_Ziel.Text, True, True, Nothing, chk_Kennwort.Checked)
        ZIP = Nothing
        ' Mono gibt die Fenster erst beim Schließen eines Dialogs wieder frei; Form_PW2 endet mit Hide.
        Me.Enabled = True
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

End Class
