' Windows form that exports an Access database into a zip file by passing the database path, the
' zip target and a normalised name to Class_ZipSev. The fields DBPfadDatei, DBPfad, DBDatei and
' ZipPfadDatei are filled by the load and picker handlers and read by the export handler. A
' database must be chosen before a zip target can be chosen. The export button checks both labels,
' cleans txt_Name with TextBox_Dateiname, and refuses an empty visible name and the sample
' databases.
Imports System.IO

Public Class Form_DBExport

#Region "Deklarationen"

    ''' <summary>
    ''' Full path of the database to export, set on load or by the database dialog.
    ''' </summary>
    Dim DBPfadDatei As String = ""
    Dim DBPfad As String = ""
    Dim DBDatei As String = ""
    ''' <summary>
    ''' Empty until a zip target is chosen; also cleared each time the database dialog opens.
    ''' </summary>
    Dim ZipPfadDatei As String = ""
    Dim MeineVersion As Integer

#End Region

#Region "Form laden"

    Private Sub Form_DBExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With more than one customer allowed, nothing is preselected and the controls keep their
        ' designer state.
        If M_Prog.MaxKunden > 1 Then Exit Sub
        Call DBank.Ermittle_StdDBPfad(DBPfad)
        ' The default is EigeneDaten.mdb in the standard database path; whether it exists is not
        ' checked here.
        DBPfadDatei = Path.Combine(DBPfad, "EigeneDaten.mdb")
        DBDatei = Path.GetFileName(DBPfadDatei)
        lbl_DBDatei.Text = Path.GetFileNameWithoutExtension(DBDatei)

        ' The chooser button and labels are hidden, so the preset database is the only one this
        ' mode can export.
        PanelName.Visible = True
        lbl_DBDatei.Visible = False
        Label1.Visible = False
        but_DBWahl.Visible = False
    End Sub

#End Region

