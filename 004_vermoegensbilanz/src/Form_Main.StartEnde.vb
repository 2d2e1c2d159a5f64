' Controls the main window's lifetime. The constructor checks screen size and DPI, restores the
' window placement, runs the license check, shows an optional splash screen, opens the database
' and asks for a login when more than one user is allowed. If any of these steps fails, boEnde is
' set: Load then skips its work and Shown closes the window instead of building the UI. Switching
' customers saves the previous customer's asset history, loads the new customer and picks the
' first page. On close, settings and window bounds are written back, a data backup runs and the
' temp folder is emptied.
Imports Microsoft
Imports System.Text
Imports DevExpress.XtraNavBar
Imports System.IO
Imports System.Xml.XPath


Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays True until Form_Main_Load has run to its end.
    ''' </summary>
    Private boStart As Boolean = True
    ''' <summary>
    ''' Set by the constructor when startup cannot continue. Load, Shown and FormClosed test it, so
    ''' an aborted start closes without building the UI or saving anything.
    ''' </summary>
    Private boEnde As Boolean = False

    ''' <summary>
    ''' True while the navigation panel is expanded to 180 pixels. MenueAnAus flips it.
    ''' </summary>
    Private Panel1offen As Boolean = True

    ''' <summary>
    ''' Both tooltips are kept in fields so the previous instance can be disposed before a new one
    ''' replaces it.
    ''' </summary>
    Private ttVermoegen As ToolTip
    Private ttMenue As ToolTip
    Private oForm As Class_Fenster

    Public Sub New()

        MyBase.New()
        InitializeComponent()

        ' Starts in standard mode. ErsteSeiteAnzeigen later tests the dp bit of this value to pick
        ' the first page.
        M_Prog.Funktion = M_Prog.PrFunc.std
        M_Prog.MainForm = Me
        oForm = New Class_Fenster(Me)

        M_Prog.SetGradientToPanel(Panel6, Color.FromArgb(223, 236, 254), Color.FromArgb(147, 188, 230), 90)
        AddHandler NavBarControl1.LinkClicked, AddressOf navBar_LinkClicked

        ' Either dimension below the minimum aborts the start. For example, 1280x576 fails because
        ' its height is under 600. Leaving with boEnde set lets Shown close the form.
        If Screen.PrimaryScreen.Bounds.Height < 600 Or Screen.PrimaryScreen.Bounds.Width < 1024 Then
            MessageBox.Show("Das Programm benötigt mindestens eine " & ControlChars.NewLine & _
                            "Bildschirmauflösung von 1024 x 600 Pixel." & ControlChars.NewLine & _
                        "Aktuell eingestellte Bildschirmauflösung: " & Screen.PrimaryScreen.Bounds.Width.ToString() & " x " & Screen.PrimaryScreen.Bounds.Height.ToString() & " Pixel." & ControlChars.NewLine & _
                        "Bitte stellen Sie die erforderliche Auflösung ein," & ControlChars.NewLine & _
                         "wenn Ihr Computer dies unterstützt." & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & _
                         "Das Programm wird jetzt beendet.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            boEnde = True
            Exit Sub
        End If

        'Anzeigezoom überprüfen
        Dim grf As Graphics = Me.CreateGraphics()
        ' This check only warns. Startup continues whether or not the user opens the help topic.
        If grf.DpiX > 96.0 Or grf.DpiY > 96.0 Then
            Dim dlgErg As DialogResult = MessageBox.Show("An Ihrem Computer wurde eine Darstellung grösser als 96 dpi eingestellt. (" + grf.DpiX.ToString + " - " + grf.DpiY.ToString + ")." + ControlChars.NewLine + _
                            "Das Programm kann einige Inhalte nur mit einer Auflösung von 96 dpi korrekt darstellen." + ControlChars.NewLine + _
                            "Wir empfehlen, die Auflösung auf 96 dpi abzuändern." & ControlChars.NewLine & ControlChars.NewLine & _
                             "Soll die Hilfedatei zur Änderung der Einstellungen angezeigt werden?", "DPI-Einstellung zu hoch", MessageBoxButtons.YesNo)
            If dlgErg = DialogResult.Yes Then
                Help.ShowHelp(Me, M_Prog.HilfePfad, "dpi.htm")
            End If
        End If

        ' The Graphics object from CreateGraphics is needed only for the DPI check, so it is
        ' released here.
        grf.Dispose()

        ' Three stored modes are handled. LetztePos restores either the maximized flag or the
        ' bounds that FormClosed saved.
        M_Prog.HauptfensterStartPosition = CType(My.Settings.HauptfensterStartPos, M_Prog.HauptfensterStartPosition1)
        If M_Prog.HauptfensterStartPosition = vermoegensbilanz.M_Prog.HauptfensterStartPosition1.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
        If M_Prog.HauptfensterStartPosition = vermoegensbilanz.M_Prog.HauptfensterStartPosition1.Maximiert Then
            Me.WindowState = FormWindowState.Maximized
        End If
        If M_Prog.HauptfensterStartPosition = vermoegensbilanz.M_Prog.HauptfensterStartPosition1.LetztePos Then
            If My.Settings.HauptfensterPosMax = True Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
                ' Manual is required so that the saved Top and Left are used instead of the
                ' default start placement.
                Me.StartPosition = FormStartPosition.Manual
                Me.Top = My.Settings.HauptfensterPosY
                Me.Left = My.Settings.HauptfensterPosX
                Me.Width = My.Settings.HauptfensterW
                Me.Height = My.Settings.HauptfensterH
            End If
        End If

        NavBarControl1.PaintStyleName = "Office3View"

        ' Screens up to 768 pixels high, or up to 1280x1024, always get a maximized window,
        ' whatever was restored above. For example, 1366x768 is maximized, while 1920x1080 keeps
        ' the chosen state.
        Dim noMaximize As Boolean = My.Computer.Screen.Bounds.Height <= 768 Or _
                                    (My.Computer.Screen.Bounds.Height <= 1024 And My.Computer.Screen.Bounds.Width <= 1280)
        If noMaximize Then
            Me.WindowState = FormWindowState.Maximized
        ElseIf Me.WindowState = FormWindowState.Normal And Not M_Prog.HauptfensterStartPosition = vermoegensbilanz.M_Prog.HauptfensterStartPosition1.LetztePos Then
            If My.Computer.Screen.WorkingArea.Height > 745 And My.Computer.Screen.WorkingArea.Width > 1220 Then
                Me.Width = 1215
                Me.Left = Fix((My.Computer.Screen.WorkingArea.Width - Me.Width) / 2)
            End If
        End If

        'Berechtigung prüfen
        Dim oLi As New Class_Lizenz
        ' Both license results are read here, before the database opens, and used only after it
        ' has opened.
        Dim boCheck As Boolean = oLi.BerechtigungPruefenBeiProgStart(10) 'automatische Berechtigungs-Prüfung
        Dim boAlteLizenzVorhanden As Boolean = oLi.AlteProfVersionVorhanden 'true, wenn alte Prof-Version vorhanden
        oLi = Nothing

        If M_Prog.Testversion Then
            Me.ToolStripStatusLabel_Lizenznehmer.Text = "Testversion"
            If M_Prog.IsSevlockRegistered Then
                Me.ToolStripStatusLabel_Lizenznehmer.Text &= "  für " + Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
            End If
        Else
            Me.ToolStripStatusLabel_Lizenznehmer.Text = "Lizenziert für " & Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
        End If

        'Splashscreen anzeigen
        NoSplashScreen = My.Settings.NoSplaschScreen
        ' f_Splash is created only in this branch, so every later use of it is guarded by Not
        ' NoSplashScreen.
        If (Not NoSplashScreen) Then
            f_Splash = New XtraForm_Splash1()
            If (M_Prog.Testversion) Then
                f_Splash.lbl_Lizenznehmer.Text = "Testversion"
            Else
                f_Splash.lbl_Lizenznehmer.Text = "Lizenziert für " + Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName)
            End If
            f_Splash.Show()
        End If

        Me.ToolStripStatusLabelVersion.Text = "Programmversion: " & My.Application.Info.Version.ToString

        If Not NoSplashScreen Then f_Splash.ZeigeText("Datenbank laden ...")
        ' TopMost is switched off before each step that may show a dialog (loading, old license,
        ' login) and back on afterwards.
        If Not NoSplashScreen Then f_Splash.TopMost = False
        Dim iErg As Byte = 0
        ' Any nonzero result aborts startup. Result 2 also launches the path helper executable
        ' from the program folder, if present, without waiting for it. A zero result with an empty
        ' DBName aborts as well.
        iErg = M_Prog.oDBank.ProgrammStart(f_Splash)
        If iErg > 0 Then
            If iErg = 2 Then
                'Pfad zur Access-DB festlegen (neu ab V2.1)
                If File.Exists(Path.Combine(My.Application.Info.DirectoryPath, "PBDBPfad.exe")) Then
                    Dim i As Integer
                    i = Shell(Path.Combine(My.Application.Info.DirectoryPath, "PBDBPfad.exe"), AppWinStyle.NormalFocus, False)
                End If
            End If
            boEnde = True
            If Not NoSplashScreen Then f_Splash.Close()
        ElseIf M_Prog.oDBank.DBName = "" Then
            boEnde = True
            If Not NoSplashScreen Then f_Splash.Close()
        Else
            If Not NoSplashScreen Then f_Splash.TopMost = True

            ' Registration data is saved only once the database has opened, and only when the
            ' startup license check returned True.
            If boCheck Then Class_Lizenz.RegistrierungsdatenInDBspeichern(False)
            If boAlteLizenzVorhanden Then
                If Not NoSplashScreen Then f_Splash.TopMost = False
                Dim oProf As New Class_LizenzProf
                oProf.GetLizenzProfAlt()
                oProf = Nothing
            End If

            ' The same menu layout setting also picks the tooltip's vertical offset in
            ' Kundenwechsel.
            MenueSetzen(My.Settings.MenueOLR)

            If Not NoSplashScreen Then f_Splash.ZeigeText("Programm laden ...")
            ' DB_Scalar returns an Object. The IsNumeric guard leaves TermineAktivTage unchanged
            ' when the value is missing or not numeric.
            Dim oBen As Object = Class_DBCmd.DB_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=19", M_Prog.oDB.Conn)
            If IsNumeric(oBen) Then
                M_Prog.TermineAktivTage = CType(oBen, Integer)
            End If

            ' A stored value of 1 gives True. Any other number, or a non-numeric result, gives
            ' False.
            oBen = Class_DBCmd.DB_Scalar("SELECT lon_Zahl FROM Daten WHERE int_lfdNr=30", M_Prog.oDB.Conn)
            If IsNumeric(oBen) Then
                M_Prog.Internetverbindung_nicht_pruefen = (oBen = 1)
            Else
                M_Prog.Internetverbindung_nicht_pruefen = False
            End If

            M_Prog.WP_Ertraege = My.Settings.WP_Ertraege
            M_Prog.WP_Kaufspesen = My.Settings.WP_Kaufspesen
            M_Prog.WP_voraussVerkaufSpesen = My.Settings.WP_voraussVerkaufSpesen
            M_Prog.WP_maxSteuerabzug = My.Settings.WP_maxSteuerabzug

            M_Prog.ZipArt = My.Settings.ZipVersion

            ' The login dialog appears only when more than one user is licensed. A result other
            ' than OK sets boEnde, but the rest of this block still copies the dialog's user data.
            If M_Prog.MaxUser > 1 Then
                If Not NoSplashScreen Then f_Splash.TopMost = False
                Dim f1 As New Form_PW_Userwahl
                f1.ShowDialog()
                If Not (f1.Result = M_Prog.eAenderArt.OK) Then
                    boEnde = True
                End If
                M_Prog.ActiveAdmin = f1.jnAdmin
                M_Prog.ActiveBetreuer = f1.jnBetreuer
                M_Prog.ActiveChef = f1.jnChef
                M_Prog.ActiveUserName = f1.UserName
                M_Prog.ActiveUserVorname = f1.UserVorname
                M_Prog.ActiveBenutzerID = f1.ID_User
                Me.ToolStripStatusLabel_User.Text = f1.UserVorname & " " & f1.UserName
                ' Builds the rights suffix. For example, admin plus chef gives " Adm Chef", which
                ' is trimmed to " (Adm Chef)". A user with no rights gets " ()".
                Dim sRechte As String = ""
                If M_Prog.ActiveAdmin Then
                    sRechte &= " Adm"
                End If
                If M_Prog.ActiveBetreuer Then
                    sRechte &= " Betr"
                End If
                If M_Prog.ActiveChef Then
                    sRechte &= " Chef"
                End If
                sRechte = " (" & Trim(sRechte) & ")"
                Me.ToolStripStatusLabel_User.Text &= sRechte
                Me.ToolStripStatusLabel_User.ToolTipText = "Aktiver Benutzer"
                ' The dialog's jnstdpw flag forces the password-change dialog before startup
                ' continues.
                If f1.jnstdpw Then
                    MessageBox.Show("Bitte ändern Sie Ihr persönliches Kennwort.")
                    Dim fu As New Form_PW_User_Aendern()
                    fu.ShowDialog()
                    fu.Dispose()
                End If

                f1.Dispose()

                ' A user named "System" with an empty first name and admin rights is shown the
                ' user list right after login.
                If M_Prog.ActiveUserName = "System" And M_Prog.ActiveUserVorname = "" And M_Prog.ActiveAdmin Then
                    Dim fu As New Form_UserListe()
                    fu.ShowDialog()
                    fu.Dispose()
                End If
                If Not NoSplashScreen Then f_Splash.TopMost = True
            Else
                Me.ToolStripStatusLabel_User.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the constructor. If the constructor aborted, the splash and boStart are left as
    ''' they are.
    ''' </summary>
    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If boEnde Then
            Exit Sub
        End If
        If Not NoSplashScreen Then f_Splash.Schliessen(1000)

        ' Processes pending window messages so the splash can close and the main window can paint
        ' before Shown runs.
        Application.DoEvents()
        Application.DoEvents()

        boStart = False
    End Sub

    ''' <summary>
    ''' The form is closed here because the constructor cannot close it. FormClosed returns early on
    ''' boEnde, so nothing is saved.
    ''' </summary>
    Private Sub Form_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If boEnde Then
            System.Threading.Thread.Sleep(500)
            Me.Close()
            Exit Sub
        End If

        Form_Main_Einrichten(True, M_Prog.Entwicklung)

        If M_Prog.MaxKunden > 1 Then
            ' And binds tighter than Or, so the customer choice opens for single-user setups, or
            ' in multi-user setups only when the active user is a Betreuer. Otherwise no customer
            ' is loaded here.
            If M_Prog.MaxUser > 1 And M_Prog.ActiveBetreuer Or M_Prog.MaxUser < 2 Then Kundenwechsel(False)
        Else
            ' With a single-customer license, no choice dialog is shown. The test version passes
            ' the LastOpenedTest setting; the full version passes False.
            If Not M_Prog.Testversion Then
                PersonalVersKundeLaden(False)
            Else
                PersonalVersKundeLaden(My.Settings.LastOpenedTest)
            End If
        End If

        If M_Prog.Testversion Then
            Start_Assistenten_anzeigen() 'Einsteiger-Tour-Assistent bei Testversion anzeigen
        End If

    End Sub

    ''' <summary>
    ''' If the dp bit is set in M_Prog.Funktion, the asset page opens with link 1 of the VV group
    ''' selected. Otherwise the overview page opens, unless VVnachStart is set, in which case only
    ''' the VV group is expanded.
    ''' </summary>
    Private Sub ErsteSeiteAnzeigen()
        If Not ((M_Prog.Funktion And M_Prog.PrFunc.dp) = 0) Then
            'Depotvergleich
            Form_Verm_Aufruf()
            NavBarGroupVV.SelectedLinkIndex = 1
        Else
            If Not My.Settings.VVnachStart Then
                Form_Uebersicht_Aufruf()
                NavBarGroupUE.SelectedLinkIndex = 0
            Else
                NavBarGroupVV.Expanded = True
            End If
        End If
    End Sub

    Private Sub FormEinblenden(ByVal Schnelligkeit As Integer)
        ' Fades only when the first character of the OS version string, read as a number, is below
        ' 6. Opacity steps by Wert / Schnelligkeit; Schnelligkeit = 4 gives 0, 0.25, 0.5, 0.75, 1.
        If System.Convert.ToInt16(Microsoft.VisualBasic.Left$(My.Computer.Info.OSVersion, 1)) < 6 Then
            Me.Opacity = 0
            Me.Visible = True
            Me.Refresh()
            Dim Wert As Integer
            For Wert = 0 To Schnelligkeit
                Me.Opacity = Wert / Schnelligkeit
            Next Wert
            Me.Opacity = 1
            Me.Refresh()
        End If
    End Sub

    Sub FormAusblenden(ByVal Schnelligkeit As Integer)
        ' Runs under the same OS check as FormEinblenden, stepping opacity downward and refreshing
        ' at each step. Schnelligkeit = 4 gives 1, 0.75, 0.5, 0.25, 0.
        If System.Convert.ToInt16(Microsoft.VisualBasic.Left$(My.Computer.Info.OSVersion, 1)) < 6 Then
            Me.Opacity = 100
            Me.Visible = True
            Me.Refresh()

            Dim Wert As Integer
            For Wert = Schnelligkeit To 0 Step -1
                Me.Opacity = Wert / Schnelligkeit
                Me.Refresh()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reopens the database first if DBName is empty, as happens after it was closed for a restore.
    ''' Cancelling the dialog keeps the current customer untouched.
    ''' </summary>
    Private Sub Kundenwechsel(ByVal AktivenKundenVorbelegen As Boolean)
        ' Nach DBSchliessen (Wiederherstellung) den Datenordner wieder öffnen wie der Programmstart.
        If M_Prog.oDBank.DBName = "" Then M_Prog.oDBank.ProgrammStart(Nothing)
        Dim fForm As New Form_Kundenwahl
        fForm.StartPosition = FormStartPosition.CenterScreen
        fForm.Aufruf1()

        If fForm.Get_Result = M_Prog.eAenderArt.Abbruch Then
            fForm.Close()
            fForm.Dispose()
            Exit Sub
        End If

        ' Guid.Empty means no customer is loaded yet. Otherwise the outgoing customer's history is
        ' saved (argument False) before IDKunde is overwritten.
        If M_Prog.IDKunde <> System.Guid.Empty Then
            Dim oVorher As New Class_Vermoegensentwicklung
            oVorher.Vermoegensentwicklung_autom_speichern(False)
            oVorher = Nothing
        End If

        M_Prog.IDKunde = fForm.Get_ResultID
        fForm.Close()
        fForm.Dispose()
        ' The form is rebuilt before the new customer is loaded, and the first page is chosen only
        ' after the customer is loaded.
        Form_Main_Einrichten(False, M_Prog.Entwicklung)

        M_Prog.oPersonen.Kunde_laden(M_Prog.IDKunde, True)

        ErsteSeiteAnzeigen()

        Dim oV As New Class_Vermoegensentwicklung
        ' When the call with True returns True, a 10-second information tooltip asks the user to
        ' refresh values before the history is written.
        If oV.Vermoegensentwicklung_autom_speichern(True) Then
            System.Threading.Thread.Sleep(500)
            Dim stxt As String = " " + ControlChars.NewLine + _
                                 "Das Programm möchte die Höhe der Vermögenswerte in die Historie schreiben." + ControlChars.NewLine + _
                                 "Bitte aktualisieren Sie in nächster Zeit die Kurse, Kontostände und Depotinhalte. " + ControlChars.NewLine + _
                                 "Das Programm wird beim Beenden nachfragen, ob die Daten gespeichert werden sollen." + ControlChars.NewLine + _
                                 " "
            If ttVermoegen IsNot Nothing Then ttVermoegen.Dispose()
            ttVermoegen = New ToolTip()
            ttVermoegen.ToolTipTitle = "Vermögensentwicklung"
            ttVermoegen.ToolTipIcon = ToolTipIcon.Info
            ' The vertical offset is 120 pixels for menu layout 3 and 95 for all other layouts.
            ttVermoegen.Show(stxt, Me, 10, IIf(My.Settings.MenueOLR = 3, 120, 95), 10000)
        End If
        oV = Nothing

    End Sub


    ''' <summary>
    ''' Switches to the given customer without a choice dialog. Unlike Kundenwechsel, it does not
    ''' save the previous customer's history and shows no tooltip.
    ''' </summary>
    Public Sub Kundenwechsel_Fremdaufruf(ByVal ID_Kunde As System.Guid)
        M_Prog.IDKunde = ID_Kunde
        Form_Main_Einrichten(False, M_Prog.Entwicklung)
        M_Prog.oPersonen.Kunde_laden(M_Prog.IDKunde, True)
        ErsteSeiteAnzeigen()
    End Sub

    ''' <summary>
    ''' The assistant opens only when a database is open and the stored value is 0. A Nothing result
    ''' also converts to 0 in VB; a value that cannot be converted goes to the Catch block.
    ''' </summary>
    Private Sub Start_Assistenten_anzeigen()
        Try
            If M_Prog.oDBank.DBName = "" Then Exit Sub

            Dim lon As Long
            lon = CType(Class_DBCmd.DB_Scalar("Select lon_Zahl FROM Daten Where int_lfdNr=28", M_Prog.oDB.Conn), Long)
            If lon = 0 Then
                Dim ff As New Form_StartAssistent1
                ff.Show()
            End If
        Catch e As Exception
            Class_Fehler.Fehler(e, "Start_Assistenten_anzeigen")
        End Try
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns before saving anything if no database object exists or startup was aborted.
    ''' </summary>
    Private Sub Form_Main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If (M_Prog.oDB Is Nothing) Then
            Return
        End If

        If boEnde Then Exit Sub

        ' The current customer's history is saved before the settings and the backup.
        Dim oV As New Class_Vermoegensentwicklung
        oV.Vermoegensentwicklung_autom_speichern(False)
        oV = Nothing

        My.Settings.EinAusZASTAbzug = M_Prog.EinAusZASTAbzug          'Preise mit / ohne Zastabzug
        My.Settings.EinAusMonatlich = M_Prog.EinAusMonatlich          'Preise und Beträge monatlich anzseigen
        My.Settings.LeisteEinstellungenSichtbar = M_Prog.EinstellungenAnzeigen
        My.Settings.KuchenBalkenDia = M_Prog.KuchenBalkenDia

        ' Bounds are stored only in LetztePos mode. A maximized window stores just the flag and a
        ' zero origin, leaving the previous width and height in place.
        If M_Prog.HauptfensterStartPosition = vermoegensbilanz.M_Prog.HauptfensterStartPosition1.LetztePos Then
            If Me.WindowState = FormWindowState.Maximized Then
                My.Settings.HauptfensterPosMax = True
                My.Settings.HauptfensterPosX = 0
                My.Settings.HauptfensterPosY = 0
            Else
                My.Settings.HauptfensterPosMax = False
                My.Settings.HauptfensterPosX = Me.Left
                My.Settings.HauptfensterPosY = Me.Top
                My.Settings.HauptfensterW = Me.Width
                My.Settings.HauptfensterH = CType(Me.Height, String)
            End If
        End If

        ' The backup runs before the temp folder is cleared.
        Dim oDBE As New Class_DB_ProgEnde
        oDBE.ProgEnde_Datensicherung()
        oDBE = Nothing

        ' With Resume Next, a file that cannot be deleted is skipped and the loop goes on to the
        ' next one; a missing temp folder is also ignored.
        On Error Resume Next
        Dim oTemp As New DirectoryInfo(M_Prog.tmpPfad)
        For Each FI As FileInfo In oTemp.GetFiles()
            FI.Delete()
        Next
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' The label and the arrow images pass True, so collapsing the menu by click also shows the
    ''' hint tooltip.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Auswahl_Menue.Click
        MenueAnAus(True)
    End Sub

    Private Sub PictureBoxLIRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxLI.Click, PictureBoxRE.Click
        MenueAnAus(True)
    End Sub

    ''' <summary>
    ''' The menu item passes False, so collapsing from the menu shows no hint.
    ''' </summary>
    Private Sub AuswahlmenüAusblendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahlmenueAusblendenToolStripMenuItem.Click
        MenueAnAus(False)
    End Sub

    ''' <summary>
    ''' Toggles between a 10-pixel strip with the navigation bar hidden and the 180-pixel expanded
    ''' menu. The menu item's check mark and the label text follow the state. The F3 hint balloon
    ''' appears only for click-triggered collapses and lasts 1.5 seconds.
    ''' </summary>
    Private Sub MenueAnAus(ByVal perKlick As Boolean)
        If Panel1offen Then
            Panel_NavControl.Width = 10
            Panel1offen = False
            NavBarControl1.Visible = False
            Me.AuswahlmenueAusblendenToolStripMenuItem.Checked = True
            Me.Label_Auswahl_Menue.Text = ""
            If perKlick Then
                If ttMenue IsNot Nothing Then ttMenue.Dispose()
                ttMenue = New ToolTip()
                ttMenue.ToolTipTitle = ""
                ttMenue.ToolTipIcon = ToolTipIcon.None
                ttMenue.IsBalloon = True
                ttMenue.Show("Mit [F3] oder Klick wieder öffnen", Panel_NavControl, -10, -30, 1500)
            End If
        Else
            Panel_NavControl.Width = 180
            Panel1offen = True
            NavBarControl1.Visible = True
            Me.AuswahlmenueAusblendenToolStripMenuItem.Checked = False
            Me.Label_Auswahl_Menue.Text = "Auswahl-Menü"
        End If
    End Sub

End Class
