' Lets the user add, view, edit or remove a document record tied to a contract or customer, with a
' file that is chosen, scanned or only linked. The constructor stores the mode and sets up the
' controls for it. It loads the stored record for every mode except Neu. but_OK_Click validates
' the input, copies the file into the document folder (Neu) or deletes it (Loeschen), and then
' saves through oDok. Values move between the controls and their Tag properties through
' oForm.STEtoTag and oForm.TagToSTE. The caller reads GetResult after the form hides itself.
Option Strict On

Imports vermoegensbilanz.M_Prog


Public Class Form_Dokument


    ''' <summary>
    ''' oForm is bound to this form; its FormStarten, ControlsSperren, TagToSTE and STEtoTag calls
    ''' drive the generic control handling used below.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)

    Dim ID As Guid
    Dim ID_Vertrag As Guid

    Dim AenderArt As eAenderArt
    ''' <summary>
    ''' Result stays Abbruch unless but_OK_Click runs to its end, so cancelling or a failed save
    ''' both report Abbruch to the caller.
    ''' </summary>
    Dim Result As eAenderArt = eAenderArt.Abbruch

    Dim DR As DataRow

    ''' <summary>
    ''' Pfad holds the full path of the chosen or scanned file until DateiKopieren replaces it with
    ''' just the file name of the copy; for loaded records it is the stored PfadDatei.
    ''' </summary>
    Dim Pfad As String
    ''' <summary>
    ''' Set after a successful scan so the error paths in but_OK_Click keep the file choice locked.
    ''' </summary>
    Dim Scan As Boolean = False

    Dim oDok As New cDokumente

    Dim anKunde As Boolean

#Region "Konstruktor"
    ''' <summary>
    ''' The contract ID and anKunde are taken from the arguments only in Neu mode; the other modes
    ''' read them from the stored record in Daten_laden.
    ''' </summary>
    Friend Sub New(ByVal AenderArt As eAenderArt, ByVal ID_ As Guid, ByVal ID_Vertrag1 As Guid, ByVal anKunde1 As Boolean) 'Hinzufügen

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        Me.AenderArt = AenderArt
        Me.ID = ID_
        If Me.AenderArt = eAenderArt.Neu Then
            Me.ID_Vertrag = ID_Vertrag1
            Me.anKunde = anKunde1
        End If

        oForm.FormStarten()
        Startvalidierung() '(TextBox.MaxLength setzen)
        ListenLaden()

        ' Each mode locks or hides a different set of controls; Aendern keeps the texts editable
        ' but forbids changing the file or its link type.
        Select Case AenderArt
            Case eAenderArt.Lesen
                oForm.ControlsSperren(True)
                Label6.Visible = False
                but_TextdokumentAnlegen.Enabled = False
            Case eAenderArt.Aendern
                but_DateiWaehlen.Enabled = False
                chk_Verknuepfung.Enabled = False
                But_anzeigen.Enabled = False
                Label6.Visible = False
                but_TextdokumentAnlegen.Enabled = False
            Case eAenderArt.Neu
                Me.Text &= " | neu anlegen"
                but_Scannen.Enabled = True
                Dim OSVersion As String = String.Empty
                ' The scan button stays hidden whenever the version reported by GetOSVersion is
                ' below 8.
                If New Class_PC_BS_USER().GetOSVersion(OSVersion) < 8 Then
                    but_Scannen.Visible = False
                End If

            Case eAenderArt.Loeschen
                Me.Text &= " | entfernen"
                oForm.ControlsSperren(True)
                Label6.Visible = False
                but_DateiWaehlen.Enabled = False
                lbl_loeschen.Visible = True
                but_TextdokumentAnlegen.Visible = False
        End Select

        ' A new document has no record to read yet.
        If AenderArt <> eAenderArt.Neu Then
            Daten_laden()
        End If

        Labelgroesse.Text = ""

    End Sub

    'Validation der Textboxes (z.B.Textbox Max.lenghts)
    Private Sub Startvalidierung()
        txt_Bezeichnung.MaxLength = 50
    End Sub

    'Liste laden
    Private Sub ListenLaden()

        Com_Art.Items.Add("Vertrag, Police")
        Com_Art.Items.Add("Vertragsänderung")
        Com_Art.Items.Add("Rechnung")
        Com_Art.Items.Add("Kontoauszug")
        Com_Art.Items.Add("Korrespondenz")
        Com_Art.Items.Add("Gesprächsnotiz")
        Com_Art.Items.Add("sonstiges")

    End Sub
