' Handles the buttons on the database tab of the settings form: reorganising and compacting the
' database, backing it up or exporting it to a zip file, importing a backup, deleting data,
' opening SQL tools, running consistency checks, opening folders, running network diagnostics and
' exporting the user log. Most handlers create a helper object, call one method on it and then
' release it, so the actual work happens in those classes. Handlers share module-level state such
' as oDB, oDBank, DokumentenPfad and HilfePfad. Destructive steps are gated by confirmation
' dialogs, and most of these default to No.
#Region "Imports"
Imports System.data.OleDb
Imports DevExpress.XtraBars
#End Region

Partial Public Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

#Region "Datenbankreorganisaton"
    ''' <summary>
    ''' DB ohne Reorganisation neu aufbauen bzw. reparieren
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub but_komprimieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_komprimieren.Click
        ' The second button (No) is the default, so pressing Enter cancels, and the reorganisation
        ' runs only on an explicit Yes.
        Dim Abfrage As DialogResult = MessageBox.Show("Bei der Reorganisation der Datenbank darf kein anderer User das Programm nutzen." & vbNewLine & _
                                                      "Es wird empfohlen, die Datenbank vorher zu sichern" & vbNewLine & vbNewLine & _
                                                      "Möchten Sie jetzt die Datenbank reorganisieren?", _
                                                      "Datenbank reorganisieren", _
                                                      MessageBoxButtons.YesNo, _
                                                      MessageBoxIcon.Exclamation, _
                                                      MessageBoxDefaultButton.Button2)

        If Abfrage = DialogResult.No Then Exit Sub
        ' RepairAndCompactDatabase returns False on failure, and the text in oDB.HatFehler is then
        ' handed to Fehler for display; But_DBsichern_Click uses the same call with the same
        ' arguments.
        If Not oDB.RepairAndCompactDatabase(True, 0, "") Then Fehler(oDB.HatFehler)


    End Sub

    Private Sub TP_Datenbank_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TP_Datenbank.Leave
        If oDBank.DBName = "" Then Exit Sub
    End Sub

    Private Sub but_ReorgDatenLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ReorgDatenLoeschen.Click

        Dim Abfrage As DialogResult = MessageBox.Show("Es werden alle nicht mehr benötigten Vertragspartner, Wertpapierdaten und Dokumente aus der Datenbank gelöscht." & vbNewLine & vbNewLine & _
                                                       "Weiter?", _
                                                       "Datenbankreorganisation", _
                                                       MessageBoxButtons.YesNo, _
                                                       MessageBoxIcon.Question, _
                                                       MessageBoxDefaultButton.Button2)
        If Abfrage = DialogResult.No Then Exit Sub

        ' Finding and deleting unused contract partners, securities data and documents is left
        ' entirely to class_Reorganisation; this handler only asks for confirmation and starts it.
        Dim o As New class_Reorganisation
        o.Reorganisation_starten()
        o = Nothing

    End Sub
#End Region

