' Click handlers for the main form's menus, toolbar and navigation bar. Most of them open a view
' by calling a Form_*_Aufruf method of the same partial class, and wrap that call in DoEvents and
' a wait cursor. The Extras handlers do more. User administration is gated by a bit in
' M_Prog.Funktion and by the admin status. Backup and secure export go through Class_ZipSev. A
' restore through Form_DS closes the database when it succeeds. Fixed sample customers are deleted
' and then reorganised. The NavBar handler maps each group name to a default view and skips this
' while boStart is set.
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Gauges
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports ADODB
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports System.IO
Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

#Region "Menüleiste"
#Region "Extras"
    ''' <summary>
    ''' Opens the modal user list, unless the program runs with the prof function bit and the
    ''' current user is not the active admin.
    ''' </summary>
    Private Sub BenutzerTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Benutzerverwaltung_TSMI.Click
        ' The test masks M_Prog.Funktion with PrFunc.prof. Access is refused only when that bit is
        ' set and ActiveAdmin is False, so with prof clear every user reaches the list. For
        ' example, prof set and ActiveAdmin False shows the error and returns; prof set and
        ' ActiveAdmin True opens the list.
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) <> 0 And Not M_Prog.ActiveAdmin Then
            MessageBox.Show("Diese Funktion ist dem Administrator vorbehalten.", "Admin-Funktion", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so Dispose is called once
        ' ShowDialog returns. The two following dialog handlers use the same pattern.
        Dim f As Form_UserListe = New Form_UserListe
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub BenutzerkennwortAendernTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BenutzerkennwortAendernTSMI.Click
        Dim f As Form_PW_User_Aendern = New Form_PW_User_Aendern
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the substitute dialog modally. Nothing is read back from it, so any change must be
    ''' saved inside the dialog itself.
    ''' </summary>
    Private Sub VertreterAendern_TSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VertreterAendern_TSMI.Click
        Dim Benutzer As Form_BenutzerVertreter = New Form_BenutzerVertreter
        Benutzer.ShowDialog()
        Benutzer.Dispose()
    End Sub

    Private Sub RechnerToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RechnerToolStripMenuItem.Click
        Try
            ' Process.Start resolves calc.exe through the system search path. Any failure, such as
            ' the file not being found, is replaced by a fixed message and the exception text is
            ' not shown.
            System.Diagnostics.Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Rechner konnte nicht gestartet werden.", "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the registration dialog through a fresh Class_Lizenz instance. Setting the variable
    ''' to Nothing afterwards only drops this handler's reference.
    ''' </summary>
    Private Sub ProgrammRegistrierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammRegistrierenToolStripMenuItem.Click
        Dim Lizenz As Class_Lizenz = New Class_Lizenz
        Lizenz.Registrierungsdialog_Aufruf_ausProgramm()
        Lizenz = Nothing
    End Sub

    ''' <summary>
    ''' Runs a backup to a zip file and then, if a database object exists, offers to compact it. The
    ''' backup always runs before the compaction question.
    ''' </summary>
    Private Sub TSMI_DS_sev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_DS_sev.Click
        ' no_DocumentsBackup is the inverse of the answer: Yes (include documents) sets it False, No sets it
        ' True. It is passed as the last argument of DatensicherungInZipDatei.
        Dim no_DocumentsBackup As Boolean = False

        ' The default button is Button1 (Yes), so pressing Enter includes the documents, which
        ' leaves no_DocumentsBackup False.
        If MessageBox.Show("Dokumente mitsichern?", "Datensicherung", MessageBoxButtons.YesNo, MessageBoxIcon.None, _
                            MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            no_DocumentsBackup = False
        Else
            no_DocumentsBackup = True
        End If

        ' Among the arguments, only the sixth differs from the secure export handler: False here,
        ' True there. The last argument carries the inverted documents answer.
        Dim DS As Class_ZipSev = New Class_ZipSev
        DS.DatensicherungInZipDatei(1, "", True, True, Nothing, False, no_DocumentsBackup)
        DS = Nothing

        ' Datenbank komprimieren
        If IsNothing(M_Prog.oDB) Then Exit Sub
        ' The compaction prompt is reached only when M_Prog.oDB is not Nothing. It defaults to
        ' Button2 (No), so pressing Enter skips the reorganisation. The text asks that no other
        ' user works with the database while it runs.
        If MessageBox.Show("Die Datenbank sollte regelmäßig reorganisiert werden." & vbNewLine & _
                            "Es bietet sich an, dies nach einer Datensicherung zu tun." & vbNewLine & _
                            " Es sollte jedoch jetzt kein anderer User die Datenbank bzw. das Programm nutzen." _
                            & vbNewLine & vbNewLine & "Soll die Datenbank jetzt reorganisiert werden?", _
                            "Datenbank komprimieren", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' Compaction runs only on an explicit Yes and directly on the shared database object.
            M_Prog.oDB.RepairAndCompactDatabase(True, 0, "")
        End If

    End Sub

    ''' <summary>
    ''' Secure export: an explanation that can be cancelled, then the documents question, then the
    ''' same zip routine as the backup with the sixth argument set to True. No compaction is offered
    ''' afterwards.
    ''' </summary>
    Private Sub DatenbankExportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenbankExportierenToolStripMenuItem.Click
        Dim ret As DialogResult
        ' --- Beschreibung ---
        Dim Hinweis As String = "Mit dieser Funktion exportieren Sie die Datenbank in eine gesicherte Datei. Die Datei wird mit der AES256-Methode verschlüsselt und ist nur wieder mit dem Passwort zu öffnen, das Sie im übernächsten Dialog erfassen. " & vbNewLine & vbNewLine & _
        "Während eine normale Datensicherungsdatei mit jedem Vermögensbilanz-Programm wieder geöffnet werden kann, ist diese Datei nur über das individuelle Kennwort wieder zu öffnen. Wurde für die Datenbank ein Zugangskennwort erfasst, ist dies zusätzlich zum Lesen der Datenbank erforderlich. " & vbNewLine & vbNewLine & _
        "Verwenden Sie diese Funktion für die sichere Weitergabe oder Mitnahme der Daten."

        ' With OKCancel, closing the box or pressing Esc also returns Cancel, so only OK continues
        ' to the export.
        ret = MessageBox.Show(Hinweis, "Sicherer Datenbankexport", MessageBoxButtons.OKCancel)
        If ret = DialogResult.Cancel Then Exit Sub

        ' The same inverted mapping as the backup: Yes to including documents gives no_DocumentsBackup =
        ' False.
        Dim no_DocumentsBackup As Boolean = False
        ' No default button is given, so the first button (Yes) is the default and Enter includes
        ' the documents.
        If MessageBox.Show("Dokumente mitsichern?" & vbNewLine & "Viele Dokumente können die exportierte Datei sehr groß werden lassen.", _
            "Sicherer Datenbankexport", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            no_DocumentsBackup = False
        Else
            no_DocumentsBackup = True
        End If

        Dim DS As Class_ZipSev = New Class_ZipSev
        ' This call is identical to the backup call except that the sixth argument is True.
        DS.DatensicherungInZipDatei(1, "", True, True, Nothing, True, no_DocumentsBackup)

        DS = Nothing
    End Sub

    ''' <summary>
    ''' Opens the restore dialog. Form_DS.Aufruf returns a Boolean, and only when it returns True is
    ''' the current database closed through DBSchliessen.
    ''' </summary>
    Private Sub RücksicherungDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RücksicherungDialogToolStripMenuItem.Click

        Dim DS As Form_DS
        DS = New Form_DS
        ' DBSchliessen runs only after a successful Aufruf. A cancelled or failed restore leaves
        ' the open database untouched.
        If DS.Aufruf Then
            DBSchliessen()
        End If
        ' Close and Dispose run whatever Aufruf returned, so the dialog is released on both paths.
        DS.Close()
        DS.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the fixed sample customers and then starts a database reorganisation. It requires a
    ''' registered program and an explicit confirmation.
    ''' </summary>
    Private Sub MusterdatenLoeschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MusterdatenLoeschenToolStripMenuItem.Click
        Dim reorg As class_Reorganisation
        Dim kunden As Class_Personen

        Dim loeschen As DialogResult
        Dim anzahl As Integer = 0

        ' The registration check comes before any prompt, so an unregistered program only sees the
        ' notice and nothing is deleted.
        If Not M_Prog.IsSevlockRegistered Then
            MessageBox.Show("Die Musterdaten können nur in einer registrierten Version gelöscht werden", "Musterdaten löschen")
            Exit Sub
        End If

        ' The default button is Button2 (No), so pressing Enter cancels. The box offers only Yes
        ' and No, so the test against No lets exactly Yes continue.
        loeschen = MessageBox.Show("Es werden alle Musterdaten aus der Testversion gelöscht (Mustermann)" & vbNewLine & "Wirklich löschen?" _
                                   , "Musterdaten löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If loeschen = DialogResult.No Then Exit Sub

        Try
            kunden = New Class_Personen
            ' Three hard-coded customer GUIDs are deleted one after another, each with True as the
            ' second argument. These calls are not a transaction: if the second deletion throws,
            ' the first customer is already gone and the third is never tried.
            kunden.Kunde_loeschen(New Guid("7A1D96A4-37FA-4A7B-AA2D-67E546DBB030"), True)
            kunden.Kunde_loeschen(New Guid("07FF8E3B-9AD0-46C7-AE2E-7E3B5395FB94"), True)
            kunden.Kunde_loeschen(New Guid("14169599-27C1-4898-B120-4859A81A150B"), True)

            ' The success message appears before the reorganisation starts. An error in
            ' Reorganisation_starten is therefore reported after the user has already been told
            ' that the data was deleted.
            MessageBox.Show("Daten wurden gelöscht", "Musterdaten löschen", MessageBoxButtons.OK)
            kunden = Nothing

            ' The reorganisation runs only after all three deletions have returned without an
            ' exception.
            reorg = New class_Reorganisation
            reorg.Reorganisation_starten()
            reorg = Nothing
        Catch ex As Exception
            ' Any exception from the deletions or the reorganisation is handed to
            ' Class_Fehler.Fehler with the method name as context. Nothing is rolled back.
            Class_Fehler.Fehler(ex, "MusterdatenLoeschen")
        End Try

    End Sub

#Region "Hilfe"

    ''' <summary>
    ''' Form_Browser_Aufruf receives a key string and not an address. The help items below reuse it
    ''' with other keys.
    ''' </summary>
    Private Sub HomepageAufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageAufrufenToolStripMenuItem.Click
        Form_Browser_Aufruf("elrador")
    End Sub

    Private Sub TSMI_Videos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Videos.Click
        Try
            ' AmDesktopOeffnen hands the address to the default browser. Errors are
            ' reported through Class_Fehler.
            Class_InternetInfo.AmDesktopOeffnen("https://www.youtube.com/user/wokalsoft/featured")
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    Private Sub TSMI_aktuelleInfos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_aktuelleInfos.Click
        Form_Browser_Aufruf("aktuelle_infos")
    End Sub

    Private Sub HinweiseZuNeuenProgrammversionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HinweiseZuNeuenProgrammversionToolStripMenuItem.Click
        ' Help.ShowHelp opens the help file at M_Prog.HilfePfad and shows the neueversion.htm
        ' topic within it.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "neueversion.htm")
    End Sub

    Private Sub TSMI_TechProgInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_TechProgInfo.Click

        Try
            ' The tool is expected in the application's own directory: the path is built from
            ' My.Application.Info.DirectoryPath. If it is missing, Shell throws and the raw
            ' exception message is shown.
            Shell(IO.Path.Combine(My.Application.Info.DirectoryPath, "Systeminfo.exe"), AppWinStyle.NormalFocus)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub StartInformationenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartInformationenToolStripMenuItem1.Click
        Form_Browser_Aufruf("startinfos")
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        ' Any exception from Form_Browser_Aufruf is swallowed, so a failed open gives the user no
        ' feedback. The user manual handler below behaves the same.
        Try
            Form_Browser_Aufruf("support")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BenutzerhandbuchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BenutzerhandbuchToolStripMenuItem.Click
        Try
            Form_Browser_Aufruf("webhelp")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberToolStripMenuItem.Click
        Dim f As Form_ueber = New Form_ueber
        f.ShowDialog()
        f.Dispose()
    End Sub

#End Region

#End Region
#End Region

#Region "Steuerelement"


    Private Sub RechnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Rechner konnte nicht gestartet werden.", "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

#End Region

#Region "Auswahlleiste (Sidebar)"


#Region "Übersicht"
    ''' <summary>
    ''' DoEvents first processes pending window messages, such as repainting the closed menu. Then
    ''' the wait cursor is shown while the view is built, and the cursor is set back once the call
    ''' returns. Most of the navigation handlers below repeat this sequence.
    ''' </summary>
    Private Sub UebersichtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UebersichtToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Uebersicht_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub ZieleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AY_ZI_Aufruf()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the task history view. The Termine toolbar button calls the same
    ''' Form_AL_Ereignis_Aufruf.
    ''' </summary>
    Private Sub AufgabenHistorieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenHistorieToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AL_Ereignis_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub Dokumente_TSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dokumente_TSMI.Click

        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_UE_Dokumente_Aufruf()
        Cursor = Cursors.Default

    End Sub

#End Region
#Region "Vermögensverwaltung"

    ''' <summary>
    ''' Opens the balance sheet view. The VV navigation group opens the same view when the dp bit is
    ''' clear.
    ''' </summary>
    Private Sub BilanzToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BilanzToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Aufruf()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the assets view. The VV navigation group opens this one instead when the dp bit is
    ''' set.
    ''' </summary>
    Private Sub VermögenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VermögenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Verm_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub VerbindlichkeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerbindlichkeitenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Verb_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub TSMI_WP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_WP.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_WP_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub TSMI_WP_AW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_WP_AW.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_WP_AW_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub DiagrammeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagrammeToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Chart_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub AnlagendiagrammToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnlagendiagrammToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Anlagediagramm_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub RenditeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenditeToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Rendite_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub LiquiditätFestlegungsdauerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquiditaetFestlegungsdauerToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Liquiditaet_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub SicherheitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SicherheitToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Sicherheit_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub VerwendungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerwendungToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Verwendung_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub VermögensentwicklungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VermögensentwicklungToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Entwicklung_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub AssetklassengliederungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssetklassengliederungToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_VV_Assets_Aufruf()
        Cursor = Cursors.Default
    End Sub

#End Region
#Region "Einnahmen/Ausgaben"

    Private Sub EinnahmenAusgabenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinnahmenAusgabenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub DiagrammeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagrammeToolStripMenuItem1.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Chart_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub JahresübersichtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JahresübersichtToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Jahresuebersicht_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub KontoumsätzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KontoumsätzeToolStripMenuItem.Click

        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Kontoumsaetze_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub EinnAusKapitalvermögenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinnAusKapitalvermögenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Kapitalertraege_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub FreistellungsaufträgeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreistellungsaufträgeToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_Freistellungsauftraege_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub EAChronoTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EAChronoTSMI.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EA_chrono_Aufruf()
        Cursor = Cursors.Default

    End Sub


#End Region
#Region "Haushaltsrechnung"

    Private Sub EinnahmenAusgabenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinnahmenAusgabenToolStripMenuItem1.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_HH_EinAus_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub DiagrammeToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagrammeToolStripMenuItem2.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_HH_Diagramme_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub DurchschnittProKategorieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurchschnittProKategorieToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_HH_Auswertung_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub AusgabenfilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusgabenfilterToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_HH_AHS_Aufruf()
        Cursor = Cursors.Default
    End Sub


#End Region
#Region "Tipps&Tricks"

    ''' <summary>
    ''' Tips use the same browser key mechanism as the help menu, but inside the wait cursor
    ''' sequence.
    ''' </summary>
    Private Sub SparIdeenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SparIdeenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Browser_Aufruf("sparideen")
        Cursor = Cursors.Default
    End Sub

    Private Sub VertraegeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VertraegeToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Vertraege_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub VersicherungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersicherungenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Versicherungen_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub VertragspartnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VertragspartnerToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_Vertragspartner_Aufruf()
        Cursor = Cursors.Default

    End Sub

#End Region
#Region "Top-Toolstrip"

    ''' <summary>
    ''' The toolbar button and the AufgabenHistorie menu item both end in Form_AL_Ereignis_Aufruf,
    ''' so they show the same view.
    ''' </summary>
    Private Sub ToolStripDropDownButtonTermine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButtonTermine.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AL_Ereignis_Aufruf()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the goals view through Form_AY_ZI_Aufruf, the same method the Ziele menu handler
    ''' calls.
    ''' </summary>
    Private Sub TSMI_Ziele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ziele.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AY_ZI_Aufruf()
        Cursor = Cursors.Default

    End Sub

    Private Sub TSMI_Analyse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Analyse.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AY_Analyse_Aufruf()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the strategy analysis view. It is separate from the general analysis view opened by
    ''' TSMI_Analyse.
    ''' </summary>
    Private Sub TSB_Analyse_Strategie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Analyse_Strategie.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_AY_Analyse_Strategie_Aufruf()
        Cursor = Cursors.Default

    End Sub

#End Region
#Region "Einstellungen"

    Private Sub PersDatenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersDatenToolStripMenuItem.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_so_PersDaten_Aufruf()
        Cursor = Cursors.Default
    End Sub

    Private Sub EinstellungenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_so_Einstellungen_Aufruf()
        Cursor = Cursors.Default

    End Sub


#End Region
#End Region

    ''' <summary>
    ''' Unlike most navigation handlers, this one and the currencies handler call their view
    ''' directly, without DoEvents or a wait cursor.
    ''' </summary>
    Private Sub WertpapiereToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WertpapiereToolStripMenuItem.Click
        Form_WP_Aufruf()
    End Sub

    Private Sub WaehrungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaehrungenToolStripMenuItem.Click
        Form_Waehrungen_Aufruf()
    End Sub

    Private Sub VersAng_TSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Form_EI_VersAng_Aufruf()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens report selection. Activating the DE navigation group calls the same
    ''' Form_ReportAuswahl_Aufruf.
    ''' </summary>
    Private Sub TSButtonDruckExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonDruckExport.Click
        Form_ReportAuswahl_Aufruf()
    End Sub

    ''' <summary>
    ''' Called when the active NavBar group changes. It opens that group's default view and
    ''' highlights the matching link. While boStart is True it returns at once, so setting up the
    ''' groups at startup opens no views and leaves the cursor alone.
    ''' </summary>
    Private Sub NavBarControl1_ActiveGroupChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBarControl1.ActiveGroupChanged
        Dim ex As Exception
        If boStart Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The group is cast to ComponentCollectionItem to read its Name, and dispatch works on
            ' these designer names. A renamed group falls through the Select without doing
            ' anything.
            Select Case CType(e.Group, DevExpress.XtraNavBar.ComponentCollectionItem).Name
                Case "NavBarGroupUE"
                    ' With the dp bit clear, the overview group opens the overview. With the bit
                    ' set, this group opens nothing and its link selection stays unchanged.
                    If (M_Prog.Funktion And M_Prog.PrFunc.dp) = 0 Then
                        Form_Uebersicht_Aufruf()
                        ' SelectedLinkIndex marks the link of the view just opened. Index 0 is the
                        ' group's first link.
                        NavBarGroupUE.SelectedLinkIndex = 0
                    End If

                Case "NavBarGroupVV"
                    ' The dp bit chooses between two views: clear opens the balance sheet and
                    ' selects link 0, set opens the assets view and selects link 1. For example,
                    ' Funktion with dp set takes the Else branch and highlights the second link.
                    If (M_Prog.Funktion And M_Prog.PrFunc.dp) = 0 Then
                        Form_VV_Aufruf()
                        NavBarGroupVV.SelectedLinkIndex = 0
                    Else
                        Form_Verm_Aufruf()
                        NavBarGroupVV.SelectedLinkIndex = 1
                    End If
                Case "NavBarGroupEA"
                    Form_EA_Aufruf()
                    NavBarGroupEA.SelectedLinkIndex = 0

                Case "NavBarGroupHH"
                    Form_HH_EinAus_Aufruf()
                    NavBarGroupHH.SelectedLinkIndex = 0
                Case "NavBarGroupVT"
                    ' Both branches select link 0, but they open different views: insurances when
                    ' dp is clear, contracts when dp is set.
                    If (M_Prog.Funktion And M_Prog.PrFunc.dp) = 0 Then
                        Form_Versicherungen_Aufruf()
                        NavBarGroupVT.SelectedLinkIndex = 0
                    Else
                        Form_Vertraege_Aufruf()
                        NavBarGroupVT.SelectedLinkIndex = 0
                    End If

                ' The TT group opens the task history, the same view as the Termine toolbar
                ' button.
                Case "NavBarGroupTT"
                    Form_AL_Ereignis_Aufruf()
                    NavBarGroupTT.SelectedLinkIndex = 0
                ' The AY and EI cases have no statements, so activating these groups only sets and
                ' resets the wait cursor.
                Case "NavBarGroupAY"
                Case "NavBarGroupDE"
                    Form_ReportAuswahl_Aufruf()
                    NavBarGroupDE.SelectedLinkIndex = 0
                Case "NavBarGroupEI"
            End Select
        Catch ex
            ' keine Fehlerausgabe - einfach Cursor -standard
        End Try
        ' This reset sits after the Try block, so it runs whether the view opened or an exception
        ' was swallowed. It is skipped only by the early boStart exit, which never changed the
        ' cursor.
        Me.Cursor = Cursors.Default
    End Sub
End Class
