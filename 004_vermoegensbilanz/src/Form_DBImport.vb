' Imports a database from a ZIP file in two stages. Choosing the ZIP pulls only exportinfo.txt out
' of it into the standard database folder, and the pipe-separated fields of that file fill in the
' name, version and date panels. Form-level fields carry state between the handlers: DBPfad is set
' on load, ZipPfadDatei and DBNameOE come from the chosen ZIP, and DBNameNeu holds the target .mdb
' name. That target name comes from the ZIP info, from the license version rules or from the save
' dialog. A successful ZIP read and a confirmed dialog choice both end in
' DatumsPruefungUndAnzeige, and the start button then passes everything to Class_ZipSev.
Imports System.IO
Public Class Form_DBImport

    ''' <summary>
    ''' Standard database folder, filled on load. While it is empty, choosing and reading a ZIP
    ''' return at once.
    ''' </summary>
    Dim DBPfad As String = ""
    Dim ZipPfadDatei As String = ""
    Dim NameErfasst As String = ""
    ''' <summary>
    ''' Target file name including the .mdb extension. It is cleared at the start of each ZIP read,
    ''' and while it is empty the import cannot be started.
    ''' </summary>
    Dim DBNameNeu As String = ""
    ''' <summary>
    ''' Database name from field 0 of exportinfo.txt. The import receives it as the export-side
    ''' name, next to the target name DBNameNeu.
    ''' </summary>
    Dim DBNameOE As String

    Private Sub Form_DBImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If DBPfad is still empty after this call, both but_zipDateiWahl_Click and
        ' ImportTextDatei_lesen exit at their first check.
        Call DBank.Ermittle_StdDBPfad(DBPfad)

    End Sub

    Private Sub but_zipDateiWahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_zipDateiWahl.Click
        '// Auswahl einer ZIP-Datei zum Import

        If DBPfad = "" Then Exit Sub

        Dim ofd As New OpenFileDialog
        ofd.Filter = "ZIP-Dateien (*.zip)|*.zip"
        ' The wildcard default name only pre-fills the dialog's name box; the filter above limits
        ' the listing to .zip files.
        ofd.FileName = "VB_DB_*.zip"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ZipPfadDatei = ofd.FileName
            Lbl_ZipPfadDatei.Text = ZipPfadDatei
            Cursor = Cursors.WaitCursor
            ' The wait cursor wraps only the extraction and parsing of the info file, not the
            ' import itself.
            Call ImportTextDatei_lesen()
            Cursor = Cursors.Default
        Else
            Exit Sub
        End If

    End Sub

    Private Sub ImportTextDatei_lesen()

        '// Holt die Exportinfos aus der Exportdatei-Datei

        If DBPfad = "" Then Exit Sub

        ' All displays and the target name are reset first, so a failed or rejected ZIP never
        ' leaves the values of an earlier ZIP behind.
        DBNameNeu = ""
        Lbl_Name.Text = ""
        lbl_DatumImportDB.Text = ""
        lbl_DatumImportDB.Tag = Nothing
        lbl_DatumDBAlt.Text = ""
        lbl_DatumDBAlt.Tag = Nothing
        Label_Versionspruefung.BackColor = Color.Empty
        LabelDatum.BackColor = Color.Empty
        GroupControlDatum.Visible = False
        GroupControlName.Visible = False
        GroupControl1.Visible = False

        Dim zipSev As New Class_ZipSev
        'Extrahiert die Datei exportinfo.txt aus der ZIP-Datei
        Dim iResult = zipSev.AusZipExtrahieren(ZipPfadDatei, DBPfad, "<ZIP-PASSWORT>", 2, "exportinfo.txt")

        '-1: ist ein Fehler beim Entpacken der Zip-Datei aufgetreten
        '0: pwd falsch
        If iResult = -1 Then
            ' No message is shown here and the ZIP label keeps its path, but DBNameNeu is empty
            ' from the reset above, so the start button still refuses the import.
            Exit Sub
        ElseIf iResult = 0 Then
            MessageBox.Show("Es handelt sich bei der Zip-Datei um eine ungültige Import-Datenbank." & vbNewLine & _
                            "Bitte wählen Sie eine andere Datei.", "Datenbankimport", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Lbl_ZipPfadDatei.Text = ""
            Exit Sub
        End If

        Try
            ' The info file is read from the database folder, because that is where the extraction
            ' above placed it.
            Dim dateiNamePfad As String = Path.Combine(DBPfad, "exportinfo.txt")
            Dim sSevlock As String = My.Computer.FileSystem.ReadAllText(dateiNamePfad)
            If sSevlock = "" Then
                MessageBox.Show("Es handelt sich bei der Zip-Datei um eine ungültige Import-Datenbank. Der Vorgang wird abgebrochen.", "Datenbankimport", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            ' The extracted info file is removed once its text is in memory, so it does not stay
            ' in the database folder.
            File.Delete(Path.Combine(DBPfad, "exportinfo.txt"))
            ' Fields 0 to 7 are read below by position. A file with fewer than eight fields raises
            ' an index error, which the Catch block reports.
            Dim Text() As String = sSevlock.Split("|")

            Dim NameImportiert As String = ""
            Dim Sev_Nr As Integer = -1, Sev_Version As Integer = -1, Pwd As String = ""
            Dim VersionProg As Integer = 0, VersionProg_Aktuell As Integer
            Dim Sevdate_DBExport As Date
            Dim Datum_DBErsetzen As Date

            DBNameOE = Text(0)  'DBName
            ' The name later becomes part of a path (DBPfad plus name plus .mdb), so a name with a
            ' character that is invalid in file names is rejected before any use.
            If DBNameOE.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                DBNameOE = ""
                MessageBox.Show("Es handelt sich bei der Zip-Datei um eine ungültige Import-Datenbank. Der Vorgang wird abgebrochen.", "Datenbankimport", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Lbl_ZipPfadDatei.Text = ""
                Exit Sub
            End If
            NameErfasst = Text(1) 'Name eingetragen
            NameImportiert = Text(2) 'NameReal registriert

            ' Non-numeric or non-date fields leave the defaults in place: -1 for the number and
            ' Date.MinValue for the dates.
            If IsNumeric(Text(3)) Then Sev_Nr = Text(3) 'SevNr
            If IsDate(Text(4)) Then Sevdate_DBExport = Text(4) 'SevDatum
            If IsDate(Text(5)) Then Datum_DBErsetzen = Text(5) 'DBErsetzonsdatum
            If M_Prog.IsSevlockRegistered Then
                '// Ermittelt die Sevlock-Version aus den ersten 3 Zeichen der UserOtherInfo
                If IsNumeric(Strings.Left(Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserOtherInfo), 3)) Then
                    ' The version is the number in the first three characters of the user info;
                    ' for example, "002..." gives 2. Non-numeric text or an unregistered program
                    ' gives 0.
                    Sev_Version = CInt(Strings.Left(Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserOtherInfo), 3))
                Else
                    Sev_Version = 0
                End If
            Else
                Sev_Version = 0
            End If
            Pwd = Text(6) 'Pwd
            ' The implicit conversion throws when field 7 is not numeric, and the Catch block
            ' handles that case.
            VersionProg = Text(7)
            VersionProg_Aktuell = DB.Class_DB_aktualisieren.DBVersion

            ' With version 2 or 3, the name "eigenedaten" (any letter case) leaves DBNameNeu
            ' empty, so the user must pick a name with but_DBWahl. Any other name is taken over as
            ' is.
            If Sev_Version = 2 Or Sev_Version = 3 Then
                If DBNameOE.ToLower = "eigenedaten" Then
                    GroupControlName.Visible = True
                    PanelDBName.Visible = True
                    Label_DBName.Text = ""
                    Label_DBName.Text &= "Registrierter Anwender der exportierenden Software:  " & NameImportiert & vbNewLine
                    Label_DBName.Text &= "Erfasster Name des Anwenders beim Export:               " & NameErfasst & vbNewLine
                    Label_DBName.Text &= vbNewLine
                    Label_DBName.Text &= "Mit welchem Namen soll die Datenbank importiert werden?" & vbNewLine & vbNewLine
                    DBNameNeu = ""

                Else
                    GroupControlName.Visible = True
                    PanelDBName.Visible = False
                    Label_DBName.Text = ""
                    Label_DBName.Text &= "Name der Export-Datenbank wird übernommen:  " & DBNameOE & ".mdb" & vbNewLine
                    If File.Exists(Path.Combine(DBPfad, DBNameOE & ".mdb")) Then
                        Label_DBName.Text &= "Datenbank ist bereits vorhanden und wird überschrieben." & vbNewLine
                    Else
                        Label_DBName.Text &= "Datenbank wird neu angelegt." & vbNewLine
                    End If
                    Lbl_Name.Text = ""
                    DBNameNeu = DBNameOE & ".mdb"
                End If
            End If

            ' Versions below 2 always import into EigeneDaten.mdb. Versions above 3 match neither
            ' block, so DBNameNeu stays empty until a name is chosen.
            If Sev_Version < 2 Then
                PanelDBName.Visible = False
                Label_DBName.Text = ""
                Label_DBName.Text &= "Registrierter Anwender der exportierenden Software:  " & NameImportiert & vbNewLine
                Label_DBName.Text &= "Erfasster Name des Anwenders beim Export:               " & NameErfasst & vbNewLine
                Label_DBName.Text &= vbNewLine
                Label_DBName.Text &= "Importieren Sie nur, wenn das die richtige Importdatei ist." & vbNewLine
                Label_DBName.Text &= "Die derzeit aktive Datenbank wird mit dem Import GELÖSCHT!" & vbNewLine
                Label_DBName.Text &= "(Erstellen Sie ggf. vor dem Import noch eine Datensicherung)" & vbNewLine
                Label_DBName.Text &= "Import-DB: EigeneDaten.mdb"
                GroupControlName.Visible = True
                DBNameNeu = "EigeneDaten.mdb"
            End If

            ' Lets pending paint messages run so the panels shown above appear before the version
            ' text is built.
            Application.DoEvents()
            GroupControl1.Visible = True
            Label_Versionspruefung.Text = ""
            Label_Versionspruefung.Text &= "Datenbankversion dieses Programmes: " & VersionProg_Aktuell.ToString & vbNewLine
            Label_Versionspruefung.Text &= "Datenbankversion Prog der Import-DB:   " & VersionProg.ToString & vbNewLine
            ' Example: if this program has version 12, an export with version 13 is refused and
            ' the target name is cleared, while an export with version 11 only gets the yellow
            ' warning.
            If VersionProg_Aktuell < VersionProg Then
                MessageBox.Show("Die Version der zu importierenden Datenbank ist größer als die Version des aktuellen Programmes." & vbNewLine & _
                                "Der Import wird nicht durchgeführt, da dieses Programm keine Datenbank höherer Version verwenden kann.", "Versionskonflikt", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Lbl_ZipPfadDatei.Text = ""
                DBNameNeu = ""
                Exit Sub

            ElseIf VersionProg_Aktuell > VersionProg Then
                Label_Versionspruefung.Text &= vbNewLine
                Label_Versionspruefung.Text &= "Die Version der zu importierenden Datenbank ist kleiner als die Version des aktuellen Programmes. "
                Label_Versionspruefung.Text &= "Bitte beachten Sie, dass die Datenbank bei einem Import auf die aktuelle Version angehoben wird, "
                Label_Versionspruefung.Text &= "dann aber nicht mehr in das Export-Programm importiert werden kann. "
                Label_Versionspruefung.Text &= "BITTE IMPORTIEREN SIE DIE DATENBANK NUR DANN, WENN DIESE AUSSCHLIESSLICH IN PROGRAMME MIT DER HÖHEREN VERSION VERWENDET WIRD!"
                Label_Versionspruefung.BackColor = color.LightYellow
            End If

            'Datenbank-Datum der Importdatei
            GroupControlDatum.Visible = True
            lbl_DatumImportDB.Text = Sevdate_DBExport.ToString & vbNewLine
            ' The date is kept in Tag for the later comparison. A missing export date stays
            ' Date.MinValue, which makes the comparison skip the warning.
            lbl_DatumImportDB.Tag = Sevdate_DBExport

            'Datumskonfliktprüfung durchführen
            Call DatumsPruefungUndAnzeige()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler beim Auslesen der 'exportinfo.txt' aufgetreten. Class_ZipSev.vb > DatenbankImportAusZipDatei")
            Lbl_ZipPfadDatei.Text = ""
            Exit Sub
        End Try

    End Sub


    Private Sub but_DBWahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_DBWahl.Click
        '// Dient der Auswahl einer Datenbank, durch die importiert werden soll
        '// oder zur Anlage einer neuen Datenbank

        Dim ofd As New SaveFileDialog
        Dim stdDBPfad As String = ""

        Call DBank.Ermittle_StdDBPfad(stdDBPfad)
        ofd.InitialDirectory = stdDBPfad
        ofd.Filter = "Access-Datenbanken (*.mdb)|*.mdb"
        ofd.Title = "Bitte Importdatenbank wählen oder neuen Namen festlegen"
        ofd.FileName = ""
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Tag keeps the full chosen path and Text keeps only the base name. The folder the
            ' user picked is not stored in DBNameNeu, and later steps combine the name with
            ' DBPfad.
            Lbl_Name.Tag = ofd.FileName
            Lbl_Name.Text = Path.GetFileNameWithoutExtension(Lbl_Name.Tag)
            Application.DoEvents()
        Else
            DBNameNeu = ""
            Exit Sub
        End If

        ' A file in the program's own folder is refused, and the label, its Tag and the target
        ' name are all cleared so no partial choice remains.
        If Path.GetDirectoryName(Lbl_Name.Tag.ToString) = My.Application.Info.DirectoryPath Then
            MessageBox.Show("Auswahl aus dem Programmverzeichnis ist nicht möglich.", "Datenbank öffnen", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Lbl_Name.Text = ""
            Lbl_Name.Tag = Nothing
            DBNameNeu = ""
            Exit Sub
        End If

        ' Overrides any name set while reading the ZIP, so the last confirmed dialog choice wins.
        DBNameNeu = Lbl_Name.Text & ".mdb"

        'Datumskonfliktprüfung durchführen
        Call DatumsPruefungUndAnzeige()

    End Sub

    ''' <summary>
    ''' Compares the last write time of the existing target file with the export date from the ZIP
    ''' and shows a yellow warning when the existing file is newer.
    ''' </summary>
    Private Sub DatumsPruefungUndAnzeige()
        '// Prüft die Datumskonflikte und zeigt das Ergebnis an

        LabelDatum.Text = ""
        LabelDatum.BackColor = Color.Empty
        lbl_DatumDBAlt.Text = ""
        lbl_DatumDBAlt.Tag = Nothing
        LabelDatum.Text = ""

        Try

            'Datenbank-Datum der bereits vorhandenen Datenbank (wenn diese vorhanden ist)
            If DBNameNeu = "" Then
                Exit Sub
            End If

            ' Date Nothing is Date.MinValue, so the test below is true only when the file exists.
            Dim AlteDatenbankDatum As Date = Nothing
            Dim FileInfo As New FileInfo(Path.Combine(DBPfad, DBNameNeu))

            If FileInfo.Exists = True Then
                AlteDatenbankDatum = FileInfo.LastWriteTime
            End If

            If AlteDatenbankDatum > Date.MinValue Then
                lbl_DatumDBAlt.Text = AlteDatenbankDatum.ToString
                lbl_DatumDBAlt.Tag = AlteDatenbankDatum
            Else
                lbl_DatumDBAlt.Text = ""
                lbl_DatumDBAlt.Tag = Nothing
            End If

            ' Both Tags must hold real dates. If the target file does not exist or the export date
            ' was missing, no warning is shown.
            If (IsDate(lbl_DatumImportDB.Tag) AndAlso (lbl_DatumImportDB.Tag > Date.MinValue)) _
                And (IsDate(lbl_DatumDBAlt.Tag) AndAlso (lbl_DatumDBAlt.Tag > Date.MinValue)) Then

                Dim SevDatum_DBAlt As Date = CDate(lbl_DatumDBAlt.Tag)
                Dim SevDatum_DBImport As Date = CDate(lbl_DatumImportDB.Tag)
                ' One minute of tolerance. Example: with an export time of 10:03, an existing file
                ' written at 10:05 triggers the warning (10:05 > 10:04), but one written at
                ' 10:03:30 does not.
                If SevDatum_DBAlt > SevDatum_DBImport.AddMinutes(1) Then
                    LabelDatum.Text = "Das Datum der letzten Änderung der bestehenden Datenbank ist aktueller als das Datum der Importdatenbank. "
                    LabelDatum.Text &= "Bitte starten Sie den Import nur, wenn Sie sich sicher sind, dass Sie die bestehende Datenbank durch die Importdatenbank überschreiben möchten."
                    LabelDatum.BackColor = Color.LightYellow
                End If
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_DBImport > DatumsPruefungUndAnzeige")
        End Try

    End Sub

    Private Sub txt_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        '// Es können nur Buchstaben, Zahlen, Leerzeichen, Minus und Unterstrich eingegeben werden

        Select Case Asc(e.KeyChar)
            Case 45, 48 To 57 'Minus, Zahlen
            Case 65 To 90, 97 To 122 'Buchstaben GROSS/klein
            Case 95 'Unterstrich
            Case 32, 228, 196, 246, 214, 252, 220
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub but_ImportOrdner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ImportOrdner.Click
        '// Öffnet den Ordner der Importdatei

        Try

            If ZipPfadDatei = "" Then Exit Sub

            ' If the ZIP still exists, Explorer opens with the file selected; if only its folder
            ' is left, that folder is opened instead.
            If File.Exists(ZipPfadDatei) Then
                SelectFile(ZipPfadDatei)
            ElseIf Directory.Exists(Path.GetDirectoryName(ZipPfadDatei)) Then
                Class_InternetInfo.AmDesktopOeffnen(Path.GetDirectoryName(ZipPfadDatei))
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_DBExport > But_ImportOrdner_click")
        End Try

    End Sub

    Sub SelectFile(ByVal What As String)
        ' The path is wrapped in quotes so that paths with spaces reach Explorer as one argument,
        ' and /select highlights the file.
        Shell("explorer /e,/select,""" & What & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub but_ImportStarten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ImportStarten.Click
        '// Startet die Datenbank-Import aus ZIP-Datei

        If Trim(Lbl_ZipPfadDatei.Text) = "" Then
            MessageBox.Show("Sie haben keine Importdatei gewählt.", "", MessageBoxButtons.OK)
            Exit Sub
        End If

        If DBNameNeu = "" Then
            MessageBox.Show("Sie haben keinen Datenbanknamen erfasst.", "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim zipSev As New Class_ZipSev

        Cursor = Cursors.WaitCursor

        ' Passes the ZIP path, the export-side name, the chosen target name and the hint label to
        ' the import.
        Call zipSev.DatenbankImportAusZipDatei(ZipPfadDatei, DBNameOE, DBNameNeu, LabelHinweis)

        Cursor = Cursors.Default

        zipSev = Nothing

    End Sub

    Private Sub but_schliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Close()
    End Sub

End Class