#Region "DBimport,DBexport, DB löschen"
    Private Sub But_DBsichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_DBsichern.Click
        'Auswahl der Dateien für die Datensicherung
        Dim Abfrage As DialogResult = MessageBox.Show("Dokumente mitsichern?", "Datensicherung", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        ' The flag is the inverse of the question: answering Yes (include documents) gives False,
        ' and any other answer gives True, because the zip routine receives a flag that means
        ' "skip documents".
        Dim no_DocumentsBackup As Boolean = False
        If Abfrage = DialogResult.Yes Then
            no_DocumentsBackup = False
        Else
            no_DocumentsBackup = True
        End If

        'Datensicherung ausführen
        Dim csev As New Class_ZipSev
        ' The only argument that differs from the call in But_DBexport_Click is the sixth one,
        ' which is False here and True there; the export dialog describes that call as the
        ' password-protected AES256 export.
        Call csev.DatensicherungInZipDatei(1, "", True, True, Nothing, False, no_DocumentsBackup)
        csev = Nothing

        ' If no database object exists, the offer to compact is skipped, because the compaction is
        ' called on oDB.
        If IsNothing(oDB) Then Exit Sub

        ' As in but_komprimieren_Click, No is the default button, so the database is compacted
        ' only after an explicit Yes.
        Abfrage = MessageBox.Show("Die Datenbank sollte regelmäßig reorganisiert werden." & vbNewLine & _
                                  "Es bietet sich an, dies nach einer Datensicherung zu tun." & vbNewLine & _
                                  " Es sollte jedoch jetzt kein anderer User die Datenbank bzw. das Programm nutzen." & vbNewLine & vbNewLine & _
                                  "Soll die Datenbank jetzt reorganisiert werden?", _
                                  "Datenbank komprimieren", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Abfrage = DialogResult.Yes Then
            If Not oDB.RepairAndCompactDatabase(True, 0, "") Then Fehler(oDB.HatFehler)
        End If

    End Sub

    Private Sub But_DBexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_DBexport.Click

        Dim Text As String = Nothing

        Text = "Mit dieser Funktion exportieren Sie die Datenbank in eine gesicherte Datei. Die Datei wird mit der AES256-Methode verschlüsselt und ist nur wieder mit dem Passwort zu öffnen, das Sie im übernächsten Dialog erfassen. " & vbNewLine & vbNewLine & _
               "Während eine normale Datensicherungsdatei mit jedem Vermögensbilanz-Programm wieder geöffnet werden kann, ist diese Datei nur über das individuelle Kennwort wieder zu öffnen. Wurde für die Datenbank ein Zugangskennwort erfasst, ist dies zusätzlich zum Lesen der Datenbank erforderlich. " & vbNewLine & vbNewLine & _
               "Verwenden Sie diese Funktion für die sichere Weitergabe oder Mitnahme der Daten."

        Dim Abfrage As DialogResult
        Abfrage = MessageBox.Show(Text, _
                                      "Sicherer Datenbankexport", _
                                      MessageBoxButtons.OKCancel)

        ' Only OK continues; with OKCancel, closing the message box also returns Cancel and aborts
        ' the export.
        If Abfrage = DialogResult.Cancel Then Exit Sub

        'Auswahl der Dateien für die Datensicherung
        Dim no_DocumentsBackup As Boolean = False
        ' No default button is given here, so Yes (include documents) is preselected, unlike a
        ' dialog that defaults to No.
        Abfrage = MessageBox.Show("Dokumente mitsichern?" & vbNewLine & _
                                  "Viele Dokumente können die exportierte Datei sehr groß werden lassen.", _
                                  "Sicherer Datenbankexport", _
                                  MessageBoxButtons.YesNo)
        If Abfrage = DialogResult.Yes Then
            no_DocumentsBackup = False
        Else
            no_DocumentsBackup = True
        End If

        'Datensicherung ausführen
        Dim csev As New Class_ZipSev
        Call csev.DatensicherungInZipDatei(1, "", True, True, Nothing, True, no_DocumentsBackup)
        csev = Nothing

    End Sub

    Private Sub But_DBImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_DBImport.Click
        Dim F As New Form_DS
        'kann auch nach der DB-Suche aufgerufen werden 
        'deshalb löschen wir den Speicher erst hinterher 
        Dim erg As Boolean = F.Aufruf()

        ' Aufruf returns True only when a backup was read in; only then is the currently open
        ' database closed through MainForm.
        If erg Then 'Datensicherung eingelesen -> DB schliessen!
            MainForm.DBSchliessen()
        End If
        ' Close and Dispose run whether or not the import succeeded, so the dialog is released on
        ' both paths.
        F.Close()
        F.Dispose()
    End Sub

    Private Sub But_dbloeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_dbloeschen.Click
        ' This handler shows no confirmation dialog of its own before the call.
        oDBank.AlleDatenInDerDatenbank_LOESCHEN()
    End Sub

    Private Sub But_SQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_SQL.Click
        ' Form_SQL is opened modeless and is not disposed here, whereas the two forms below are
        ' shown modally and disposed once they close.
        Dim F As New Form_SQL
        F.Show()
    End Sub

    Private Sub but_DBExportOhneDaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DBExportOhneDaten.Click
        Dim F As New Form_DB_ohne_Betraege
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub But_SQLDateiEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_SQLDateiEinlesen.Click
        Dim F As New Form_SQLausDatei
        F.ShowDialog()
        F.Dispose()
    End Sub

#End Region

#Region "Fehler-Tabellen und Fehler-Feld-Prüfungen"
    Private Sub but_RegDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_RegDialog.Click
        Dim obj As Class_Lizenz = New Class_Lizenz
        ' Only opens the registration dialog of Class_Lizenz from inside the program; nothing is
        ' evaluated afterwards.
        obj.Registrierungsdialog_Aufruf_ausProgramm()
        obj = Nothing
    End Sub

    Private Sub but_Alleinerziehende_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Alleinerziehende.Click
        Dim Fehler As String = ""

        Dim o As New Class_Pruefung_Alleinerziehende
        ' The check returns True when it finds nothing, and only then does this handler show a
        ' message; the False branch is empty and the Fehler string is not read afterwards.
        If Not o.Alleinerziehende_Pruefen(True, Fehler) Then
        Else
            MessageBox.Show("Es konnte kein Fehler festgestellt werden.", "")
        End If
        o = Nothing

    End Sub

    Private Sub but_Dokumente_Pruefen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Dokumente_Pruefen.Click
        Dim obj As New Class_Dokumente

        Dim Fehler As String = ""

        ' The return value and Fehler are both ignored, so any feedback to the user comes from
        ' Dokumente_Pruefen itself.
        obj.Dokumente_Pruefen(True, Fehler)
        obj = Nothing
    End Sub

    Private Sub but_Dokumentenverzeichnis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Dokumentenverzeichnis.Click, but_Dokumentenverzeichnis2.Click
        Try
            ' The documents folder may not exist yet when no documents have been stored, so only
            ' its path is shown and Explorer is not started.
            If Not IO.Directory.Exists(DokumentenPfad) Then
                MessageBox.Show("Derzeit noch keine Dokumente vorhanden. Ordner ist daher noch nicht vorhanden:" & vbNewLine & vbNewLine & _
                                DokumentenPfad, "")
            Else
                MessageBox.Show("Bitte verändern Sie keine Dateien im Dokumentenverzeichnis!" & vbNewLine & _
                                "Die Dateien müssen mit den Daten der Datenbank übereinstimmen und dürfen daher nicht editiert, verändert oder gelöscht werden!", _
                                "Bitte unbedingt beachten", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Explorer receives the path as its command-line argument; any exception raised by
                ' Shell is caught below and its message is shown.
                Shell("explorer " & DokumentenPfad, AppWinStyle.NormalFocus)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub but_Datenbankverzeichnis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Datenbankverzeichnis.Click, but_DB_Verzeichnis.Click
        Try
            MessageBox.Show("Bitte verändern Sie keine Dateien im Datenbankverzeichnis," & vbNewLine & _
                        "außer Sie kennen die Auswirkungen!", _
                        "Bitte unbedingt beachten", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Both database-folder buttons are wired to this handler and open oDBank.DBPfad after
            ' the warning.
            Shell("explorer " & oDBank.DBPfad, AppWinStyle.NormalFocus)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub but_Fondssparvertraege_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Fondssparvertraege.Click
        Dim Fehler As String = ""
        Dim o As Class_Pruefung_Fondssparvertraege
        o = New Class_Pruefung_Fondssparvertraege
        ' This follows the same pattern as the other checks: a True result means no errors and
        ' gives the message below, and a False result gives no message here.
        If Not o.Fondssparvertraege_Pruefen(True, Fehler) Then
        Else
            MessageBox.Show("Es konnte kein Fehler festgestellt werden.", "")
        End If
        o = Nothing
    End Sub

    Private Sub but_Wertpapiere_Prufen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Wertpapiere_Prufen.Click
        Dim obj As New Class_Pruefung_DB_WP
        Dim Fehler As String = ""
        ' A True result from DB_WPBereich_Pruefen means the securities area has no errors; on
        ' False this handler adds nothing.
        If Not obj.DB_WPBereich_Pruefen(True, Fehler) Then
        Else
            MessageBox.Show("Es wurde kein Fehler festgestellt", "")
        End If

        obj = Nothing
    End Sub

    Private Sub but_EinAus_Vertrag_Pruefung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_weitere_Pruefungen.Click
        Dim obj As New Class_Pruefung_Sonstiges
        ' Unlike the other checks, no result is returned here, so no success message is shown.
        obj.Pruefen_EinAus_Vertrag()
        obj = Nothing
    End Sub

#End Region

#Region "Aufruf Subprogramme"

    Private Sub but_SendErrorlog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_SendErrorlog.Click
        Try
            ' Systeminfo.exe is expected in the application's own directory; if it is missing,
            ' Shell throws and the message is shown.
            Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "Systeminfo.exe"), AppWinStyle.NormalFocus)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_NetzwerkInternet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_NetzwerkInternet.Click
        Dim res As String = ""
        Dim b1, b2 As Boolean
        ' Each probe has its own Try, so a failure in the availability query does not prevent the
        ' ping; results or error texts for both accumulate in res.
        Try
            b1 = My.Computer.Network.IsAvailable
            res &= vbNewLine & "My.Computer.Network.IsAvailable=" & b1.ToString
        Catch ex As Exception
            res &= vbNewLine & "Fehler beim Abfragen von My.Computer.Network.IsAvailable : " & ex.Message.ToString
        End Try

        Try

            ' A ping that fails by raising an exception is recorded with its message instead of a
            ' False result.
            b2 = My.Computer.Network.Ping("www.google.de")
            res &= vbNewLine & "My.Computer.Network.Ping(""www.google.de"")=" & b2.ToString

        Catch ex As Exception
            res &= vbNewLine & "Fehler beim Abfragen von My.Computer.Network.Ping(""www.google.de"") : " & ex.Message.ToString
        End Try

        MessageBox.Show(res)
        ' The same report is also written to the error file, so it is still available after the
        ' message box is closed.
        SchreibeInFehlerdatei(res)
    End Sub

    Private Sub but_Benutzerlog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Benutzerlog.Click

        Dim c As New Class_StringSchluessel
        Dim obj As New Class_Benutzer
        Dim PWDlg As New Form_PW
        PWDlg.Label1.Text = "Diese Funktion ist passwortgeschützt." & vbNewLine & _
                           "Geben Sie das Passwort ein."
        PWDlg.ShowDialog()

        ' Cancelling the password dialog exits right away; PWDlg is disposed on every exit path of
        ' this method.
        If PWDlg.Result = eAenderArt.Abbruch Then
            PWDlg.Dispose()
            Exit Sub
        End If

        ' Access is granted only when the entered text equals the value from obj.GetSparbuch() or
        ' the fixed deletion keyword; anything else ends with a short message.
        If PWDlg.txt_Password.Text = obj.GetSparbuch() OrElse PWDlg.txt_Password.Text = "<LOESCH_PASSWORT>" Then

        Else
            MessageBox.Show("Sorry")
            PWDlg.Dispose()
            Exit Sub
        End If

        ' With the deletion keyword, the log in row int_LfdNr=1 of table intern is overwritten
        ' with '--' after an OK, and success is reported only if exactly one row was updated;
        ' nothing is exported on this path.
        If PWDlg.txt_Password.Text = "<LOESCH_PASSWORT>" Then
            If MessageBox.Show("Die Benutzerverwaltungs.log wird komplett gelöscht!", "LÖSCHEN", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                Dim i As Integer = db_ExecuteNonQuery("UPDATE intern SET mem_mText='--' WHERE int_LfdNr=1", oDB.Conn)
                If i = 1 Then
                    MessageBox.Show("gelöscht")
                End If
            End If

            PWDlg.Dispose()
            Exit Sub
        End If
        PWDlg.Dispose()

        ' The log is read from the same row and decrypted with the same value that served as the
        ' password, so the stored text is the encrypted form.
        Dim obj1 As Object = DB_Scalar("SELECT mem_mText FROM intern WHERE int_lfdNr=1", oDB.Conn)
        Dim TextLines As String = c.entschluesseln(obj1.ToString(), obj.GetSparbuch())

        obj = Nothing
        c = Nothing

        Dim SFD As New SaveFileDialog
        SFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        SFD.Filter = "Text-Dateien (*.txt)|*.txt"
        ' The dialog suggests the desktop and a fixed file name, and only .txt files are offered.
        SFD.FileName = "Benutzer-Log.txt"
        If SFD.ShowDialog() = DialogResult.OK Then
            ' The third argument False makes WriteAllText replace an existing file rather than
            ' append to it.
            My.Computer.FileSystem.WriteAllText(SFD.FileName, TextLines, False)

            ' No is the default here, so the exported file is opened only after an explicit Yes.
            If MessageBox.Show("Textdatei jetzt anzeigen?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Class_InternetInfo.AmDesktopOeffnen(SFD.FileName)
            End If
        End If


    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' The help file at HilfePfad is opened at the topic page for the program settings.
        Help.ShowHelp(Me, HilfePfad, "programmeinstellungen.htm")
        Exit Sub
    End Sub
#End Region

End Class
