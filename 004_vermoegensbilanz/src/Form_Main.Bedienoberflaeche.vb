' Builds the main window's menus, toolstrip and navigation bar from the licence limits and program
' mode held in M_Prog, and handles the menu commands that hang off them. Form_Main_Einrichten
' first makes every item visible and enabled again, then hides or disables items in a fixed order,
' so a later assignment overrides an earlier one. DBSchliessen calls it again with KeinKunde True
' to lock the interface once the database is closed. The other handlers open dialogs, switch
' customers, delete all data files after a forced backup, change the database password and move
' the navigation panel, whose position is stored in My.Settings.MenueOLR.
Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

#Region "Private Methoden zur Bedienoberfläche"
    '======================================================================
    ' Die Kerneinstellungen der Oberfläche wird hier durchgeführt
    Sub Form_Main_Einrichten(ByVal KeinKunde As Boolean, Entwicklung As Boolean)
        ' Aufruf von LAUFENDER MAIN, LÖSCHEN UND VORSCHAUREPORT
        Dim Text As String
        Dim KredUser As Boolean
        Dim MItem As ToolStripItem
        Dim UserVert As Boolean, PersonalVers As Boolean
        Dim Obj As Object
        'Menüeinstellungen aufheben
        MenuStrip1.Enabled = True
        ' The reset covers the top-level items and their direct drop-down children only; items
        ' nested deeper keep whatever state an earlier call gave them.
        For Each MItem In MenuStrip1.Items
            MItem.Enabled = True : MItem.Visible = True
            If TypeOf MItem Is ToolStripDropDownItem Then
                For Each SMItem As ToolStripItem In CType(MItem, ToolStripDropDownItem).DropDownItems
                    SMItem.Enabled = True : SMItem.Visible = True
                Next
            End If
        Next

        ' Menü Datenbanken:
        DatenbankExportierenTSMI.Visible = False : DatenbankImportierenToolStripMenuItem.Visible = False
        ' These are hidden right after the reset; their final visibility is set again further down
        ' from PersonalVers.
        ToolStripSeparator16.Visible = False

        ' Toolstrip wieder zugänglich
        ToolStrip2.Enabled = True
        For Each TSMenu As ToolStripItem In ToolStrip2.Items
            TSMenu.Enabled = True : TSMenu.Visible = True
            If TypeOf TSMenu Is ToolStripDropDownItem Then
                For Each TPSM As ToolStripItem In CType(TSMenu, ToolStripDropDownItem).DropDownItems
                    TPSM.Enabled = True : TPSM.Visible = True
                Next
            End If
        Next

        ' The analysis button stays hidden in every mode, because no later step makes it visible
        ' again.
        TSB_Analyse.Visible = False : ToolStripSeparatorANALYSE.Visible = False

        'Navigationsbar wieder zugänglich
        NavBarControl1.Enabled = True
        ' Every group and item is made visible and enabled again, so that hiding done in an
        ' earlier call (depot mode, no customer) does not carry over.
        For Each Grp As DevExpress.XtraNavBar.NavBarGroup In NavBarControl1.Groups
            Grp.Visible = True
        Next
        For Each item As DevExpress.XtraNavBar.NavBarItem In NavBarControl1.Items
            item.Visible = True : item.Enabled = True
        Next
        ' Navigationsgruppen benennen
        ' -------------------------------
        NavBarGroupVV.Caption = "Vermögen Verbindlichk."
        ' Programmtitelanpassung immer
        ' ------------------------------
        M_Prog.Programmbezeichnung = "ELRADOR Vermögensbilanz"
        NavBarGroupUE.Expanded = True
        NavBarGroupAY.Visible = False

        ' Besonderheit Kreditinstitut oder User mit 3 verschiedenen Adressen:
        ' ---------------------------------------------------------------
        KredUser = (M_Prog.MaxKunden > 1)
        ' KredUser means the licence allows more than one customer, and UserVert means it allows
        ' more than one user. For example, MaxKunden 1 with MaxUser 3 gives KredUser False and
        ' UserVert True.
        UserVert = (M_Prog.MaxUser > 1)
        ' Benutzerverwaltung wird für Admin oder Sev-Editionen angezeigt
        PersonalVers = False
        ' A single-user licence (MaxUser 0 or 1) always gets the admin menus. With several users,
        ' only the active admin gets them, so MaxUser 5 with ActiveAdmin False gives PersonalVers
        ' False.
        If M_Prog.MaxUser < 2 Then
            PersonalVers = True
        Else
            PersonalVers = M_Prog.ActiveAdmin
        End If

        ' Dann ist Professional-Edition sichtbar
        '------------------------------------
        TSMI_OpenPrivateEdition.Visible = Not KredUser : TSMI_OpenPrivateEdition.Enabled = Not KredUser
        ' Exactly one of the two "open" entries is shown: the private one without KredUser, the
        ' professional one with it.
        TSMI_OpenProfEdition.Visible = KredUser : TSMI_OpenProfEdition.Enabled = KredUser
        ' On a multi-user licence the entry stays visible but is disabled for anyone who is not
        ' ActiveBetreuer.
        If UserVert And Not M_Prog.ActiveBetreuer Then
            TSMI_OpenProfEdition.Enabled = False
        End If
        ' Dann private Edi, Professional-Edi:
        '------------------------------------
        If Not KredUser Then
            ' PRIVATE EDITION (oder Basic):
            ' Kundennamen in der Menüleiste und im ToolStrip verändern
            Dim sql As String = "Select txt_name FROM Kunden WHERE ID={Guid {764B6536-7FFB-4A3F-B277-56EB80EAFCBB}}"
            ' The first customer entry shows the name of a fixed customer record. When DB_Scalar
            ' returns Nothing, the designer text stays.
            Obj = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
            If Not Obj Is Nothing Then TSMI_Ku1.Text = Obj.ToString
            ' Without Sevlock registration, the second entry takes its name from one of two fixed
            ' records, chosen by depot mode. With registration, the entry is hidden.
            If Not M_Prog.IsSevlockRegistered Then
                ' Name aus der Datenbank lesen abhängig davon welche Aufträge mit der Datenbank
                ' ausgesendet wurden.
                ' Zweiten Kunden in der Menüleiste simulieren
                If M_Prog.Funktion = M_Prog.PrFunc.dp Then
                    ' Depotverwaltung
                    sql = "Select txt_name FROM Kunden WHERE ID={Guid {7A1D96A4-37FA-4A7B-AA2D-67E546DBB030}}"
                Else
                    sql = "Select txt_name FROM Kunden WHERE ID={Guid {14169599-27C1-4898-B120-4859A81A150B}}"
                End If
                Obj = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
                If Not Obj Is Nothing Then TSMI_Ku2.Text = Obj.ToString
            Else
                ' Keinen 2. Kunden für Lizenz
                TSMI_Ku2.Visible = False
            End If
            ' Chronological transactions are hidden in the private edition but stay available with
            ' KredUser.
            NavBarItem_EA_chrono.Visible = False : EAChronoTSMI.Visible = False
        End If
        ' Setting a password is offered only to single-user licences; deleting it follows
        ' PersonalVers.
        ZugangspasswortSetzenToolStripMenuItem.Visible = (Not UserVert)
        ZugangspasswortLöschenToolStripMenuItem.Visible = PersonalVers
        ' Benutzerverwaltung bei allen Sev-Lizenzen
        ' Basic Edition: Benutzerverwaltung wird für Admin oder Sev-Editionen angezeigt, alle anderen nicht
        Benutzerverwaltung_TSMI.Visible = PersonalVers
        ' User management needs both PersonalVers and UserVert. Because PersonalVers is always
        ' True on single-user licences, this line is what hides the entry there.
        If Not UserVert Then Benutzerverwaltung_TSMI.Visible = False
        ' Passwort ändern
        BenutzerkennwortAendernTSMI.Visible = UserVert
        VertreterAendern_TSMI.Visible = UserVert
        If UserVert And Not M_Prog.ActiveBetreuer Then VertreterAendern_TSMI.Enabled = False
        ' This separator's final state comes from PersonalVers a few lines below, which assigns it
        ' again.
        ToolStripSeparator19.Visible = UserVert
        AlleKundenToolStripMenuItem.Visible = KredUser
        If UserVert And Not M_Prog.ActiveBetreuer Then
            AlleKundenToolStripMenuItem.Enabled = False
        End If
        ' Menü Datenbanken
        ProgrammRegistrierenToolStripMenuItem.Visible = PersonalVers
        TSMI_DS_sev.Visible = PersonalVers
        ' ----------------------
        DatenbankExportierenToolStripMenuItem.Visible = PersonalVers
        RücksicherungDialogToolStripMenuItem.Visible = PersonalVers
        DatenbankExportierenTSMI.Visible = PersonalVers
        DatenbankImportierenToolStripMenuItem.Visible = PersonalVers
        DatenbankenLoeschenToolStripMenuItem.Visible = PersonalVers
        MusterdatenLoeschenToolStripMenuItem.Visible = PersonalVers
        ' ToolStripSeparator18 is assigned once more from Entwicklung at the end of the method, so
        ' that last value wins.
        ToolStripSeparator19.Visible = PersonalVers : ToolStripSeparator18.Visible = PersonalVers
        ToolStripSeparator16.Visible = PersonalVers : ToolStripSeparator17.Visible = PersonalVers
        PruefungAufProgrammupdateTSMI.Visible = PersonalVers
        ' Private-Edition:
        NavBarItem_EI_VersAng.Visible = False
        ' Profitool immer bei KredUser
        NavBarGroupPROF.Visible = KredUser
        ' Einstellunge für SevUser Mitarbeiter ohne Admin-Rechte
        If UserVert And Not M_Prog.ActiveBetreuer Then
            NavBarGroupPROF.Visible = False
        End If
        ' Haushaltsrechnung nur für die Vollversion und nicht für Mitarbeiter Sev-User
        NavBarGroupHH.Visible = (Not UserVert)
        ToolStripDropDownButton_HH.Visible = (Not UserVert)
        ToolStripSeparator11.Visible = (Not UserVert)
        If UserVert Then
            ' On multi-user licences, the number in Daten row 34 decides. A value of 0 keeps the
            ' household items hidden, 5 shows them, DBNull shows them, and a non-numeric value
            ' leaves them hidden.
            Obj = Class_DBCmd.DB_Scalar("SELECT lon_zahl FROM Daten WHERE int_lfdNr=34", M_Prog.oDB.Conn)
            If Not IsDBNull(Obj) Then
                If IsNumeric(Obj) Then
                    NavBarGroupHH.Visible = (CLng(Obj) > 0) : ToolStripDropDownButton_HH.Visible = (CLng(Obj) > 0)
                    ToolStripSeparator11.Visible = (CLng(Obj) > 0)
                End If
            Else
                NavBarGroupHH.Visible = True : ToolStripDropDownButton_HH.Visible = True
                ToolStripSeparator11.Visible = True
            End If
        End If
        ' >>>>>>>>>>>>>>>>>>>>> DEPOT <<<<<<<<<<<<<<<<<<<<<
        ' Elemente ab einer bestimmten Funktion wegnehmen !!!!!!!!!!!!!
        If M_Prog.Funktion = M_Prog.PrFunc.dp Then
            ' NavGruppe Personal und Versicherungen
            ' --------------------------------------
            M_Prog.Programmbezeichnung = "ELRADOR Depotverwaltung "
            ' Depot mode runs after the household block, so it hides balance, liabilities, account
            ' transactions, household, contracts and analysis even when row 34 had enabled them.
            KontostaendeWerteToolStripMenuItem.Enabled = False
            ' PERSONALI PANELS.................
            NavBarGroupVV.Expanded = True    ' wird kopiert
            ' TOOLSTRIP.......
            ToolStripButton2.Visible = False : ToolStripSeparator8.Visible = False
            NavBarItem_UE_UE.Visible = False
            BilanzToolStripMenuItem.Visible = False
            NavBarItem_VV_VV.Visible = True
            VerbindlichkeitenToolStripMenuItem.Visible = False : NavBarItem_VV_Verb.Visible = False
            KontoumsätzeToolStripMenuItem.Visible = False : EAChronoTSMI.Visible = False : NavBarItem_EA_Kontoumsaetze.Visible = False
            NavBarItem_EA_chrono.Visible = False
            ToolStripDropDownButton_HH.Visible = False : ToolStripSeparator11.Visible = False
            NavBarGroupHH.Visible = False
            VertragspartnerToolStripMenuItem.Visible = False : VersicherungenToolStripMenuItem.Visible = False
            NavBarItem_VT_VPartner.Visible = False : NavBarItem_VT_Versicherungen.Visible = False
            TSB_Analyse.Visible = False : ToolStripSeparatorANALYSE.Visible = False
            NavBarItem_AY_Analyse.Visible = False
            ' Vermögensentwicklung
            NavBarItem_VV_HVE.Visible = False
            VermögensentwicklungToolStripMenuItem.Visible = False
            NavBarGroupAY.Visible = False
            ' PRIVATE-Version
            NavBarItem_EI_VersAng.Visible = False

        End If
        ' >>>>>>>>>>>>>>>>>>>> Kein Kunde ??? <<<<<<<<<<<<<<<<<<<<<
        If KeinKunde Then
            ' With no customer open, the data entries, the whole toolstrip with each of its items,
            ' and the navigation bar are disabled, and the placeholder form is shown. The reset at
            ' the top of the method undoes all of this on the next call.
            DatenToolStripMenuItem.Enabled = False
            VermVerbAufrufenToolStripMenuItem.Enabled = False
            TSMI_PersDaten.Enabled = False
            ToolStrip2.Enabled = False
            For Each TSMenu As ToolStripItem In ToolStrip2.Items
                TSMenu.Enabled = False
            Next
            NavBarControl1.Enabled = False
            Form_Dummy_Aufruf()
        Else
            VermVerbAufrufenToolStripMenuItem.Enabled = True
        End If
        ' The suffix is appended after depot mode may have replaced the base title, so the title
        ' is built as base, then replacement, then suffix.
        If M_Prog.Funktion = M_Prog.PrFunc.prof Then
            M_Prog.Programmbezeichnung = M_Prog.Programmbezeichnung & " Professional"
        End If
        Text = ""
        ' The current customer's name is looked up by IDKunde. If no row comes back, Text stays
        ' empty and the title ends in the separator.
        Obj = Class_DBCmd.DB_Scalar("SELECT txt_name FROM Kunden WHERE ID={Guid {" & M_Prog.IDKunde.ToString & "}}", M_Prog.oDB.Conn)
        If Not Obj Is Nothing Then Text = Obj.ToString
        ' These three fixed IDs mark sample or test customers, whose name gets a visible marker
        ' appended in the status bar and the title.
        Select Case M_Prog.IDKunde
            Case New System.Guid("7A1D96A4-37FA-4A7B-AA2D-67E546DBB030"), New System.Guid("07FF8E3B-9AD0-46C7-AE2E-7E3B5395FB94"), New System.Guid("14169599-27C1-4898-B120-4859A81A150B")
                Text = Text & "  + + + MUSTERDATEN + TESTDATEN + + + "
        End Select
        ToolStripStatusLabel_Kunde.Text = Text
        ' The window title takes the form "program name  -  customer name".
        M_Prog.MainForm.Text = M_Prog.Programmbezeichnung & "  -  " & Text
        ' Test
        TEST_TSMI.Visible = Entwicklung
        ' The test menu and its separator appear only in development mode; this is the last
        ' assignment to ToolStripSeparator18.
        ToolStripSeparator18.Visible = Entwicklung
    End Sub

    ' ===============================================================

    Private Sub STestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(M_Prog.sTest)
    End Sub

    ' ===============================
    ' =============================
    Private Sub DatenbankenLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenbankenLoeschenToolStripMenuItem.Click
        ' -----------------------------------------------------
        '  Datenbank und Dokumentenpfad löschen
        ' -----------------------------------------------------
        Dim Text As String = ""
        Text = "Achtung, hiermit löschen Sie ALLE Datenbanken und Dateien der Vermögensbilanz." & vbCrLf & vbCrLf & _
               "Sie sollten diese Funktion nur vor der Deinstallation der Anwendung aufrufen, da damit die Datenbankdateien nicht gelöscht werden." & vbCrLf & _
               "Mit dieser Funktion werden keine Datensicherungsdateien gelöscht. " & vbCrLf & _
               "Diese müssen Sie in jedem Fall manuell löschen." & vbCrLf & vbCrLf & _
               "Sollen die Datenbanken und Dateien im Datenbankpfad " & M_Prog.oDBank.StdDBpfad & _
               " jetzt unwiderufbar gelöscht werden?"
        ' Button2 is the default, so pressing Enter answers No and cancels.
        Dim MBResult As DialogResult = MessageBox.Show(Text, "Datenbanken löschen", MessageBoxButtons.YesNo, _
                                                       MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If MBResult = DialogResult.No Then Exit Sub
        ' Löschen nur nach erfolgter Datensicherung
        MessageBox.Show("Vor dem Löschen der Datenbank aus dem Datenbankverzeichnis müssen Sie zur Sicherheit noch eine Datensicherung vornehmen." & vbCrLf & _
                        "Wählen Sie ein geeignetes Verzeichnis.", "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ' A backup into a zip file runs before anything is deleted. The user picks the target
        ' folder in that dialog.
        Dim zp As New Class_ZipSev
        zp.DatensicherungInZipDatei(1, "", True, True, Nothing, False, False)
        zp = Nothing
        Dim Ja As Object
        ' The loop accepts "JA" in any letter case. Empty input, which Cancel also returns, leaves
        ' the method; any other text asks again.
        Do
            Ja = InputBox("Bitte Löschen mit 'JA' bestätigen")
            If UCase(Ja) <> "JA" Then
                If Ja = "" Then Exit Sub
            Else
                Exit Do
            End If
        Loop

        Dim PFad As String = M_Prog.oDBank.StdDBpfad
        Dim SQLString As String = ""

        Dim FileList As New ArrayList()
        Dim FTG As Form_Fortschrittsdialog = Nothing
        Try
            ' GetFiles without a search option collects only the files directly in the database
            ' folder. Files in subfolders are not deleted here.
            FileList.AddRange(IO.Directory.GetFiles(PFad))
            Dim di As New IO.DirectoryInfo(M_Prog.DokumentenPfad)
            If di.Exists Then
                ' The document folder's files are added only when that folder exists, and di is
                ' checked again later before removing the folder.
                FileList.AddRange(IO.Directory.GetFiles(M_Prog.DokumentenPfad))
            End If
            '-------------------------------
            FTG = New Form_Fortschrittsdialog
            FTG.Aufruf("Daten werden gelöscht")
            ' Maximum equals the file count. Value is set before i is incremented, so it runs from
            ' 0 to Count-1 and never exceeds Maximum, which would throw.
            FTG.ProgressBar1.Maximum = FileList.Count

            Dim i As Int32 = 0
            For Each fi As String In FileList
                ' Datei löschen
                System.IO.File.Delete(fi)
                FTG.ProgressBar1.Value = i : i = i + 1
                FTG.TextErgaenzen(fi.ToString())
            Next

            ' Verzeichnis Dokumente löschen
            If di.Exists Then
                Try
                    ' Directory.Delete without recursion succeeds only on an empty folder; a
                    ' failure is ignored and the folder stays.
                    IO.Directory.Delete(M_Prog.DokumentenPfad)
                Catch ex As Exception

                End Try
            End If
            ' Verzeichnis Haupt löschen mit Unterverzeichnissen
            Try
                Dim diTop As New IO.DirectoryInfo(PFad)
                Dim diSub() As IO.DirectoryInfo = diTop.GetDirectories("*", IO.SearchOption.AllDirectories)
                ' GetDirectories lists a parent before its subfolders, so they are deleted from the
                ' last to the first. Delete without recursion removes only empty folders; a folder
                ' that still holds files, such as backups, stays, and the loop goes on.
                For i = diSub.Length - 1 To 0 Step -1
                    Try
                        diSub(i).Delete()
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            End Try
            ' Verzeichnis löschen, nur für neue Datenbankpfade
            Dim di2 As New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            ' The parent of the current user's application data folder is the location used for
            ' newer database paths.
            Dim di3 As String = di2.Parent.FullName
            ' The main folder itself is removed only when PFad matches that parent path exactly as
            ' a string, and only if it is empty by now.
            If PFad = di3 Then
                Try
                    IO.Directory.Delete(PFad)
                Catch ex As Exception

                End Try
            End If
            FTG.Close() : FTG.Dispose()

            ' Registry Datenbankpfad löschen
            Class_Registry.Registry_Eintrag_loeschen(True, "dbpath")
            ' After this message, End terminates the process at once, so the form's closing events
            ' do not run.
            MessageBox.Show("Datenbanken und Dateien wurden gelöscht." & vbCrLf & _
                            "Das Programm wird jetzt beendet.", "Daten löschen", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        Catch ex As Exception
            ' On failure the progress dialog is closed first so it does not stay open behind the
            ' error message. SQLString is still empty at this point.
            If FTG IsNot Nothing Then FTG.Close() : FTG.Dispose()
            Class_Fehler.Fehler(ex, "Class_Main > Löschen der Daten fehlgeschlagen!" & vbCrLf & _
                                SQLString)
        End Try
    End Sub

    '========================================================================================

    Private Sub HilfeAufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeAufrufenToolStripMenuItem.Click
        Try
            ' Any error opening the help file, such as a missing path, is swallowed.
            Help.ShowHelp(Me, M_Prog.HilfePfad)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ToolStripMenuItem_Erfassungshilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Erfassungshilfe.Click
        Try
            ' Opens the same help file as the general help, but at the topic on data entry.
            Help.ShowHelp(Me, M_Prog.HilfePfad, "bedienung.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PrüfungAufProgrammupdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PruefungAufProgrammupdateTSMI.Click
        ' The update wizard receives the program's update URL and a fixed program key. It is
        ' disposed once the modal dialog closes.
        Dim FUp As New Form_UpdateWizard(M_Prog.ProgrammURL, "vermoegensbilanz")
        FUp.ShowDialog() : FUp.Dispose()
    End Sub

    ' =======================================================================
    ' =======================================================================
    '                   WECHSEL ZWISCHEN KUNDEN 
    ' =======================================================================
    ' =======================================================================

    Private Sub KundeOeffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_OpenProfEdition.Click
        ' Switching to another customer in the professional edition.
        Kundenwechsel(False)
    End Sub

    ' =======================================================================

    Private Sub TSMI_Ku1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ku1.Click
        ' False loads the first of the two private-edition customers; the second entry passes
        ' True.
        PersonalVersKundeLaden(False)
    End Sub

    Private Sub TSMI_Ku2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ku2.Click
        Try
            ' Errors while loading the second customer are swallowed, so a failed load leaves the
            ' current customer open without a message.
            PersonalVersKundeLaden(True)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub VermVerbAufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VermVerbAufrufenToolStripMenuItem.Click
        ' Goto Vermögensverzeichnis
        If M_Prog.IDKunde = Guid.Empty Then Exit Sub
        Try
            ' The first click only expands the asset group. A click while it is already expanded
            ' opens the balance view, or the asset view in depot mode.
            If Not NavBarGroupVV.Expanded Then
                NavBarGroupVV.Expanded = True
            Else
                ' Funktion is tested as a bit mask here, so the depot bit alone decides between
                ' the two views.
                If (M_Prog.Funktion And M_Prog.PrFunc.dp) = 0 Then
                    ' keine Depotverwaltung
                    BilanzToolStripMenuItem_Click(sender, e)
                Else
                    VermögenToolStripMenuItem_Click(sender, e)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Clearing name and path closes the database for the rest of the program. Re-running the setup
    ''' with KeinKunde True then locks the data menus and the navigation bar.
    ''' </summary>
    Sub DBSchliessen()
        M_Prog.oDBank.DBName = ""
        M_Prog.oDBank.DBPfad = ""
        Form_Dummy_Aufruf()
        Call Form_Main_Einrichten(True, M_Prog.Entwicklung)
    End Sub

#Region "Masterdatei ==========Änderung der Bedienoberfläche"
    ' ===================================================

    Private Sub WertpapierkurseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WertpapierkurseToolStripMenuItem.Click
        ' Aufruf des Dialogs Kursaktualisierung aus dem Menü
        ' -------------------------------------------------
        Dim Form_KursaktViaMenu As New Form_Kursaktualisierung1
        ' After the rate update, the active window is refreshed according to its type, because it
        ' shows values that depend on the rates.
        Form_KursaktViaMenu.ShowDialog()
        Form_KursaktViaMenu.Dispose()
        If TypeOf ActiveWindow1 Is Form_VVBilanz Then
            ' The data is reloaded before the list view, so the list is built from the fresh
            ' values.
            CType(ActiveWindow1, Form_VVBilanz).NeuEinlesen_Daten(True) : CType(ActiveWindow1, Form_VVBilanz).NeuEinlesen_ListView()
        End If
        If TypeOf ActiveWindow1 Is Form_Uebersicht Then
            CType(ActiveWindow1, Form_Uebersicht).NeuEinlesen()
        End If
    End Sub

    Private Sub KontoständeWerteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KontostaendeWerteToolStripMenuItem.Click
        ' Aufruf der Eingabe von Kursen nur von einem einzigen Produkt
        ' Alle Kurse aktualisieren bei Wert-Eingabe
        ' ----------------------------------------------------------------
        Dim Form_KursaktViaMenu As New Form_Kurserfassung
        Form_KursaktViaMenu.ShowDialog()
        ' All products are recalculated only when the dialog ends with OK. DoEvents lets the
        ' closed dialog's area repaint before the wait cursor appears.
        If Form_KursaktViaMenu.Result = M_Prog.eAenderArt.OK Then
            Form_KursaktViaMenu.Dispose()
            Application.DoEvents()
            Cursor = Cursors.WaitCursor
            Dim VVP As New Class_VVProdukte
            VVP.AlleProdukteAktualisierenAufgrundNeuemWert()
            VVP = Nothing
            Cursor = Cursors.Default
        Else
            Form_KursaktViaMenu.Dispose()
        End If
    End Sub

    Private Sub FinanzTermineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinanzTermineToolStripMenuItem.Click
        'Aufruf des Termindialogs !
        '------------------------------
        Dim FTERM As New Form_Ereignisse
        ' The events dialog is opened for all customers rather than only the current one.
        FTERM.AufrufAlleKunden()
    End Sub

    Private Sub KundenlisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KundenlisteToolStripMenuItem.Click
        ' Report zeigt alle Kunden aus der KundenDB an
        Dim kdb As New Class_Kunden
        ' Produces the report over the customer database.
        kdb.Report_Kunden(2)
        kdb = Nothing
    End Sub

#End Region

#Region "Bedienoberfläche, Auswahlmenue links, rechts oder ausblenden"

    ''' <summary>
    ''' Codes: 1 shows the navigation panel on the left, 2 on the right, 3 hides it and shows the
    ''' toolstrip instead. Any other value changes nothing.
    ''' </summary>
    Private Sub MenueSetzen(ByVal Nr As SByte)
        Select Case Nr
            Case 3      '  1 = links, 2= rechts, 3 = verstecken
                ToolStrip2.Visible = True : Panel_NavControl.Visible = False
                AuswahlmenueAusblendenToolStripMenuItem.Enabled = False
                ' Sending the menu strip to the back of the z-order lets it dock first, so it
                ' stays above the toolstrip shown in its place.
                MenuStrip1.SendToBack()
            Case 1
                ToolStrip2.Visible = False : Panel_NavControl.Visible = True : Panel_NavControl.Dock = DockStyle.Left
                Panel_blau1.Visible = True : Panel_blau2.Visible = False
                AuswahlmenueAusblendenToolStripMenuItem.Enabled = True
            Case 2
                ToolStrip2.Visible = False : Panel_NavControl.Visible = True : Panel_NavControl.Dock = DockStyle.Right
                Panel_blau1.Visible = False : Panel_blau2.Visible = True
                AuswahlmenueAusblendenToolStripMenuItem.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Each click advances the layout in the cycle 1 to 2 to 3 to 1. The new value is stored in the
    ''' settings before it is applied.
    ''' </summary>
    Private Sub AuswahlmenüRechtsTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahlmenueRechtsTSMI.Click
        ' Segmentumstellung für
        ' Bedienoberfläche
        ' 1 = menue links, 2 = menue rechts, 3=  verschwindet
        Select Case My.Settings.MenueOLR
            ' A stored value outside 1 to 3 matches no case, so the click does nothing.
            Case 1
                My.Settings.MenueOLR = 2
                MenueSetzen(2)
            Case 2
                My.Settings.MenueOLR = 3
                MenueSetzen(3)
            Case 3
                My.Settings.MenueOLR = 1
                MenueSetzen(1)
        End Select
    End Sub

#End Region

#Region "Einstellungen für User, Formular, Farben, Programm"
    '===================================================================================
    Private Sub TSMI_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Einstellungen.Click
        Try
            Form_so_Einstellungen_Aufruf()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Main > Einstellungen konnten nicht geöffnet werden!")
        End Try
    End Sub

    Private Sub TSMI_PersDaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_PersDaten.Click
        Try

            ' The personal-data group is expanded and its first link selected only while the
            ' navigation panel is visible, that is, in layouts 1 and 2.
            If My.Settings.MenueOLR < 3 Then
                NavBarGroupEI.Expanded = True
                NavBarGroupEI.SelectedLinkIndex = 0
            End If
            Form_so_PersDaten_Aufruf()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Main > Persönliche Daten konnten nicht geöffnet werden!")
        End Try
    End Sub

#End Region

#Region "Private Datenbanken"


    Private Sub ZugangspasswortSetzenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugangspasswortSetzenToolStripMenuItem.Click
        ' With the professional bit set, only the active admin may change the password; everyone
        ' else gets a refusal.
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) <> 0 And Not M_Prog.ActiveAdmin Then
            MessageBox.Show("Diese Funktion ist dem Administrator vorbehalten.", "Admin-Funktion", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            Dim FormPW As New Form_PW2(1)
            FormPW.ShowDialog()
            ' Cancelling the dialog leaves the database unchanged.
            If FormPW.Result <> M_Prog.eAenderArt.OK Then
                ' Abbruch
                FormPW.Dispose()
                Exit Sub
            End If
            ' Passwort wurde gesetzt
            If Not M_Prog.oDB.RepairAndCompactDatabase(True, 1, FormPW.txt_PW1.Text) Then
                Class_Fehler.Fehler(M_Prog.oDB.HatFehler)
            End If
            FormPW.Dispose()
        End If

    End Sub

    Private Sub ZugangspasswortLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugangspasswortLöschenToolStripMenuItem.Click
        ' The same admin check applies as for setting the password.
        If (M_Prog.Funktion And M_Prog.PrFunc.prof) <> 0 And Not M_Prog.ActiveAdmin Then
            MessageBox.Show("Diese Funktion ist dem Administrator vorbehalten.", "Admin-Funktion", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            ' Mode 2 repairs and compacts the database while resetting its password to the fixed
            ' standard password.
            If Not M_Prog.oDB.RepairAndCompactDatabase(True, 2, "<STANDARD_DB_PASSWORT>") Then
                Class_Fehler.Fehler(M_Prog.oDB.HatFehler)
            End If
        End If
    End Sub

#End Region

End Class