#Region "DB wählen"

    Private Sub but_DBWahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DBWahl.Click
        Dim dlg As New OpenFileDialog
        Dim Pfad As String = ""

        ' This is cleared before the dialog shows, so cancelling still drops the previous zip
        ' target and it must be chosen again.
        ZipPfadDatei = "" : Lbl_ZipPfadDatei.Text = ""

        Call DBank.Ermittle_StdDBPfad(Pfad)
        dlg.InitialDirectory = Pfad

        dlg.Filter = "Access-Datenbanken (*.mdb)|*.mdb"
        dlg.Title = "Zu exportierende Datenbank wählen"
        dlg.FileName = ""
        If dlg.ShowDialog = DialogResult.OK Then
            DBPfadDatei = dlg.FileName
            Application.DoEvents()
        Else
            Exit Sub
        End If

        ' Only files lying directly in the program folder are refused; the exact string comparison
        ' lets subfolders through.
        If Path.GetDirectoryName(DBPfadDatei) = My.Application.Info.DirectoryPath Then
            MessageBox.Show("Auswahl aus dem Programmverzeichnis ist nicht möglich.", "Datenbank öffnen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DBPfadDatei = ""
            lbl_DBDatei.Text = ""
        Else
            DBPfad = Path.GetDirectoryName(DBPfadDatei)
            DBDatei = Path.GetFileName(DBPfadDatei)
            lbl_DBDatei.Text = Path.GetFileNameWithoutExtension(DBDatei)
            ' The name panel is shown only for EigeneDaten, in any letter case; any other database
            ' hides it and clears its text.
            If lbl_DBDatei.Text.ToLower = "eigenedaten" Then
                PanelName.Visible = True
            Else
                PanelName.Visible = False
                PanelName.Text = ""
            End If
        End If
    End Sub

#End Region

#Region "ZipDatei erfassen"

    Private Sub but_zipDateiWahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zipDateiWahl.Click
        If Trim(lbl_DBDatei.Text) = "" Then
            MessageBox.Show("Bitte wählen Sie zuerst eine Datenbank.", "")
            Exit Sub
        End If

        Dim dialog As New SaveFileDialog

        Do
            dialog.Filter = "ZIP-Dateien (*.zip)|*.zip"
            ' The suggestion uses at most 20 characters of the database name, e.g. EigeneDaten
            ' gives VB_DB_EigeneDaten.zip.
            dialog.FileName = "VB_DB_" & Microsoft.VisualBasic.Left(lbl_DBDatei.Text, 20) & ".zip"
            dialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            If dialog.ShowDialog <> DialogResult.OK Then Exit Sub

            ' The dialog repeats until a folder other than the active database folder is chosen;
            ' Cancel leaves without setting a target.
            If Path.GetDirectoryName(dialog.FileName) <> DBPfad Then Exit Do

            MessageBox.Show("Der gewählte Speicherort ist der Pfad für die aktiven Datenbanken." & _
                            vbCrLf & "Wählen Sie einen anderen Ordner für die Datensicherung!", _
                            "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Loop

        ZipPfadDatei = dialog.FileName
        Lbl_ZipPfadDatei.Text = ZipPfadDatei
    End Sub

#End Region

#Region "schließen"

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

#End Region

#Region "ZipExportDatei in Explorer anzeigen"

    Private Sub but_ExportOrdner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExportOrdner.Click
        Try
            If ZipPfadDatei = "" Then Exit Sub

            ' An existing zip is selected in Explorer; otherwise its folder is opened if it
            ' exists; otherwise nothing happens.
            If File.Exists(ZipPfadDatei) = True Then
                SelectFile(ZipPfadDatei)
            Else
                If Directory.Exists(Path.GetDirectoryName(ZipPfadDatei)) = True Then
                    Class_InternetInfo.AmDesktopOeffnen(Path.GetDirectoryName(ZipPfadDatei))
                End If
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_DBExport > But_ExportOrdner_click")
        End Try
    End Sub

    Public Sub SelectFile(ByVal What As String)
        ' The path is wrapped in quotes so that spaces survive, and style 1 opens a normal focused
        ' window.
        Shell("explorer /e,/select,""" & What & """", 1)
    End Sub

#End Region

#Region "Export starten"

    Private Sub but_ExportStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExportStarten.Click
        If Trim(lbl_DBDatei.Text) = "" Then
            MessageBox.Show("Sie haben keine Datenbank gewählt.", "Datenbankexport")
            Exit Sub
        End If

        If Trim(Lbl_ZipPfadDatei.Text) = "" Then
            MessageBox.Show("Sie haben keine Exportdatei (Zip) erfasst.", _
                            "Datenbankexport")
            Exit Sub
        End If

        ' Textbox Dateiname anpassen
        Call TextBox_Dateiname()

        ' This check runs after normalisation, so a name made only of spaces has been trimmed to
        ' empty and is rejected.
        If txt_Name.Visible = True And txt_Name.Text = "" Then
            MessageBox.Show("Bitte erfassen Sie Ihren Namen.", "Datenbankexport", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The label already holds the name without its extension, so Muster.mdb and Mustermann.mdb
        ' are caught in any letter case.
        If Path.GetFileNameWithoutExtension(Trim(lbl_DBDatei.Text)).ToLower = "muster" Or Path.GetFileNameWithoutExtension(Trim(lbl_DBDatei.Text)).ToLower = "mustermann" Then
            MessageBox.Show("Muster-Datenbanken können nicht exportiert werden.", "Datenbankexport", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim ZipSev As New Class_ZipSev

        Me.Cursor = Cursors.WaitCursor
        ' The name passed here is the cleaned text that TextBox_Dateiname wrote back into
        ' txt_Name.
        ZipSev.DatenbankExportInZipDatei(DBPfadDatei, ZipPfadDatei, txt_Name.Text)
        Me.Cursor = Cursors.Default

        ZipSev = Nothing
    End Sub

#End Region

#Region "Sonderzeichen löschen"

    ' Umlaute zulassen, keine Punkte, Kommas, Sternchen, etc. zugeben
    Private Sub txt_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Name.KeyPress
        ' Asc returns the code in the ANSI code page, where the umlaut codes below match ä, ö, ü,
        ' Ä, Ö and Ü.
        Dim c As Integer = Asc(e.KeyChar)

        Select Case c
            ' Control characters pass so Backspace and Ctrl shortcuts keep working; pasted text is
            ' not filtered here, which TextBox_Dateiname makes up for.
            Case 0 To 31                                                ' Steuerzeichen (Rücktaste, Strg-Tasten)
            Case 65 To 90                                               ' A-Z
            Case 97 To 122                                              ' a-z
            Case 228, 246, 252, 196, 214, 220                           ' Umlaute
            Case 32, 95, 45                                             ' Leerzeichen, Unterstrich, Bindestrich
            Case 48 To 57                                               ' Zahlen
            Case Else
                e.Handled = True
        End Select
    End Sub

#End Region

#Region "Dateiname ändern"

    ''' <summary>
    ''' Example: " Jörg Meier!" is trimmed, ö becomes oe, the space becomes an underscore, and the !
    ''' is replaced, giving Joerg_Meier_.
    ''' </summary>
    Private Sub TextBox_Dateiname()
        Dim SrcMsg As String = txt_Name.Text
        Dim lenString As Integer
        Dim MsgChar As Char
        Dim i As Integer

        SrcMsg = Trim(SrcMsg)
        SrcMsg = SrcMsg.Replace("ä", "ae")                       ' Umlaute umwandeln
        SrcMsg = SrcMsg.Replace("ö", "oe")
        SrcMsg = SrcMsg.Replace("ü", "ue")
        SrcMsg = SrcMsg.Replace("Ä", "Ae")
        SrcMsg = SrcMsg.Replace("Ö", "Oe")
        SrcMsg = SrcMsg.Replace("Ü", "Ue")

        SrcMsg = SrcMsg.Replace(" ", "_")                       ' Leerzeichen durch Unterstrich ersetzen

        lenString = Len(SrcMsg)

        ' The loop bound is fixed in advance, which works because every replacement below swaps
        ' one character for one character and the length stays the same.
        For i = 1 To lenString
            MsgChar = Mid(SrcMsg, i, 1)
            Select Case Asc(MsgChar)
                Case 65 To 90                                       ' A-Z
                Case 97 To 122                                      ' a-z
                Case 228, 246, 252, 214, 196, 220                   ' Umlaute
                Case 32, 45, 95                                     ' Leerzeichen, Bindestrich, Unterstrich
                Case 48 To 57                                       ' Zahlen
                Case Else
                    ' Replace swaps every occurrence of this character at once, so later repeats
                    ' of it are already underscores.
                    SrcMsg = SrcMsg.Replace(MsgChar, "_")
            End Select
        Next i

        ' The cleaned name is written back so the user sees the exact text that goes into the
        ' export.
        txt_Name.Text = SrcMsg
        Application.DoEvents()
    End Sub

#End Region

End Class