#End Region

#Region "Daten Laden/Speichern/Löschen"

    Private Sub Daten_laden()

        If AenderArt = eAenderArt.Neu Then Exit Sub

        ' Record values go into the controls' Tag properties first; TagToSTE then moves them into
        ' the controls.
        oDok.DatenLesenAusDB(ID)
        With oDok
            Com_Art.Tag = .Art
            txt_Bezeichnung.Tag = .Bezeichnung
            chk_Verknuepfung.Tag = .Verknuepfung
            lbl_PfadDatei.Tag = .PfadDatei
            Pfad = .PfadDatei
            dtp_Datum.Tag = .Datum
            ID_Vertrag = .Vertrag
            anKunde = .anKunde
        End With

        oForm.TagToSTE()
        ' Set after TagToSTE so the label shows the shortened path while Pfad keeps the full one.
        lbl_PfadDatei.Text = CompactPath(oDok.PfadDatei, Me.lbl_PfadDatei)

    End Sub

    'Textdokument erstellen
    Private Sub but_TextdokumentAnlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_TextdokumentAnlegen.Click

        Try
            System.Diagnostics.Process.Start("write.exe")
        Catch ex As Exception
            Fehler(ex, "Fehler beim Aufruf der 'write.exe'")
        End Try

    End Sub

    Private Sub but_Scannen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Scannen.Click

        ' This local Pfad shadows the field; the field is only overwritten when the scan succeeds.
        Dim Pfad As String = String.Empty

        With New Class_Scanner

            If .Scannen_ok(Pfad) Then
                lbl_PfadDatei.Text = CompactPath(Pfad, Me.lbl_PfadDatei)

                Me.Pfad = Pfad
                ' A scanned file is always copied, never linked, so the link box is cleared and
                ' locked along with the other ways to pick a file.
                chk_Verknuepfung.Checked = False
                chk_Verknuepfung.Enabled = False
                but_DateiWaehlen.Enabled = False
                but_Scannen.Enabled = False
                txt_Bezeichnung.Text = ""
                Scan = True
            End If

        End With

    End Sub

    'Datei auswählen
    Private Sub but_DateiWaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DateiWaehlen.Click

        Dim D As New OpenFileDialog

        ' If Pfad is not a valid path, the error is ignored and the dialog opens in its default
        ' folder.
        Try
            If lbl_PfadDatei.Text <> "" Then
                D.InitialDirectory = IO.Path.GetDirectoryName(Pfad)
            End If
        Catch ex As Exception
        End Try

        D.Filter = "Alle Dateien(*.*)|*.*"
        If D.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbl_PfadDatei.Text = CompactPath(D.FileName, Me.lbl_PfadDatei)
            Pfad = D.FileName
            If txt_Bezeichnung.Text = "" Then
                txt_Bezeichnung.Text = IO.Path.GetFileNameWithoutExtension(D.FileName)
            End If

            Dim fi As IO.FileInfo = New IO.FileInfo(D.FileName)
            ' Example: 51,200 bytes gives 0.0488 MB, rounded to 0.0, so "50.0 KB" is shown;
            ' 3,500,000 bytes gives "3.3 MB".
            Dim Groesse_MB As Double = Math.Round(fi.Length / 1024 / 1024, 1)
            If Groesse_MB <= 0 Then
                Labelgroesse.Text = Math.Round(fi.Length / 1024, 1).ToString("0.0") & " KB"
            Else
                Labelgroesse.Text = Groesse_MB.ToString("0.0") & " MB"
            End If

            ' CLng rounds to the nearest whole number, so 10.6 MB becomes 11 and triggers the
            ' warning, while 10.4 MB becomes 10 and does not.
            If CLng(fi.Length / 1024 / 1024) > 10 Then
                MessageBox.Show("Die Datei ist sehr groß:  " & Labelgroesse.Text & vbCrLf & _
                                "Importieren Sie möglichst kleinere Dateien, da die Datensicherungsdateien sonst sehr groß werden können.", _
                                "Hinweis")
            End If

            txt_Bezeichnung.Focus()
        End If

    End Sub

    'Daten im Formular auf die Variabeln und/oder Properties
    'Property zuweisen, Validierung, Verarbeitung, Datensätze speichern, ...
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        ' Everything is locked while the click is processed; each failure path below unlocks it
        ' again.
        oForm.ControlsSperren(True)

        but_OK.Enabled = False
        but_DateiWaehlen.Enabled = False
        But_anzeigen.Enabled = False
        but_Abbrechen.Enabled = False

        ' Deletion skips validation because the fields are not changed.
        If AenderArt <> eAenderArt.Loeschen Then
            ' Validation and saving work on the Tag values, so they are refreshed from the
            ' controls first.
            oForm.STEtoTag()
            If Validierung() = False Then
                oForm.ControlsSperren(False)
                but_OK.Enabled = True
                but_DateiWaehlen.Enabled = True
                But_anzeigen.Enabled = True
                but_Abbrechen.Enabled = True

                ' After a scan or in change mode, the file choice must stay locked even though the
                ' lines above re-enabled it.
                If Scan = True OrElse AenderArt = eAenderArt.Aendern Then
                    chk_Verknuepfung.Enabled = False
                    but_DateiWaehlen.Enabled = False
                    but_Scannen.Enabled = False
                End If

                Exit Sub
            End If
        End If

        If AenderArt = eAenderArt.Neu Then
            LabelHinweis.Visible = True
            ' Lets the hint label paint before the copy, which can take a while for large files.
            Application.DoEvents()
            If DateiKopieren() = False Then
                oForm.ControlsSperren(False)
                but_OK.Enabled = True
                but_DateiWaehlen.Enabled = True
                But_anzeigen.Enabled = True
                but_Abbrechen.Enabled = True
                LabelHinweis.Visible = False
                If Scan = True Then
                    chk_Verknuepfung.Enabled = False
                    but_DateiWaehlen.Enabled = False
                    but_Scannen.Enabled = False
                End If
                Exit Sub
            End If
        End If

        ' A file that cannot be deleted only produces a warning; the record is still removed.
        If AenderArt = eAenderArt.Loeschen Then
            If DateiLoeschen() = False Then
                MessageBox.Show("Datei konnte effektiv im Dateisystem nicht gelöscht werden.", _
                                "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ' If saving fails, a file just copied for a new record is deleted again and the form hides
        ' with Result still Abbruch.
        Try
            DatenSpeichernInDB()
        Catch
            If AenderArt = eAenderArt.Neu Then DateiLoeschen()
            LabelHinweis.Visible = False
            Me.Hide()
            Exit Sub
        End Try

        Result = AenderArt
        LabelHinweis.Visible = False

        Me.Hide()
    End Sub

    'Validation
    Private Function Validierung() As Boolean
        ' Every Exit Function returns False; Pruefe_Text reports a failure by returning a
        ' non-empty message.
        Dim Erg As Boolean = False
        With New Validierung1

            '------------
            If .Pruefe_Text(lbl_PfadDatei, True, 1, 255) <> "" Then Exit Function
            ' The label may show a shortened path, so the real path length is checked separately
            ' against the 255-character limit.
            If Pfad.Length > 255 Then
                Validierungsfehler(lbl_PfadDatei, eValitype_.Text, "Dateipfad", "Pfad ist länger als 255 Zeichen und kann daher nicht gespeichert werden.")
                Exit Function
            End If

            '------------
            If .Pruefe_Text(Me.txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function

            '------------
            If .Pruefe_Text(Me.Com_Art, False, 1, 20) <> "" Then Exit Function

            Erg = True
        End With

        Return Erg
    End Function

    'Daten in die Datenbank speichern
    Private Sub DatenSpeichernInDB()

        Try
            With oDok
                ' The Tag values come from STEtoTag in but_OK_Click, not from the controls
                ' directly.
                .Art = CStr(Com_Art.Tag)
                .Bezeichnung = CStr(txt_Bezeichnung.Tag)
                .Datum = CDate(dtp_Datum.Tag)
                .PfadDatei = Pfad
                .Verknuepfung = CBool(chk_Verknuepfung.Tag)
                .Vertrag = ID_Vertrag
                .anKunde = anKunde
            End With

            oDok.DatenSpeichernInDB(AenderArt)

        Catch ex As Exception
            Fehler(ex, "Form_Dokument > DatenSpeichernInDB")
            ' The connection is closed before rethrowing so the caller's Catch can clean up the
            ' copied file.
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Throw
        End Try

    End Sub

    Private Function DateiKopieren() As Boolean

        ' A linked document stays at its original location, so there is nothing to copy.
        If chk_Verknuepfung.Checked = True Then Return True
        Dim Result As Byte
        Dim Fehlermeldung As String = ""
        Dim NeuerPfad As String = ""

        Result = Dokument_kopieren_in_DokuPfad(Pfad, NeuerPfad)

        ' A non-zero code is an error; code 3 returns the error text in NeuerPfad, and code 4
        ' fails without a message.
        If Result > 0 Then

            Select Case Result
                Case 1 : Fehlermeldung = "Es wurde kein Pfad übergeben."
                Case 2 : Fehlermeldung = "Datei wurde nicht gefunden."
                Case 3 : Fehlermeldung = "Es ist ein Fehler aufgetreten: " & NeuerPfad
                    NeuerPfad = ""
                Case 4 : Fehlermeldung = ""
                Case 5 : Fehlermeldung = "Fehler bei der Erstellung der Dateibezeichnung. Evtl. wurde " & _
                                         "diese Datei bereits häufig importiert." & vbNewLine & vbNewLine & _
                                         "Evtl. müssen Sie die Datei zuerst umbenennen."
            End Select

            If Fehlermeldung <> "" Then
                MessageBox.Show(Fehlermeldung, "Anbindung der Datei war nicht möglich", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False

        Else
            ' Only the file name of the copy inside the document folder is stored, not its full
            ' path.
            Pfad = IO.Path.GetFileName(NeuerPfad)
            Return True
        End If

    End Function

    Private Function DateiLoeschen() As Boolean
        ' Linked files belong to the user's own folders and are never deleted here.
        If chk_Verknuepfung.Checked = True Then Return True
        Return Dokument_Loeschen(Pfad)
    End Function

#End Region

#Region "Focus"

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Read by the caller after the form has hidden itself.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

#End Region

    Private Sub But_anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_anzeigen.Click

        Try

            ' New and linked documents hold a full path that opens directly; stored copies hold
            ' only a file name and go through Dokument_aufrufen.
            If AenderArt = eAenderArt.Neu OrElse chk_Verknuepfung.Checked = True Then
                Class_InternetInfo.AmDesktopOeffnen(Pfad)
            Else
                Dokument_aufrufen(Pfad, False)
            End If

        Catch ex As Exception
            MessageBox.Show("Datei kann nicht angezeigt werden.", "", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub lbl_PfadDatei_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label10.TextChanged, lbl_PfadDatei.TextChanged
        ' Viewing is possible only while a path is shown.
        If lbl_PfadDatei.Text.Length > 0 Then But_anzeigen.Enabled = True Else But_anzeigen.Enabled = False
    End Sub

    ''' <summary>Kürzt einen Pfad mit "...", bis er in die Breite des Labels passt; der Dateiname bleibt.</summary>
    Private Function CompactPath(ByVal Pfad As String, ByVal lbl As Label) As String
        ' The width is measured in the label's font, so the result depends on the font and the
        ' label size.
        If TextRenderer.MeasureText(Pfad, lbl.Font).Width <= lbl.Width Then Return Pfad
        ' Example: "C:\Daten\Kunden\Vertraege\police.pdf" becomes something like
        ' "C:\...Vertraege\police.pdf", using the longest tail that fits after the first three
        ' characters.
        Dim Anfang As String = Strings.Left(Pfad, 3) & "..."
        For n As Integer = Pfad.Length - 4 To 1 Step -1
            If TextRenderer.MeasureText(Anfang & Strings.Right(Pfad, n), lbl.Font).Width <= lbl.Width Then Return Anfang & Strings.Right(Pfad, n)
        Next
        ' If no tail fits, the file name is returned with the prefix even when it is still wider
        ' than the label.
        Return Anfang & IO.Path.GetFileName(Pfad)
    End Function

End Class
