Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        ToolTipItem9 = New DevExpress.Utils.ToolTipItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_OpenProfEdition = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_OpenPrivateEdition = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ku1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Ku2 = New System.Windows.Forms.ToolStripMenuItem
        Me.VermVerbAufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KontostaendeWerteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WertpapierkurseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuswahlmenueRechtsTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.AuswahlmenueAusblendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_PersDaten = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Einstellungen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ZugangspasswortSetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZugangspasswortLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.Benutzerverwaltung_TSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.BenutzerkennwortAendernTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.VertreterAendern_TSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.AlleKundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FinanzTermineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KundenlisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RechnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgrammRegistrierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_DS_sev = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenbankExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RücksicherungDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.DatenbankExportierenTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenbankImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.DatenbankenLoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenAktualisierenKundeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MusterdatenLoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.TEST_TSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeAufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BenutzerhandbuchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_Erfassungshilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.StartInformationenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Videos = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_aktuelleInfos = New System.Windows.Forms.ToolStripMenuItem
        Me.PruefungAufProgrammupdateTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.HinweiseZuNeuenProgrammversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomepageAufrufenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_TechProgInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel_Lizenznehmer = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_Kunde = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSL_Hinweis = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel_User = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelVersion = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label_Auswahl_Menue = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.UebersichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PersDatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AufgabenHistorieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dokumente_TSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.BilanzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VermögenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerbindlichkeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_WP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_WP_AW = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagrammeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerwendungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssetklassengliederungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnlagendiagrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenditeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SicherheitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LiquiditaetFestlegungsdauerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VermögensentwicklungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.EinnahmenAusgabenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FreistellungsaufträgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DiagrammeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EinnAusKapitalvermögenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JahresübersichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KontoumsätzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EAChronoTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton_HH = New System.Windows.Forms.ToolStripDropDownButton
        Me.EinnahmenAusgabenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.DiagrammeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DurchschnittProKategorieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AusgabenfilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SparIdeenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton_Vtrg = New System.Windows.Forms.ToolStripDropDownButton
        Me.VersicherungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VertraegeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VertragspartnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButtonTermine = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Analyse = New System.Windows.Forms.ToolStripDropDownButton
        Me.TSMI_Ziele = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_Analyse = New System.Windows.Forms.ToolStripMenuItem
        Me.TSB_Analyse_Strategie = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparatorANALYSE = New System.Windows.Forms.ToolStripSeparator
        Me.TSButtonDruckExport = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.TSDropDownPersDaten = New System.Windows.Forms.ToolStripDropDownButton
        Me.EinstellungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WertpapiereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WaehrungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelF = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel_blau2 = New System.Windows.Forms.Panel
        Me.Panel_blau1 = New System.Windows.Forms.Panel
        Me.Panel_NavControl = New System.Windows.Forms.Panel
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroupUE = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_UE_UE = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EI_PS = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_AL_AU = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EI_Dokumente = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupPROF = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_Prof_Wahl = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_Prof_Terminliste = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_Prof_Kunden = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupVV = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_VV_VV = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Verm = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Verb = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_WP = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItemLeer = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBar_VV_Diagramme = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_WP_AW = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Verwendung = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Assets = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Anlagediagramm = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Rendite = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Sicherheit = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Laufzeit = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_HVE = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupEA = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_EA_EinAus = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_Freistellungsauftraege = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_Diagramme = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_EinKapVerm = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_Jahresübersicht = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_Kontoumsaetze = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_chrono = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupHH = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_HH_EA = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_HH_Diagramme = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_HH_Auswertung = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_HH_AusgFilter = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupVT = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_VT_Versicherungen = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VT_Verträge = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VT_VPartner = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupTT = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_TT_Termine = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupAY = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_AY_ZI = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_AY_Analyse = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_AY_Analyse_Strategie = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupDE = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_DE_ReportAuswahl = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupEI = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem_EI_ProgEinst = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EI_Wertpapiere = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItemWaehrungen = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_HH_SparIdeen = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EA_Einkommensentwicklung = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_EI_VersAng = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem_VV_Entwicklung = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBoxLI = New System.Windows.Forms.PictureBox
        Me.PictureBoxRE = New System.Windows.Forms.PictureBox
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.NavBarItem_VV_Diagramme = New DevExpress.XtraNavBar.NavBarItem
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.AlertControl1 = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel_NavControl.SuspendLayout()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.DatenToolStripMenuItem, Me.EinstellungenToolStripMenuItem, Me.AlleKundenToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_OpenProfEdition, Me.TSMI_OpenPrivateEdition, Me.VermVerbAufrufenToolStripMenuItem, Me.toolStripSeparator, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'TSMI_OpenProfEdition
        '
        Me.TSMI_OpenProfEdition.Image = My.Resources.Resources.openfolderHS
        Me.TSMI_OpenProfEdition.Name = "TSMI_OpenProfEdition"
        Me.TSMI_OpenProfEdition.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.TSMI_OpenProfEdition.Size = New System.Drawing.Size(205, 22)
        Me.TSMI_OpenProfEdition.Text = "Öffnen"
        '
        'TSMI_OpenPrivateEdition
        '
        Me.TSMI_OpenPrivateEdition.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Ku1, Me.TSMI_Ku2})
        Me.TSMI_OpenPrivateEdition.Image = My.Resources.Resources.openfolderHS
        Me.TSMI_OpenPrivateEdition.Name = "TSMI_OpenPrivateEdition"
        Me.TSMI_OpenPrivateEdition.Size = New System.Drawing.Size(205, 22)
        Me.TSMI_OpenPrivateEdition.Text = "Öffnen"
        '
        'TSMI_Ku1
        '
        Me.TSMI_Ku1.Image = CType(resources.GetObject("TSMI_Ku1.Image"), System.Drawing.Image)
        Me.TSMI_Ku1.Name = "TSMI_Ku1"
        Me.TSMI_Ku1.Size = New System.Drawing.Size(67, 22)
        '
        'TSMI_Ku2
        '
        Me.TSMI_Ku2.Image = CType(resources.GetObject("TSMI_Ku2.Image"), System.Drawing.Image)
        Me.TSMI_Ku2.Name = "TSMI_Ku2"
        Me.TSMI_Ku2.Size = New System.Drawing.Size(67, 22)
        '
        'VermVerbAufrufenToolStripMenuItem
        '
        Me.VermVerbAufrufenToolStripMenuItem.Name = "VermVerbAufrufenToolStripMenuItem"
        Me.VermVerbAufrufenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.VermVerbAufrufenToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.VermVerbAufrufenToolStripMenuItem.Text = "Verm Verb aufrufen"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(202, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.BeendenToolStripMenuItem.Text = "Programm &beenden"
        '
        'DatenToolStripMenuItem
        '
        Me.DatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KontostaendeWerteToolStripMenuItem, Me.WertpapierkurseToolStripMenuItem})
        Me.DatenToolStripMenuItem.Name = "DatenToolStripMenuItem"
        Me.DatenToolStripMenuItem.Size = New System.Drawing.Size(121, 20)
        Me.DatenToolStripMenuItem.Text = "Kontostände, Kurse"
        '
        'KontostaendeWerteToolStripMenuItem
        '
        Me.KontostaendeWerteToolStripMenuItem.Name = "KontostaendeWerteToolStripMenuItem"
        Me.KontostaendeWerteToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.KontostaendeWerteToolStripMenuItem.Text = "Kontostände, Werte"
        '
        'WertpapierkurseToolStripMenuItem
        '
        Me.WertpapierkurseToolStripMenuItem.Name = "WertpapierkurseToolStripMenuItem"
        Me.WertpapierkurseToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.WertpapierkurseToolStripMenuItem.Text = "Wertpapier- u. Devisenkurse"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswahlmenueRechtsTSMI, Me.AuswahlmenueAusblendenToolStripMenuItem, Me.ToolStripSeparator21, Me.TSMI_PersDaten, Me.TSMI_Einstellungen, Me.ToolStripSeparator20, Me.ZugangspasswortSetzenToolStripMenuItem, Me.ZugangspasswortLöschenToolStripMenuItem, Me.ToolStripSeparator19, Me.Benutzerverwaltung_TSMI, Me.BenutzerkennwortAendernTSMI, Me.VertreterAendern_TSMI})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'AuswahlmenueRechtsTSMI
        '
        Me.AuswahlmenueRechtsTSMI.Name = "AuswahlmenueRechtsTSMI"
        Me.AuswahlmenueRechtsTSMI.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.AuswahlmenueRechtsTSMI.Size = New System.Drawing.Size(265, 22)
        Me.AuswahlmenueRechtsTSMI.Text = "Auswahlmenü links-rechts-oben"
        '
        'AuswahlmenueAusblendenToolStripMenuItem
        '
        Me.AuswahlmenueAusblendenToolStripMenuItem.Name = "AuswahlmenueAusblendenToolStripMenuItem"
        Me.AuswahlmenueAusblendenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.AuswahlmenueAusblendenToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AuswahlmenueAusblendenToolStripMenuItem.Text = "Auswahlmenü ausblenden"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(262, 6)
        '
        'TSMI_PersDaten
        '
        Me.TSMI_PersDaten.Image = CType(resources.GetObject("TSMI_PersDaten.Image"), System.Drawing.Image)
        Me.TSMI_PersDaten.Name = "TSMI_PersDaten"
        Me.TSMI_PersDaten.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_PersDaten.Text = "Persönliche Daten"
        '
        'TSMI_Einstellungen
        '
        Me.TSMI_Einstellungen.Image = CType(resources.GetObject("TSMI_Einstellungen.Image"), System.Drawing.Image)
        Me.TSMI_Einstellungen.Name = "TSMI_Einstellungen"
        Me.TSMI_Einstellungen.Size = New System.Drawing.Size(265, 22)
        Me.TSMI_Einstellungen.Text = "Programmeinstellungen"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(262, 6)
        '
        'ZugangspasswortSetzenToolStripMenuItem
        '
        Me.ZugangspasswortSetzenToolStripMenuItem.Image = CType(resources.GetObject("ZugangspasswortSetzenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZugangspasswortSetzenToolStripMenuItem.Name = "ZugangspasswortSetzenToolStripMenuItem"
        Me.ZugangspasswortSetzenToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ZugangspasswortSetzenToolStripMenuItem.Text = "Zugangspasswort setzen (DB)"
        '
        'ZugangspasswortLöschenToolStripMenuItem
        '
        Me.ZugangspasswortLöschenToolStripMenuItem.Image = CType(resources.GetObject("ZugangspasswortLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZugangspasswortLöschenToolStripMenuItem.Name = "ZugangspasswortLöschenToolStripMenuItem"
        Me.ZugangspasswortLöschenToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ZugangspasswortLöschenToolStripMenuItem.Text = "Zugangspasswort löschen (DB)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(262, 6)
        '
        'Benutzerverwaltung_TSMI
        '
        Me.Benutzerverwaltung_TSMI.Image = My.Resources.Resources.group
        Me.Benutzerverwaltung_TSMI.Name = "Benutzerverwaltung_TSMI"
        Me.Benutzerverwaltung_TSMI.Size = New System.Drawing.Size(265, 22)
        Me.Benutzerverwaltung_TSMI.Text = "Benutzerverwaltung"
        '
        'BenutzerkennwortAendernTSMI
        '
        Me.BenutzerkennwortAendernTSMI.Image = CType(resources.GetObject("BenutzerkennwortAendernTSMI.Image"), System.Drawing.Image)
        Me.BenutzerkennwortAendernTSMI.Name = "BenutzerkennwortAendernTSMI"
        Me.BenutzerkennwortAendernTSMI.Size = New System.Drawing.Size(265, 22)
        Me.BenutzerkennwortAendernTSMI.Text = "Benutzerkennwort ändern"
        '
        'VertreterAendern_TSMI
        '
        Me.VertreterAendern_TSMI.Name = "VertreterAendern_TSMI"
        Me.VertreterAendern_TSMI.Size = New System.Drawing.Size(265, 22)
        Me.VertreterAendern_TSMI.Text = "Vertreter ändern"
        '
        'AlleKundenToolStripMenuItem
        '
        Me.AlleKundenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FinanzTermineToolStripMenuItem, Me.KundenlisteToolStripMenuItem})
        Me.AlleKundenToolStripMenuItem.Name = "AlleKundenToolStripMenuItem"
        Me.AlleKundenToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.AlleKundenToolStripMenuItem.Text = "Alle Kunden"
        '
        'FinanzTermineToolStripMenuItem
        '
        Me.FinanzTermineToolStripMenuItem.Image = CType(resources.GetObject("FinanzTermineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FinanzTermineToolStripMenuItem.Name = "FinanzTermineToolStripMenuItem"
        Me.FinanzTermineToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.FinanzTermineToolStripMenuItem.Text = "Finanztermine"
        '
        'KundenlisteToolStripMenuItem
        '
        Me.KundenlisteToolStripMenuItem.Image = My.Resources.Resources.printer
        Me.KundenlisteToolStripMenuItem.Name = "KundenlisteToolStripMenuItem"
        Me.KundenlisteToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.KundenlisteToolStripMenuItem.Text = "Kundenliste"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechnerToolStripMenuItem, Me.ProgrammRegistrierenToolStripMenuItem, Me.ToolStripSeparator4, Me.TSMI_DS_sev, Me.DatenbankExportierenToolStripMenuItem, Me.RücksicherungDialogToolStripMenuItem, Me.ToolStripSeparator17, Me.DatenbankExportierenTSMI, Me.DatenbankImportierenToolStripMenuItem, Me.ToolStripSeparator16, Me.DatenbankenLoeschenToolStripMenuItem, Me.DatenAktualisierenKundeToolStripMenuItem, Me.MusterdatenLoeschenToolStripMenuItem, Me.ToolStripSeparator18, Me.TEST_TSMI})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        '
        'RechnerToolStripMenuItem
        '
        Me.RechnerToolStripMenuItem.Image = My.Resources.Resources.CalculatorHS
        Me.RechnerToolStripMenuItem.Name = "RechnerToolStripMenuItem"
        Me.RechnerToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RechnerToolStripMenuItem.Text = "Rechner"
        '
        'ProgrammRegistrierenToolStripMenuItem
        '
        Me.ProgrammRegistrierenToolStripMenuItem.Image = CType(resources.GetObject("ProgrammRegistrierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProgrammRegistrierenToolStripMenuItem.Name = "ProgrammRegistrierenToolStripMenuItem"
        Me.ProgrammRegistrierenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ProgrammRegistrierenToolStripMenuItem.Text = "Programm registrieren"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(249, 6)
        '
        'TSMI_DS_sev
        '
        Me.TSMI_DS_sev.Image = CType(resources.GetObject("TSMI_DS_sev.Image"), System.Drawing.Image)
        Me.TSMI_DS_sev.Name = "TSMI_DS_sev"
        Me.TSMI_DS_sev.Size = New System.Drawing.Size(252, 22)
        Me.TSMI_DS_sev.Text = "Datensicherung starten "
        '
        'DatenbankExportierenToolStripMenuItem
        '
        Me.DatenbankExportierenToolStripMenuItem.Image = CType(resources.GetObject("DatenbankExportierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatenbankExportierenToolStripMenuItem.Name = "DatenbankExportierenToolStripMenuItem"
        Me.DatenbankExportierenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DatenbankExportierenToolStripMenuItem.Text = "Datenbank exportieren"
        '
        'RücksicherungDialogToolStripMenuItem
        '
        Me.RücksicherungDialogToolStripMenuItem.Image = CType(resources.GetObject("RücksicherungDialogToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RücksicherungDialogToolStripMenuItem.Name = "RücksicherungDialogToolStripMenuItem"
        Me.RücksicherungDialogToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RücksicherungDialogToolStripMenuItem.Text = "Gesicherte Daten wiederherstellen"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(249, 6)
        '
        'DatenbankExportierenTSMI
        '
        Me.DatenbankExportierenTSMI.Image = CType(resources.GetObject("DatenbankExportierenTSMI.Image"), System.Drawing.Image)
        Me.DatenbankExportierenTSMI.Name = "DatenbankExportierenTSMI"
        Me.DatenbankExportierenTSMI.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.DatenbankExportierenTSMI.Size = New System.Drawing.Size(252, 22)
        Me.DatenbankExportierenTSMI.Text = "Datenbank exportieren"
        Me.DatenbankExportierenTSMI.Visible = False
        '
        'DatenbankImportierenToolStripMenuItem
        '
        Me.DatenbankImportierenToolStripMenuItem.Name = "DatenbankImportierenToolStripMenuItem"
        Me.DatenbankImportierenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DatenbankImportierenToolStripMenuItem.Text = "Datenbank importieren"
        Me.DatenbankImportierenToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(249, 6)
        Me.ToolStripSeparator16.Visible = False
        '
        'DatenbankenLoeschenToolStripMenuItem
        '
        Me.DatenbankenLoeschenToolStripMenuItem.AutoToolTip = True
        Me.DatenbankenLoeschenToolStripMenuItem.Image = CType(resources.GetObject("DatenbankenLoeschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatenbankenLoeschenToolStripMenuItem.Name = "DatenbankenLoeschenToolStripMenuItem"
        Me.DatenbankenLoeschenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DatenbankenLoeschenToolStripMenuItem.Text = "Alle Datenbanken löschen..."
        Me.DatenbankenLoeschenToolStripMenuItem.ToolTipText = "Nur direkt vor einer Programm-Deinstallation vornehmen!"
        '
        'DatenAktualisierenKundeToolStripMenuItem
        '
        Me.DatenAktualisierenKundeToolStripMenuItem.Name = "DatenAktualisierenKundeToolStripMenuItem"
        Me.DatenAktualisierenKundeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.DatenAktualisierenKundeToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DatenAktualisierenKundeToolStripMenuItem.Text = "Daten aktualisieren (Kunde)"
        '
        'MusterdatenLoeschenToolStripMenuItem
        '
        Me.MusterdatenLoeschenToolStripMenuItem.Name = "MusterdatenLoeschenToolStripMenuItem"
        Me.MusterdatenLoeschenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.MusterdatenLoeschenToolStripMenuItem.Text = "Musterdaten löschen"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(249, 6)
        '
        'TEST_TSMI
        '
        Me.TEST_TSMI.Name = "TEST_TSMI"
        Me.TEST_TSMI.Size = New System.Drawing.Size(252, 22)
        Me.TEST_TSMI.Text = "TEST-Nur in Entwicklung sichtbar"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeAufrufenToolStripMenuItem, Me.BenutzerhandbuchToolStripMenuItem, Me.SupportToolStripMenuItem, Me.ToolStripSeparator13, Me.ToolStripMenuItem_Erfassungshilfe, Me.StartInformationenToolStripMenuItem1, Me.TSMI_Videos, Me.ToolStripSeparator3, Me.TSMI_aktuelleInfos, Me.PruefungAufProgrammupdateTSMI, Me.HinweiseZuNeuenProgrammversionToolStripMenuItem, Me.HomepageAufrufenToolStripMenuItem, Me.ToolStripSeparator14, Me.TSMI_TechProgInfo, Me.ÜberToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe, Infos"
        '
        'HilfeAufrufenToolStripMenuItem
        '
        Me.HilfeAufrufenToolStripMenuItem.Name = "HilfeAufrufenToolStripMenuItem"
        Me.HilfeAufrufenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeAufrufenToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HilfeAufrufenToolStripMenuItem.Text = "Hilfe aufrufen"
        '
        'BenutzerhandbuchToolStripMenuItem
        '
        Me.BenutzerhandbuchToolStripMenuItem.Name = "BenutzerhandbuchToolStripMenuItem"
        Me.BenutzerhandbuchToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.BenutzerhandbuchToolStripMenuItem.Text = "Hilfe im Internet"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.SupportToolStripMenuItem.Text = "Support @"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(246, 6)
        '
        'ToolStripMenuItem_Erfassungshilfe
        '
        Me.ToolStripMenuItem_Erfassungshilfe.Name = "ToolStripMenuItem_Erfassungshilfe"
        Me.ToolStripMenuItem_Erfassungshilfe.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem_Erfassungshilfe.Text = "Hinweise zur Bedienung"
        '
        'StartInformationenToolStripMenuItem1
        '
        Me.StartInformationenToolStripMenuItem1.Name = "StartInformationenToolStripMenuItem1"
        Me.StartInformationenToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.StartInformationenToolStripMenuItem1.Text = "Start-Informationen"
        '
        'TSMI_Videos
        '
        Me.TSMI_Videos.Name = "TSMI_Videos"
        Me.TSMI_Videos.Size = New System.Drawing.Size(249, 22)
        Me.TSMI_Videos.Text = "Videos Youtube @ "
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(246, 6)
        '
        'TSMI_aktuelleInfos
        '
        Me.TSMI_aktuelleInfos.Image = CType(resources.GetObject("TSMI_aktuelleInfos.Image"), System.Drawing.Image)
        Me.TSMI_aktuelleInfos.Name = "TSMI_aktuelleInfos"
        Me.TSMI_aktuelleInfos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.TSMI_aktuelleInfos.Size = New System.Drawing.Size(249, 22)
        Me.TSMI_aktuelleInfos.Text = "Aktuelle Informationen @"
        '
        'PruefungAufProgrammupdateTSMI
        '
        Me.PruefungAufProgrammupdateTSMI.Image = CType(resources.GetObject("PruefungAufProgrammupdateTSMI.Image"), System.Drawing.Image)
        Me.PruefungAufProgrammupdateTSMI.Name = "PruefungAufProgrammupdateTSMI"
        Me.PruefungAufProgrammupdateTSMI.Size = New System.Drawing.Size(249, 22)
        Me.PruefungAufProgrammupdateTSMI.Text = "Auf neue Version prüfen @"
        '
        'HinweiseZuNeuenProgrammversionToolStripMenuItem
        '
        Me.HinweiseZuNeuenProgrammversionToolStripMenuItem.Name = "HinweiseZuNeuenProgrammversionToolStripMenuItem"
        Me.HinweiseZuNeuenProgrammversionToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HinweiseZuNeuenProgrammversionToolStripMenuItem.Text = "Hinweise zur neuen Version"
        '
        'HomepageAufrufenToolStripMenuItem
        '
        Me.HomepageAufrufenToolStripMenuItem.Name = "HomepageAufrufenToolStripMenuItem"
        Me.HomepageAufrufenToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HomepageAufrufenToolStripMenuItem.Text = "ELRADOR im Internet @"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(246, 6)
        '
        'TSMI_TechProgInfo
        '
        Me.TSMI_TechProgInfo.Image = CType(resources.GetObject("TSMI_TechProgInfo.Image"), System.Drawing.Image)
        Me.TSMI_TechProgInfo.Name = "TSMI_TechProgInfo"
        Me.TSMI_TechProgInfo.Size = New System.Drawing.Size(249, 22)
        Me.TSMI_TechProgInfo.Text = "Systeminformationen"
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        Me.ÜberToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ÜberToolStripMenuItem.Text = "über ..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Lizenznehmer, Me.ToolStripStatusLabel_Kunde, Me.ToolStripSL_Hinweis, Me.ToolStripStatusLabel_User, Me.ToolStripStatusLabelVersion})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 682)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Lizenznehmer
        '
        Me.ToolStripStatusLabel_Lizenznehmer.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel_Lizenznehmer.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_Lizenznehmer.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel_Lizenznehmer.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripStatusLabel_Lizenznehmer.Name = "ToolStripStatusLabel_Lizenznehmer"
        Me.ToolStripStatusLabel_Lizenznehmer.Size = New System.Drawing.Size(84, 19)
        Me.ToolStripStatusLabel_Lizenznehmer.Text = "Lizenznehmer"
        Me.ToolStripStatusLabel_Lizenznehmer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel_Lizenznehmer.ToolTipText = "Lizenznehmer"
        '
        'ToolStripStatusLabel_Kunde
        '
        Me.ToolStripStatusLabel_Kunde.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel_Kunde.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_Kunde.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel_Kunde.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripStatusLabel_Kunde.Name = "ToolStripStatusLabel_Kunde"
        Me.ToolStripStatusLabel_Kunde.Size = New System.Drawing.Size(773, 19)
        Me.ToolStripStatusLabel_Kunde.Spring = True
        Me.ToolStripStatusLabel_Kunde.Text = "Kunde"
        Me.ToolStripStatusLabel_Kunde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel_Kunde.ToolTipText = "aktiver Mandant"
        '
        'ToolStripSL_Hinweis
        '
        Me.ToolStripSL_Hinweis.Name = "ToolStripSL_Hinweis"
        Me.ToolStripSL_Hinweis.Size = New System.Drawing.Size(0, 19)
        '
        'ToolStripStatusLabel_User
        '
        Me.ToolStripStatusLabel_User.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel_User.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel_User.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel_User.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripStatusLabel_User.Name = "ToolStripStatusLabel_User"
        Me.ToolStripStatusLabel_User.Size = New System.Drawing.Size(34, 19)
        Me.ToolStripStatusLabel_User.Text = "User"
        Me.ToolStripStatusLabel_User.ToolTipText = "aktiver Benutzer"
        '
        'ToolStripStatusLabelVersion
        '
        Me.ToolStripStatusLabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabelVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabelVersion.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabelVersion.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripStatusLabelVersion.Name = "ToolStripStatusLabelVersion"
        Me.ToolStripStatusLabelVersion.Size = New System.Drawing.Size(106, 19)
        Me.ToolStripStatusLabelVersion.Text = "Programmversion"
        Me.ToolStripStatusLabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Auswahl_Menue
        '
        Me.Label_Auswahl_Menue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Bottom, System.Windows.Forms.AnchorStyles)
        Me.Label_Auswahl_Menue.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Menue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Auswahl_Menue.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Auswahl_Menue.ForeColor = System.Drawing.Color.Black
        Me.Label_Auswahl_Menue.Location = New System.Drawing.Point(0, 0)
        Me.Label_Auswahl_Menue.Name = "Label_Auswahl_Menue"
        Me.Label_Auswahl_Menue.Size = New System.Drawing.Size(180, 40)
        '
        'ToolTipItem9
        '
        ToolTipTitleItem1.Text = "Ausblenden - Einblenden "
        SuperToolTip4.Items.Add(ToolTipTitleItem1)
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Hier klicken, um das Menü für mehr Platz auszublenden bzw. wieder einzublenden."
        SuperToolTip4.Items.Add(ToolTipItem9)
        Me.ToolTipController1.SetSuperTip(Me.Label_Auswahl_Menue, SuperToolTip4)
        Me.Label_Auswahl_Menue.TabIndex = 0
        Me.Label_Auswahl_Menue.Text = "Auswahl-Menü"
        Me.Label_Auswahl_Menue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackgroundImage = My.Resources.Resources.hgtoolbarblau
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton2, Me.ToolStripSeparator8, Me.ToolStripDropDownButton1, Me.ToolStripSeparator9, Me.ToolStripDropDownButton2, Me.ToolStripSeparator10, Me.ToolStripDropDownButton_HH, Me.ToolStripSeparator11, Me.ToolStripDropDownButton_Vtrg, Me.ToolStripSeparator12, Me.ToolStripDropDownButtonTermine, Me.ToolStripSeparator5, Me.TSB_Analyse, Me.ToolStripSeparatorANALYSE, Me.TSButtonDruckExport, Me.ToolStripSeparator15, Me.TSDropDownPersDaten})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.ShowItemToolTips = False
        Me.ToolStrip2.Size = New System.Drawing.Size(1012, 25)
        Me.ToolStrip2.TabIndex = 7
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel1.Text = " "
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UebersichtToolStripMenuItem, Me.PersDatenToolStripMenuItem, Me.AufgabenHistorieToolStripMenuItem, Me.Dokumente_TSMI})
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton2.Text = "Allgemein"
        '
        'UebersichtToolStripMenuItem
        '
        Me.UebersichtToolStripMenuItem.Image = CType(resources.GetObject("UebersichtToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UebersichtToolStripMenuItem.Name = "UebersichtToolStripMenuItem"
        Me.UebersichtToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.UebersichtToolStripMenuItem.Text = "Übersicht"
        '
        'PersDatenToolStripMenuItem
        '
        Me.PersDatenToolStripMenuItem.Image = My.Resources.Resources.status_online
        Me.PersDatenToolStripMenuItem.Name = "PersDatenToolStripMenuItem"
        Me.PersDatenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PersDatenToolStripMenuItem.Text = "persönliche Daten"
        '
        'AufgabenHistorieToolStripMenuItem
        '
        Me.AufgabenHistorieToolStripMenuItem.Image = My.Resources.Resources.CommentHS
        Me.AufgabenHistorieToolStripMenuItem.Name = "AufgabenHistorieToolStripMenuItem"
        Me.AufgabenHistorieToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AufgabenHistorieToolStripMenuItem.Text = "Aufgaben, Historie"
        '
        'Dokumente_TSMI
        '
        Me.Dokumente_TSMI.Image = CType(resources.GetObject("Dokumente_TSMI.Image"), System.Drawing.Image)
        Me.Dokumente_TSMI.Name = "Dokumente_TSMI"
        Me.Dokumente_TSMI.Size = New System.Drawing.Size(173, 22)
        Me.Dokumente_TSMI.Text = "Dokumente"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BilanzToolStripMenuItem, Me.VermögenToolStripMenuItem, Me.VerbindlichkeitenToolStripMenuItem, Me.TSMI_WP, Me.ToolStripSeparator1, Me.TSMI_WP_AW, Me.DiagrammeToolStripMenuItem, Me.VerwendungToolStripMenuItem, Me.AssetklassengliederungToolStripMenuItem, Me.AnlagendiagrammToolStripMenuItem, Me.RenditeToolStripMenuItem, Me.SicherheitToolStripMenuItem, Me.LiquiditaetFestlegungsdauerToolStripMenuItem, Me.VermögensentwicklungToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripDropDownButton1.Text = "Vermögen Verbindlichkeiten"
        '
        'BilanzToolStripMenuItem
        '
        Me.BilanzToolStripMenuItem.Image = CType(resources.GetObject("BilanzToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BilanzToolStripMenuItem.Name = "BilanzToolStripMenuItem"
        Me.BilanzToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.BilanzToolStripMenuItem.Text = " Vermögen - Verbindlichkeiten"
        '
        'VermögenToolStripMenuItem
        '
        Me.VermögenToolStripMenuItem.Name = "VermögenToolStripMenuItem"
        Me.VermögenToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.VermögenToolStripMenuItem.Text = "  Vermögen"
        '
        'VerbindlichkeitenToolStripMenuItem
        '
        Me.VerbindlichkeitenToolStripMenuItem.Name = "VerbindlichkeitenToolStripMenuItem"
        Me.VerbindlichkeitenToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.VerbindlichkeitenToolStripMenuItem.Text = "  Verbindlichkeiten"
        '
        'TSMI_WP
        '
        Me.TSMI_WP.Name = "TSMI_WP"
        Me.TSMI_WP.Size = New System.Drawing.Size(233, 22)
        Me.TSMI_WP.Text = "Wertpapiere"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'TSMI_WP_AW
        '
        Me.TSMI_WP_AW.Name = "TSMI_WP_AW"
        Me.TSMI_WP_AW.Size = New System.Drawing.Size(233, 22)
        Me.TSMI_WP_AW.Text = "Wertpapiere Auswertungen"
        '
        'DiagrammeToolStripMenuItem
        '
        Me.DiagrammeToolStripMenuItem.Image = CType(resources.GetObject("DiagrammeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DiagrammeToolStripMenuItem.Name = "DiagrammeToolStripMenuItem"
        Me.DiagrammeToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.DiagrammeToolStripMenuItem.Text = "VermVerb-Diagramme"
        '
        'VerwendungToolStripMenuItem
        '
        Me.VerwendungToolStripMenuItem.Image = CType(resources.GetObject("VerwendungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerwendungToolStripMenuItem.Name = "VerwendungToolStripMenuItem"
        Me.VerwendungToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.VerwendungToolStripMenuItem.Text = "Verwendungszweck"
        '
        'AssetklassengliederungToolStripMenuItem
        '
        Me.AssetklassengliederungToolStripMenuItem.Name = "AssetklassengliederungToolStripMenuItem"
        Me.AssetklassengliederungToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AssetklassengliederungToolStripMenuItem.Text = "Assetklassen"
        '
        'AnlagendiagrammToolStripMenuItem
        '
        Me.AnlagendiagrammToolStripMenuItem.Name = "AnlagendiagrammToolStripMenuItem"
        Me.AnlagendiagrammToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AnlagendiagrammToolStripMenuItem.Text = "Anlagendiagramm"
        '
        'RenditeToolStripMenuItem
        '
        Me.RenditeToolStripMenuItem.Name = "RenditeToolStripMenuItem"
        Me.RenditeToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.RenditeToolStripMenuItem.Text = "Rentabilität"
        '
        'SicherheitToolStripMenuItem
        '
        Me.SicherheitToolStripMenuItem.Name = "SicherheitToolStripMenuItem"
        Me.SicherheitToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SicherheitToolStripMenuItem.Text = "Risikoklassen"
        '
        'LiquiditaetFestlegungsdauerToolStripMenuItem
        '
        Me.LiquiditaetFestlegungsdauerToolStripMenuItem.Name = "LiquiditaetFestlegungsdauerToolStripMenuItem"
        Me.LiquiditaetFestlegungsdauerToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.LiquiditaetFestlegungsdauerToolStripMenuItem.Text = "Liquidität"
        '
        'VermögensentwicklungToolStripMenuItem
        '
        Me.VermögensentwicklungToolStripMenuItem.Name = "VermögensentwicklungToolStripMenuItem"
        Me.VermögensentwicklungToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.VermögensentwicklungToolStripMenuItem.Text = "Vermögensentwicklung"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinnahmenAusgabenToolStripMenuItem, Me.FreistellungsaufträgeToolStripMenuItem, Me.ToolStripSeparator2, Me.DiagrammeToolStripMenuItem1, Me.EinnAusKapitalvermögenToolStripMenuItem, Me.JahresübersichtToolStripMenuItem, Me.KontoumsätzeToolStripMenuItem, Me.EAChronoTSMI})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripDropDownButton2.Text = "Einnahmen Ausgaben"
        '
        'EinnahmenAusgabenToolStripMenuItem
        '
        Me.EinnahmenAusgabenToolStripMenuItem.Image = CType(resources.GetObject("EinnahmenAusgabenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EinnahmenAusgabenToolStripMenuItem.Name = "EinnahmenAusgabenToolStripMenuItem"
        Me.EinnahmenAusgabenToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EinnahmenAusgabenToolStripMenuItem.Text = "Einnahmen - Ausgaben"
        '
        'FreistellungsaufträgeToolStripMenuItem
        '
        Me.FreistellungsaufträgeToolStripMenuItem.Name = "FreistellungsaufträgeToolStripMenuItem"
        Me.FreistellungsaufträgeToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.FreistellungsaufträgeToolStripMenuItem.Text = "Freistellungsaufträge"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'DiagrammeToolStripMenuItem1
        '
        Me.DiagrammeToolStripMenuItem1.Image = CType(resources.GetObject("DiagrammeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DiagrammeToolStripMenuItem1.Name = "DiagrammeToolStripMenuItem1"
        Me.DiagrammeToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.DiagrammeToolStripMenuItem1.Text = "Diagramme"
        '
        'EinnAusKapitalvermögenToolStripMenuItem
        '
        Me.EinnAusKapitalvermögenToolStripMenuItem.Name = "EinnAusKapitalvermögenToolStripMenuItem"
        Me.EinnAusKapitalvermögenToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EinnAusKapitalvermögenToolStripMenuItem.Text = "Einnahmen aus Kapitalverm. / FStA"
        '
        'JahresübersichtToolStripMenuItem
        '
        Me.JahresübersichtToolStripMenuItem.Name = "JahresübersichtToolStripMenuItem"
        Me.JahresübersichtToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.JahresübersichtToolStripMenuItem.Text = "Jahresübersicht"
        '
        'KontoumsätzeToolStripMenuItem
        '
        Me.KontoumsätzeToolStripMenuItem.Name = "KontoumsätzeToolStripMenuItem"
        Me.KontoumsätzeToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.KontoumsätzeToolStripMenuItem.Text = "Kontobewegungen"
        '
        'EAChronoTSMI
        '
        Me.EAChronoTSMI.Name = "EAChronoTSMI"
        Me.EAChronoTSMI.Size = New System.Drawing.Size(259, 22)
        Me.EAChronoTSMI.Text = "E/A chronologisch"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton_HH
        '
        Me.ToolStripDropDownButton_HH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinnahmenAusgabenToolStripMenuItem1, Me.ToolStripSeparator6, Me.DiagrammeToolStripMenuItem2, Me.DurchschnittProKategorieToolStripMenuItem, Me.AusgabenfilterToolStripMenuItem, Me.ToolStripSeparator7, Me.SparIdeenToolStripMenuItem})
        Me.ToolStripDropDownButton_HH.Image = CType(resources.GetObject("ToolStripDropDownButton_HH.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_HH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_HH.Name = "ToolStripDropDownButton_HH"
        Me.ToolStripDropDownButton_HH.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripDropDownButton_HH.Text = "Haushaltsbuch"
        '
        'EinnahmenAusgabenToolStripMenuItem1
        '
        Me.EinnahmenAusgabenToolStripMenuItem1.Name = "EinnahmenAusgabenToolStripMenuItem1"
        Me.EinnahmenAusgabenToolStripMenuItem1.Size = New System.Drawing.Size(198, 22)
        Me.EinnahmenAusgabenToolStripMenuItem1.Text = "Einnahmen - Ausgaben"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(195, 6)
        '
        'DiagrammeToolStripMenuItem2
        '
        Me.DiagrammeToolStripMenuItem2.Name = "DiagrammeToolStripMenuItem2"
        Me.DiagrammeToolStripMenuItem2.Size = New System.Drawing.Size(198, 22)
        Me.DiagrammeToolStripMenuItem2.Text = "Diagramme"
        '
        'DurchschnittProKategorieToolStripMenuItem
        '
        Me.DurchschnittProKategorieToolStripMenuItem.Name = "DurchschnittProKategorieToolStripMenuItem"
        Me.DurchschnittProKategorieToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DurchschnittProKategorieToolStripMenuItem.Text = "Auswertung"
        '
        'AusgabenfilterToolStripMenuItem
        '
        Me.AusgabenfilterToolStripMenuItem.Name = "AusgabenfilterToolStripMenuItem"
        Me.AusgabenfilterToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AusgabenfilterToolStripMenuItem.Text = "Ausgabenfilter"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(195, 6)
        Me.ToolStripSeparator7.Visible = False
        '
        'SparIdeenToolStripMenuItem
        '
        Me.SparIdeenToolStripMenuItem.Name = "SparIdeenToolStripMenuItem"
        Me.SparIdeenToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.SparIdeenToolStripMenuItem.Text = "Sparideen"
        Me.SparIdeenToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton_Vtrg
        '
        Me.ToolStripDropDownButton_Vtrg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersicherungenToolStripMenuItem, Me.VertraegeToolStripMenuItem, Me.VertragspartnerToolStripMenuItem})
        Me.ToolStripDropDownButton_Vtrg.Image = CType(resources.GetObject("ToolStripDropDownButton_Vtrg.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Vtrg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Vtrg.Name = "ToolStripDropDownButton_Vtrg"
        Me.ToolStripDropDownButton_Vtrg.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripDropDownButton_Vtrg.Text = "Verträge"
        '
        'VersicherungenToolStripMenuItem
        '
        Me.VersicherungenToolStripMenuItem.Image = My.Resources.Resources.shield
        Me.VersicherungenToolStripMenuItem.Name = "VersicherungenToolStripMenuItem"
        Me.VersicherungenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.VersicherungenToolStripMenuItem.Text = "Versicherungsverträge"
        '
        'VertraegeToolStripMenuItem
        '
        Me.VertraegeToolStripMenuItem.Image = My.Resources.Resources.script_edit
        Me.VertraegeToolStripMenuItem.Name = "VertraegeToolStripMenuItem"
        Me.VertraegeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.VertraegeToolStripMenuItem.Text = "Alle Verträge"
        '
        'VertragspartnerToolStripMenuItem
        '
        Me.VertragspartnerToolStripMenuItem.Image = My.Resources.Resources.group
        Me.VertragspartnerToolStripMenuItem.Name = "VertragspartnerToolStripMenuItem"
        Me.VertragspartnerToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.VertragspartnerToolStripMenuItem.Text = "Vertragspartner"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButtonTermine
        '
        Me.ToolStripDropDownButtonTermine.Image = CType(resources.GetObject("ToolStripDropDownButtonTermine.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButtonTermine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButtonTermine.Name = "ToolStripDropDownButtonTermine"
        Me.ToolStripDropDownButtonTermine.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripDropDownButtonTermine.Text = "Termine"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Analyse
        '
        Me.TSB_Analyse.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_Ziele, Me.TSMI_Analyse, Me.TSB_Analyse_Strategie})
        Me.TSB_Analyse.Image = My.Resources.Resources.magnifier
        Me.TSB_Analyse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Analyse.Name = "TSB_Analyse"
        Me.TSB_Analyse.Size = New System.Drawing.Size(77, 22)
        Me.TSB_Analyse.Text = "Analyse"
        '
        'TSMI_Ziele
        '
        Me.TSMI_Ziele.Image = My.Resources.Resources.arrowup
        Me.TSMI_Ziele.Name = "TSMI_Ziele"
        Me.TSMI_Ziele.Size = New System.Drawing.Size(198, 22)
        Me.TSMI_Ziele.Text = "Ziele, Risikobereitschaft"
        '
        'TSMI_Analyse
        '
        Me.TSMI_Analyse.Image = My.Resources.Resources.magnifier
        Me.TSMI_Analyse.Name = "TSMI_Analyse"
        Me.TSMI_Analyse.Size = New System.Drawing.Size(198, 22)
        Me.TSMI_Analyse.Text = "Analyse"
        '
        'TSB_Analyse_Strategie
        '
        Me.TSB_Analyse_Strategie.Image = My.Resources.Resources.page_white_edit
        Me.TSB_Analyse_Strategie.Name = "TSB_Analyse_Strategie"
        Me.TSB_Analyse_Strategie.Size = New System.Drawing.Size(198, 22)
        Me.TSB_Analyse_Strategie.Text = "Analyse, Strategie"
        '
        'ToolStripSeparatorANALYSE
        '
        Me.ToolStripSeparatorANALYSE.Name = "ToolStripSeparatorANALYSE"
        Me.ToolStripSeparatorANALYSE.Size = New System.Drawing.Size(6, 25)
        '
        'TSButtonDruckExport
        '
        Me.TSButtonDruckExport.Image = My.Resources.Resources.printer
        Me.TSButtonDruckExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSButtonDruckExport.Name = "TSButtonDruckExport"
        Me.TSButtonDruckExport.Size = New System.Drawing.Size(58, 22)
        Me.TSButtonDruckExport.Text = "Druck"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'TSDropDownPersDaten
        '
        Me.TSDropDownPersDaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem1, Me.WertpapiereToolStripMenuItem, Me.WaehrungenToolStripMenuItem})
        Me.TSDropDownPersDaten.Image = My.Resources.Resources.cog
        Me.TSDropDownPersDaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSDropDownPersDaten.Name = "TSDropDownPersDaten"
        Me.TSDropDownPersDaten.Size = New System.Drawing.Size(107, 22)
        Me.TSDropDownPersDaten.Text = "Einstellungen"
        '
        'EinstellungenToolStripMenuItem1
        '
        Me.EinstellungenToolStripMenuItem1.Image = CType(resources.GetObject("EinstellungenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EinstellungenToolStripMenuItem1.Name = "EinstellungenToolStripMenuItem1"
        Me.EinstellungenToolStripMenuItem1.Size = New System.Drawing.Size(202, 22)
        Me.EinstellungenToolStripMenuItem1.Text = "Programmeinstellungen"
        '
        'WertpapiereToolStripMenuItem
        '
        Me.WertpapiereToolStripMenuItem.Image = My.Resources.Resources.PropertiesHS
        Me.WertpapiereToolStripMenuItem.Name = "WertpapiereToolStripMenuItem"
        Me.WertpapiereToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.WertpapiereToolStripMenuItem.Text = "Wertpapiere"
        '
        'WaehrungenToolStripMenuItem
        '
        Me.WaehrungenToolStripMenuItem.Image = My.Resources.Resources.money_dollar
        Me.WaehrungenToolStripMenuItem.Name = "WaehrungenToolStripMenuItem"
        Me.WaehrungenToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.WaehrungenToolStripMenuItem.Text = "Währungen"
        '
        'PanelF
        '
        Me.PanelF.AutoScroll = True
        Me.PanelF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PanelF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelF.Location = New System.Drawing.Point(181, 49)
        Me.PanelF.Name = "PanelF"
        Me.PanelF.Size = New System.Drawing.Size(830, 633)
        Me.PanelF.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(1, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(0, 633)
        Me.Panel2.TabIndex = 9
        '
        'Panel_blau2
        '
        Me.Panel_blau2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_blau2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_blau2.Location = New System.Drawing.Point(1011, 49)
        Me.Panel_blau2.Name = "Panel_blau2"
        Me.Panel_blau2.Size = New System.Drawing.Size(1, 633)
        Me.Panel_blau2.TabIndex = 6
        '
        'Panel_blau1
        '
        Me.Panel_blau1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_blau1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_blau1.Location = New System.Drawing.Point(0, 49)
        Me.Panel_blau1.Name = "Panel_blau1"
        Me.Panel_blau1.Size = New System.Drawing.Size(1, 633)
        Me.Panel_blau1.TabIndex = 5
        '
        'Panel_NavControl
        '
        Me.Panel_NavControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_NavControl.Controls.Add(Me.NavBarControl1)
        Me.Panel_NavControl.Controls.Add(Me.Panel6)
        Me.Panel_NavControl.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_NavControl.Location = New System.Drawing.Point(1, 49)
        Me.Panel_NavControl.Name = "Panel_NavControl"
        Me.Panel_NavControl.Size = New System.Drawing.Size(180, 633)
        Me.Panel_NavControl.TabIndex = 2
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroupUE
        Me.NavBarControl1.AllowSelectedLink = True
        Me.NavBarControl1.Appearance.GroupHeaderPressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NavBarControl1.Appearance.GroupHeaderPressed.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NavBarControl1.Appearance.GroupHeaderPressed.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.NavBarControl1.Appearance.GroupHeaderPressed.Options.UseBackColor = True
        Me.NavBarControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.NavBarControl1.ContentButtonHint = Nothing
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavBarControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroupPROF, Me.NavBarGroupUE, Me.NavBarGroupVV, Me.NavBarGroupEA, Me.NavBarGroupHH, Me.NavBarGroupVT, Me.NavBarGroupTT, Me.NavBarGroupAY, Me.NavBarGroupDE, Me.NavBarGroupEI})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavBarItem_VV_VV, Me.NavBarItem_VV_Verm, Me.NavBarItem_VV_Verb, Me.NavBarItem_UE_UE, Me.NavBarItem_VV_Anlagediagramm, Me.NavBarItem_VV_Laufzeit, Me.NavBarItem_VV_Sicherheit, Me.NavBarItem_VV_Rendite, Me.NavBarItem_VV_Verwendung, Me.NavBarItem_EA_EinAus, Me.NavBarItem_EA_Diagramme, Me.NavBarItem_EA_Jahresübersicht, Me.NavBarItem_EA_Kontoumsaetze, Me.NavBarItem_EA_EinKapVerm, Me.NavBarItem_EA_Freistellungsauftraege, Me.NavBarItem_EI_ProgEinst, Me.NavBarItem_EI_PS, Me.NavBarItem_DE_ReportAuswahl, Me.NavBarItem_VT_Verträge, Me.NavBarItem_VT_VPartner, Me.NavBarItem_HH_EA, Me.NavBarItem_HH_Diagramme, Me.NavBarItem_HH_Auswertung, Me.NavBarItem_HH_AusgFilter, Me.NavBarItem_HH_SparIdeen, Me.NavBarItem_TT_Termine, Me.NavBarItem_EA_Einkommensentwicklung, Me.NavBar_VV_Diagramme, Me.NavBarItem_EI_Wertpapiere, Me.NavBarItemWaehrungen, Me.NavBarItem3, Me.NavBarItemLeer, Me.NavBarItem_EI_VersAng, Me.NavBarItem_VV_Entwicklung, Me.NavBarItem4, Me.NavBarItem_VT_Versicherungen, Me.NavBarItem_AY_Analyse, Me.NavBarItem_EI_Dokumente, Me.NavBarItem_VV_Assets, Me.NavBarItem_VV_HVE, Me.NavBarItem_VV_WP, Me.NavBarItem_VV_WP_AW, Me.NavBarItem_AY_ZI, Me.NavBarItem_AL_AU, Me.NavBarItem_AY_Analyse_Strategie, Me.NavBarItem_Prof_Kunden, Me.NavBarItem_Prof_Terminliste, Me.NavBarItem_Prof_Wahl, Me.NavBarItem_EA_chrono})
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 40)
        Me.NavBarControl1.LookAndFeel.SkinName = "Money Twins"
        Me.NavBarControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 180
        Me.NavBarControl1.OptionsNavPane.ShowExpandButton = False
        Me.NavBarControl1.OptionsNavPane.ShowOverflowPanel = False
        Me.NavBarControl1.OptionsNavPane.ShowSplitter = False
        Me.NavBarControl1.Size = New System.Drawing.Size(180, 593)
        Me.NavBarControl1.SkinExplorerBarViewScrollStyle = DevExpress.XtraNavBar.SkinExplorerBarViewScrollStyle.ScrollBar
        Me.NavBarControl1.TabIndex = 12
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.Office3ViewInfoRegistrator
        '
        'NavBarGroupUE
        '
        Me.NavBarGroupUE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupUE.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupUE.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupUE.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupUE.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupUE.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupUE.Appearance.Options.UseBackColor = True
        Me.NavBarGroupUE.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupUE.Appearance.Options.UseFont = True
        Me.NavBarGroupUE.Appearance.Options.UseForeColor = True
        Me.NavBarGroupUE.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupUE.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupUE.AppearanceBackground.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupUE.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupUE.AppearanceBackground.Options.UseFont = True
        Me.NavBarGroupUE.Caption = "Allgemein"
        Me.NavBarGroupUE.Expanded = True
        Me.NavBarGroupUE.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupUE.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_UE_UE), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EI_PS), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_AL_AU), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EI_Dokumente)})
        Me.NavBarGroupUE.Name = "NavBarGroupUE"
        Me.NavBarGroupUE.SmallImageIndex = 17
        '
        'NavBarItem_UE_UE
        '
        Me.NavBarItem_UE_UE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.NavBarItem_UE_UE.Appearance.BackColor2 = System.Drawing.Color.White
        Me.NavBarItem_UE_UE.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_UE_UE.Appearance.Options.UseBackColor = True
        Me.NavBarItem_UE_UE.Appearance.Options.UseForeColor = True
        Me.NavBarItem_UE_UE.AppearanceDisabled.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_UE_UE.AppearanceDisabled.Options.UseFont = True
        Me.NavBarItem_UE_UE.AppearancePressed.BackColor = System.Drawing.Color.Silver
        Me.NavBarItem_UE_UE.AppearancePressed.Options.UseBackColor = True
        Me.NavBarItem_UE_UE.Caption = "Übersicht"
        Me.NavBarItem_UE_UE.LargeImageIndex = 28
        Me.NavBarItem_UE_UE.Name = "NavBarItem_UE_UE"
        Me.NavBarItem_UE_UE.SmallImage = CType(resources.GetObject("NavBarItem_UE_UE.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_UE_UE.SmallImageIndex = 28
        '
        'NavBarItem_EI_PS
        '
        Me.NavBarItem_EI_PS.Caption = "Persönliche Daten"
        Me.NavBarItem_EI_PS.LargeImage = CType(resources.GetObject("NavBarItem_EI_PS.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EI_PS.Name = "NavBarItem_EI_PS"
        Me.NavBarItem_EI_PS.SmallImage = CType(resources.GetObject("NavBarItem_EI_PS.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_AL_AU
        '
        Me.NavBarItem_AL_AU.Caption = "Termine, Notizen, Aufgaben"
        Me.NavBarItem_AL_AU.Name = "NavBarItem_AL_AU"
        Me.NavBarItem_AL_AU.SmallImage = My.Resources.Resources.CommentHS
        '
        'NavBarItem_EI_Dokumente
        '
        Me.NavBarItem_EI_Dokumente.Caption = "Dokumente"
        Me.NavBarItem_EI_Dokumente.Name = "NavBarItem_EI_Dokumente"
        Me.NavBarItem_EI_Dokumente.SmallImage = CType(resources.GetObject("NavBarItem_EI_Dokumente.SmallImage"), System.Drawing.Image)
        '
        'NavBarGroupPROF
        '
        Me.NavBarGroupPROF.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupPROF.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupPROF.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupPROF.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarGroupPROF.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupPROF.Appearance.Options.UseBackColor = True
        Me.NavBarGroupPROF.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupPROF.Appearance.Options.UseFont = True
        Me.NavBarGroupPROF.Appearance.Options.UseForeColor = True
        Me.NavBarGroupPROF.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.NavBarGroupPROF.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupPROF.Caption = "Alle Kunden"
        Me.NavBarGroupPROF.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupPROF.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_Prof_Wahl), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_Prof_Terminliste), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_Prof_Kunden)})
        Me.NavBarGroupPROF.Name = "NavBarGroupPROF"
        Me.NavBarGroupPROF.Visible = False
        '
        'NavBarItem_Prof_Wahl
        '
        Me.NavBarItem_Prof_Wahl.Caption = "Kundenwahl (F4)"
        Me.NavBarItem_Prof_Wahl.Name = "NavBarItem_Prof_Wahl"
        Me.NavBarItem_Prof_Wahl.SmallImage = My.Resources.Resources.group
        '
        'NavBarItem_Prof_Terminliste
        '
        Me.NavBarItem_Prof_Terminliste.Caption = "Finanztermine"
        Me.NavBarItem_Prof_Terminliste.Name = "NavBarItem_Prof_Terminliste"
        Me.NavBarItem_Prof_Terminliste.SmallImage = CType(resources.GetObject("NavBarItem_Prof_Terminliste.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_Prof_Kunden
        '
        Me.NavBarItem_Prof_Kunden.Caption = "Kundenliste (Dokument)"
        Me.NavBarItem_Prof_Kunden.Name = "NavBarItem_Prof_Kunden"
        Me.NavBarItem_Prof_Kunden.SmallImage = My.Resources.Resources.printer
        '
        'NavBarGroupVV
        '
        Me.NavBarGroupVV.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupVV.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupVV.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupVV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupVV.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupVV.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupVV.Appearance.Options.UseBackColor = True
        Me.NavBarGroupVV.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupVV.Appearance.Options.UseFont = True
        Me.NavBarGroupVV.Appearance.Options.UseForeColor = True
        Me.NavBarGroupVV.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupVV.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupVV.AppearanceBackground.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupVV.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupVV.AppearanceBackground.Options.UseFont = True
        Me.NavBarGroupVV.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupVV.AppearancePressed.Options.UseFont = True
        Me.NavBarGroupVV.Caption = "Vermögen Verbindlichkeiten"
        Me.NavBarGroupVV.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupVV.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_VV), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Verm), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Verb), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_WP), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItemLeer), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBar_VV_Diagramme), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_WP_AW), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Verwendung), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Assets), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Anlagediagramm), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Rendite), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Sicherheit), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_Laufzeit), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VV_HVE)})
        Me.NavBarGroupVV.Name = "NavBarGroupVV"
        Me.NavBarGroupVV.SmallImageIndex = 17
        '
        'NavBarItem_VV_VV
        '
        Me.NavBarItem_VV_VV.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_VV_VV.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarItem_VV_VV.Appearance.Options.UseFont = True
        Me.NavBarItem_VV_VV.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_VV.Caption = "Vermögen - Verbindlichk."
        Me.NavBarItem_VV_VV.Name = "NavBarItem_VV_VV"
        Me.NavBarItem_VV_VV.SmallImage = CType(resources.GetObject("NavBarItem_VV_VV.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_Verm
        '
        Me.NavBarItem_VV_Verm.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_VV_Verm.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarItem_VV_Verm.Appearance.Options.UseFont = True
        Me.NavBarItem_VV_Verm.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Verm.Caption = "Vermögen"
        Me.NavBarItem_VV_Verm.Name = "NavBarItem_VV_Verm"
        Me.NavBarItem_VV_Verm.SmallImage = CType(resources.GetObject("NavBarItem_VV_Verm.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_Verb
        '
        Me.NavBarItem_VV_Verb.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarItem_VV_Verb.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Verb.Caption = "Verbindlichkeiten"
        Me.NavBarItem_VV_Verb.Name = "NavBarItem_VV_Verb"
        Me.NavBarItem_VV_Verb.SmallImage = CType(resources.GetObject("NavBarItem_VV_Verb.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_VV_Verb.SmallImageIndex = 47
        '
        'NavBarItem_VV_WP
        '
        Me.NavBarItem_VV_WP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_VV_WP.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarItem_VV_WP.Appearance.Options.UseFont = True
        Me.NavBarItem_VV_WP.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_WP.Caption = "Wertpapiere"
        Me.NavBarItem_VV_WP.Name = "NavBarItem_VV_WP"
        Me.NavBarItem_VV_WP.SmallImage = My.Resources.Resources.certificate
        '
        'NavBarItemLeer
        '
        Me.NavBarItemLeer.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItemLeer.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.NavBarItemLeer.Appearance.Options.UseFont = True
        Me.NavBarItemLeer.Appearance.Options.UseForeColor = True
        Me.NavBarItemLeer.Caption = "-- Auswertungen --"
        Me.NavBarItemLeer.Name = "NavBarItemLeer"
        '
        'NavBar_VV_Diagramme
        '
        Me.NavBar_VV_Diagramme.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBar_VV_Diagramme.Appearance.Options.UseForeColor = True
        Me.NavBar_VV_Diagramme.Caption = "VermVerb-Diagramme"
        Me.NavBar_VV_Diagramme.Name = "NavBar_VV_Diagramme"
        Me.NavBar_VV_Diagramme.SmallImage = CType(resources.GetObject("NavBar_VV_Diagramme.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_WP_AW
        '
        Me.NavBarItem_VV_WP_AW.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_WP_AW.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_WP_AW.Caption = "Wertpapiere Auswertg"
        Me.NavBarItem_VV_WP_AW.Name = "NavBarItem_VV_WP_AW"
        '
        'NavBarItem_VV_Verwendung
        '
        Me.NavBarItem_VV_Verwendung.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Verwendung.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Verwendung.Caption = "Verwendungszweck"
        Me.NavBarItem_VV_Verwendung.Name = "NavBarItem_VV_Verwendung"
        Me.NavBarItem_VV_Verwendung.SmallImage = CType(resources.GetObject("NavBarItem_VV_Verwendung.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_VV_Verwendung.SmallImageIndex = 8
        '
        'NavBarItem_VV_Assets
        '
        Me.NavBarItem_VV_Assets.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Assets.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Assets.Caption = "Assetklassen"
        Me.NavBarItem_VV_Assets.Name = "NavBarItem_VV_Assets"
        Me.NavBarItem_VV_Assets.SmallImage = My.Resources.Resources.PieChartHS
        '
        'NavBarItem_VV_Anlagediagramm
        '
        Me.NavBarItem_VV_Anlagediagramm.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Anlagediagramm.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Anlagediagramm.Caption = "Anlagediagramm"
        Me.NavBarItem_VV_Anlagediagramm.Name = "NavBarItem_VV_Anlagediagramm"
        Me.NavBarItem_VV_Anlagediagramm.SmallImage = CType(resources.GetObject("NavBarItem_VV_Anlagediagramm.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_Rendite
        '
        Me.NavBarItem_VV_Rendite.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Rendite.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Rendite.Caption = "Rentabilität"
        Me.NavBarItem_VV_Rendite.Name = "NavBarItem_VV_Rendite"
        Me.NavBarItem_VV_Rendite.SmallImage = CType(resources.GetObject("NavBarItem_VV_Rendite.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_Sicherheit
        '
        Me.NavBarItem_VV_Sicherheit.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Sicherheit.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Sicherheit.Caption = "Risikoklassen"
        Me.NavBarItem_VV_Sicherheit.Name = "NavBarItem_VV_Sicherheit"
        Me.NavBarItem_VV_Sicherheit.SmallImage = CType(resources.GetObject("NavBarItem_VV_Sicherheit.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_Laufzeit
        '
        Me.NavBarItem_VV_Laufzeit.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_Laufzeit.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_Laufzeit.Caption = "Liquidität"
        Me.NavBarItem_VV_Laufzeit.Name = "NavBarItem_VV_Laufzeit"
        Me.NavBarItem_VV_Laufzeit.SmallImage = CType(resources.GetObject("NavBarItem_VV_Laufzeit.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VV_HVE
        '
        Me.NavBarItem_VV_HVE.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VV_HVE.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VV_HVE.Caption = "Vermögensentwicklung"
        Me.NavBarItem_VV_HVE.Name = "NavBarItem_VV_HVE"
        Me.NavBarItem_VV_HVE.SmallImage = My.Resources.Resources.vermentw
        '
        'NavBarGroupEA
        '
        Me.NavBarGroupEA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupEA.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupEA.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupEA.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupEA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupEA.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupEA.Appearance.Options.UseBackColor = True
        Me.NavBarGroupEA.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupEA.Appearance.Options.UseFont = True
        Me.NavBarGroupEA.Appearance.Options.UseForeColor = True
        Me.NavBarGroupEA.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupEA.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupEA.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupEA.Caption = "Einnahmen Ausgaben"
        Me.NavBarGroupEA.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Large
        Me.NavBarGroupEA.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupEA.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_EinAus), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_Freistellungsauftraege), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItemLeer), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_Diagramme), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_EinKapVerm), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_Jahresübersicht), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_Kontoumsaetze), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EA_chrono)})
        Me.NavBarGroupEA.LargeImageIndex = 2
        Me.NavBarGroupEA.Name = "NavBarGroupEA"
        Me.NavBarGroupEA.SelectedLinkIndex = 7
        Me.NavBarGroupEA.SmallImageIndex = 14
        '
        'NavBarItem_EA_EinAus
        '
        Me.NavBarItem_EA_EinAus.AppearancePressed.BackColor = System.Drawing.Color.Thistle
        Me.NavBarItem_EA_EinAus.AppearancePressed.Options.UseBackColor = True
        Me.NavBarItem_EA_EinAus.Caption = "Einnahmen - Ausgaben"
        Me.NavBarItem_EA_EinAus.LargeImage = CType(resources.GetObject("NavBarItem_EA_EinAus.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EA_EinAus.Name = "NavBarItem_EA_EinAus"
        Me.NavBarItem_EA_EinAus.SmallImage = CType(resources.GetObject("NavBarItem_EA_EinAus.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_EA_Freistellungsauftraege
        '
        Me.NavBarItem_EA_Freistellungsauftraege.Caption = "Freistellungsaufträge"
        Me.NavBarItem_EA_Freistellungsauftraege.LargeImage = CType(resources.GetObject("NavBarItem_EA_Freistellungsauftraege.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Freistellungsauftraege.Name = "NavBarItem_EA_Freistellungsauftraege"
        Me.NavBarItem_EA_Freistellungsauftraege.SmallImage = My.Resources.Resources.PropertiesHS
        '
        'NavBarItem_EA_Diagramme
        '
        Me.NavBarItem_EA_Diagramme.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_EA_Diagramme.Appearance.Options.UseForeColor = True
        Me.NavBarItem_EA_Diagramme.Caption = "Diagramme"
        Me.NavBarItem_EA_Diagramme.LargeImage = CType(resources.GetObject("NavBarItem_EA_Diagramme.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Diagramme.Name = "NavBarItem_EA_Diagramme"
        Me.NavBarItem_EA_Diagramme.SmallImage = CType(resources.GetObject("NavBarItem_EA_Diagramme.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Diagramme.SmallImageIndex = 24
        '
        'NavBarItem_EA_EinKapVerm
        '
        Me.NavBarItem_EA_EinKapVerm.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_EA_EinKapVerm.Appearance.Options.UseForeColor = True
        Me.NavBarItem_EA_EinKapVerm.Appearance.Options.UseTextOptions = True
        Me.NavBarItem_EA_EinKapVerm.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.NavBarItem_EA_EinKapVerm.Caption = "Einn. aus Kapitalvermögen Beanspruchung FStA"
        Me.NavBarItem_EA_EinKapVerm.LargeImage = CType(resources.GetObject("NavBarItem_EA_EinKapVerm.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EA_EinKapVerm.Name = "NavBarItem_EA_EinKapVerm"
        Me.NavBarItem_EA_EinKapVerm.SmallImage = CType(resources.GetObject("NavBarItem_EA_EinKapVerm.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_EA_Jahresübersicht
        '
        Me.NavBarItem_EA_Jahresübersicht.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_EA_Jahresübersicht.Appearance.Options.UseForeColor = True
        Me.NavBarItem_EA_Jahresübersicht.Caption = "Jahresübersicht"
        Me.NavBarItem_EA_Jahresübersicht.LargeImage = CType(resources.GetObject("NavBarItem_EA_Jahresübersicht.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Jahresübersicht.LargeImageIndex = 22
        Me.NavBarItem_EA_Jahresübersicht.Name = "NavBarItem_EA_Jahresübersicht"
        Me.NavBarItem_EA_Jahresübersicht.SmallImage = CType(resources.GetObject("NavBarItem_EA_Jahresübersicht.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Jahresübersicht.SmallImageIndex = 24
        '
        'NavBarItem_EA_Kontoumsaetze
        '
        Me.NavBarItem_EA_Kontoumsaetze.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_EA_Kontoumsaetze.Appearance.Options.UseForeColor = True
        Me.NavBarItem_EA_Kontoumsaetze.Caption = "Kontobewegungen"
        Me.NavBarItem_EA_Kontoumsaetze.LargeImageIndex = 35
        Me.NavBarItem_EA_Kontoumsaetze.Name = "NavBarItem_EA_Kontoumsaetze"
        Me.NavBarItem_EA_Kontoumsaetze.SmallImage = My.Resources.Resources.List_BulletsHS
        Me.NavBarItem_EA_Kontoumsaetze.SmallImageIndex = 35
        '
        'NavBarItem_EA_chrono
        '
        Me.NavBarItem_EA_chrono.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_EA_chrono.Appearance.Options.UseForeColor = True
        Me.NavBarItem_EA_chrono.Caption = "E/A chronologisch"
        Me.NavBarItem_EA_chrono.Name = "NavBarItem_EA_chrono"
        Me.NavBarItem_EA_chrono.SmallImage = My.Resources.Resources.List_BulletsHS
        '
        'NavBarGroupHH
        '
        Me.NavBarGroupHH.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupHH.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupHH.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupHH.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupHH.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupHH.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupHH.Appearance.Options.UseBackColor = True
        Me.NavBarGroupHH.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupHH.Appearance.Options.UseFont = True
        Me.NavBarGroupHH.Appearance.Options.UseForeColor = True
        Me.NavBarGroupHH.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupHH.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupHH.AppearanceBackground.BorderColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupHH.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupHH.AppearanceBackground.Options.UseBorderColor = True
        Me.NavBarGroupHH.Caption = "Haushaltsbuch"
        Me.NavBarGroupHH.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Small
        Me.NavBarGroupHH.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupHH.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_HH_EA), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItemLeer), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_HH_Diagramme), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_HH_Auswertung), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_HH_AusgFilter)})
        Me.NavBarGroupHH.LargeImageIndex = 12
        Me.NavBarGroupHH.Name = "NavBarGroupHH"
        Me.NavBarGroupHH.SmallImageIndex = 29
        '
        'NavBarItem_HH_EA
        '
        Me.NavBarItem_HH_EA.Caption = "variable Ausgaben/Einn."
        Me.NavBarItem_HH_EA.LargeImage = CType(resources.GetObject("NavBarItem_HH_EA.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_HH_EA.LargeImageIndex = 14
        Me.NavBarItem_HH_EA.Name = "NavBarItem_HH_EA"
        Me.NavBarItem_HH_EA.SmallImage = CType(resources.GetObject("NavBarItem_HH_EA.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_HH_EA.SmallImageIndex = 14
        '
        'NavBarItem_HH_Diagramme
        '
        Me.NavBarItem_HH_Diagramme.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_HH_Diagramme.Appearance.Options.UseForeColor = True
        Me.NavBarItem_HH_Diagramme.Caption = "Diagramme"
        Me.NavBarItem_HH_Diagramme.LargeImage = CType(resources.GetObject("NavBarItem_HH_Diagramme.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_HH_Diagramme.Name = "NavBarItem_HH_Diagramme"
        Me.NavBarItem_HH_Diagramme.SmallImage = CType(resources.GetObject("NavBarItem_HH_Diagramme.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_HH_Auswertung
        '
        Me.NavBarItem_HH_Auswertung.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_HH_Auswertung.Appearance.Options.UseForeColor = True
        Me.NavBarItem_HH_Auswertung.Caption = "Auswertung"
        Me.NavBarItem_HH_Auswertung.LargeImage = CType(resources.GetObject("NavBarItem_HH_Auswertung.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_HH_Auswertung.LargeImageIndex = 25
        Me.NavBarItem_HH_Auswertung.Name = "NavBarItem_HH_Auswertung"
        Me.NavBarItem_HH_Auswertung.SmallImage = CType(resources.GetObject("NavBarItem_HH_Auswertung.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_HH_Auswertung.SmallImageIndex = 25
        '
        'NavBarItem_HH_AusgFilter
        '
        Me.NavBarItem_HH_AusgFilter.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_HH_AusgFilter.Appearance.Options.UseForeColor = True
        Me.NavBarItem_HH_AusgFilter.Caption = "Ausgabenfilter"
        Me.NavBarItem_HH_AusgFilter.LargeImage = CType(resources.GetObject("NavBarItem_HH_AusgFilter.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_HH_AusgFilter.Name = "NavBarItem_HH_AusgFilter"
        Me.NavBarItem_HH_AusgFilter.SmallImage = My.Resources.Resources.Filter2HS
        Me.NavBarItem_HH_AusgFilter.SmallImageIndex = 41
        '
        'NavBarGroupVT
        '
        Me.NavBarGroupVT.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupVT.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupVT.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupVT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupVT.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupVT.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupVT.Appearance.Options.UseBackColor = True
        Me.NavBarGroupVT.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupVT.Appearance.Options.UseFont = True
        Me.NavBarGroupVT.Appearance.Options.UseForeColor = True
        Me.NavBarGroupVT.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupVT.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupVT.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupVT.Caption = "Verträge"
        Me.NavBarGroupVT.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupVT.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VT_Versicherungen), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VT_Verträge), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_VT_VPartner)})
        Me.NavBarGroupVT.Name = "NavBarGroupVT"
        Me.NavBarGroupVT.SmallImageIndex = 31
        '
        'NavBarItem_VT_Versicherungen
        '
        Me.NavBarItem_VT_Versicherungen.Caption = "Versicherungsverträge"
        Me.NavBarItem_VT_Versicherungen.Name = "NavBarItem_VT_Versicherungen"
        Me.NavBarItem_VT_Versicherungen.SmallImage = CType(resources.GetObject("NavBarItem_VT_Versicherungen.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_VT_Verträge
        '
        Me.NavBarItem_VT_Verträge.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VT_Verträge.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VT_Verträge.Caption = "Alle Verträge"
        Me.NavBarItem_VT_Verträge.LargeImage = CType(resources.GetObject("NavBarItem_VT_Verträge.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_VT_Verträge.LargeImageIndex = 33
        Me.NavBarItem_VT_Verträge.Name = "NavBarItem_VT_Verträge"
        Me.NavBarItem_VT_Verträge.SmallImage = CType(resources.GetObject("NavBarItem_VT_Verträge.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_VT_Verträge.SmallImageIndex = 31
        '
        'NavBarItem_VT_VPartner
        '
        Me.NavBarItem_VT_VPartner.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_VT_VPartner.Appearance.Options.UseForeColor = True
        Me.NavBarItem_VT_VPartner.Caption = "Vertragspartner"
        Me.NavBarItem_VT_VPartner.LargeImageIndex = 50
        Me.NavBarItem_VT_VPartner.Name = "NavBarItem_VT_VPartner"
        Me.NavBarItem_VT_VPartner.SmallImage = My.Resources.Resources.group
        Me.NavBarItem_VT_VPartner.SmallImageIndex = 50
        '
        'NavBarGroupTT
        '
        Me.NavBarGroupTT.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupTT.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupTT.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupTT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupTT.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupTT.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupTT.Appearance.Options.UseBackColor = True
        Me.NavBarGroupTT.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupTT.Appearance.Options.UseFont = True
        Me.NavBarGroupTT.Appearance.Options.UseForeColor = True
        Me.NavBarGroupTT.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupTT.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupTT.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupTT.Caption = "Termine"
        Me.NavBarGroupTT.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupTT.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_TT_Termine)})
        Me.NavBarGroupTT.Name = "NavBarGroupTT"
        Me.NavBarGroupTT.SmallImageIndex = 38
        '
        'NavBarItem_TT_Termine
        '
        Me.NavBarItem_TT_Termine.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_TT_Termine.Appearance.Options.UseForeColor = True
        Me.NavBarItem_TT_Termine.Caption = "Finanztermine"
        Me.NavBarItem_TT_Termine.LargeImage = CType(resources.GetObject("NavBarItem_TT_Termine.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_TT_Termine.Name = "NavBarItem_TT_Termine"
        Me.NavBarItem_TT_Termine.SmallImage = CType(resources.GetObject("NavBarItem_TT_Termine.SmallImage"), System.Drawing.Image)
        '
        'NavBarGroupAY
        '
        Me.NavBarGroupAY.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupAY.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupAY.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupAY.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupAY.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupAY.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupAY.Appearance.Options.UseBackColor = True
        Me.NavBarGroupAY.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupAY.Appearance.Options.UseFont = True
        Me.NavBarGroupAY.Appearance.Options.UseForeColor = True
        Me.NavBarGroupAY.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupAY.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupAY.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupAY.Caption = "Ziele, Analyse, Strategie"
        Me.NavBarGroupAY.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupAY.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_AY_ZI), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_AY_Analyse), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_AY_Analyse_Strategie)})
        Me.NavBarGroupAY.Name = "NavBarGroupAY"
        Me.NavBarGroupAY.Visible = False
        '
        'NavBarItem_AY_ZI
        '
        Me.NavBarItem_AY_ZI.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarItem_AY_ZI.Appearance.Options.UseForeColor = True
        Me.NavBarItem_AY_ZI.Appearance.Options.UseTextOptions = True
        Me.NavBarItem_AY_ZI.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.NavBarItem_AY_ZI.Caption = "Ziele, Risikobereitschaft"
        Me.NavBarItem_AY_ZI.Name = "NavBarItem_AY_ZI"
        Me.NavBarItem_AY_ZI.SmallImage = My.Resources.Resources.arrowup
        '
        'NavBarItem_AY_Analyse
        '
        Me.NavBarItem_AY_Analyse.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_AY_Analyse.Appearance.Options.UseFont = True
        Me.NavBarItem_AY_Analyse.Caption = "autom. Analyse"
        Me.NavBarItem_AY_Analyse.LargeImage = CType(resources.GetObject("NavBarItem_AY_Analyse.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_AY_Analyse.Name = "NavBarItem_AY_Analyse"
        Me.NavBarItem_AY_Analyse.SmallImage = CType(resources.GetObject("NavBarItem_AY_Analyse.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_AY_Analyse_Strategie
        '
        Me.NavBarItem_AY_Analyse_Strategie.Caption = "man. Analyse, Strategie"
        Me.NavBarItem_AY_Analyse_Strategie.Name = "NavBarItem_AY_Analyse_Strategie"
        '
        'NavBarGroupDE
        '
        Me.NavBarGroupDE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupDE.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NavBarGroupDE.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupDE.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupDE.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.NavBarGroupDE.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupDE.Appearance.Options.UseBackColor = True
        Me.NavBarGroupDE.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupDE.Appearance.Options.UseFont = True
        Me.NavBarGroupDE.Appearance.Options.UseForeColor = True
        Me.NavBarGroupDE.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.NavBarGroupDE.AppearanceBackground.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.NavBarGroupDE.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupDE.Caption = "Drucken  Exportieren"
        Me.NavBarGroupDE.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupDE.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_DE_ReportAuswahl)})
        Me.NavBarGroupDE.Name = "NavBarGroupDE"
        Me.NavBarGroupDE.SmallImageIndex = 37
        '
        'NavBarItem_DE_ReportAuswahl
        '
        Me.NavBarItem_DE_ReportAuswahl.Caption = "Gesamtdokument erstellen"
        Me.NavBarItem_DE_ReportAuswahl.LargeImage = CType(resources.GetObject("NavBarItem_DE_ReportAuswahl.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_DE_ReportAuswahl.LargeImageIndex = 37
        Me.NavBarItem_DE_ReportAuswahl.Name = "NavBarItem_DE_ReportAuswahl"
        Me.NavBarItem_DE_ReportAuswahl.SmallImage = CType(resources.GetObject("NavBarItem_DE_ReportAuswahl.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_DE_ReportAuswahl.SmallImageIndex = 37
        '
        'NavBarGroupEI
        '
        Me.NavBarGroupEI.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.NavBarGroupEI.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.NavBarGroupEI.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarGroupEI.Appearance.ForeColor = System.Drawing.Color.Black
        Me.NavBarGroupEI.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.NavBarGroupEI.Appearance.Options.UseBackColor = True
        Me.NavBarGroupEI.Appearance.Options.UseBorderColor = True
        Me.NavBarGroupEI.Appearance.Options.UseFont = True
        Me.NavBarGroupEI.Appearance.Options.UseForeColor = True
        Me.NavBarGroupEI.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.NavBarGroupEI.AppearanceBackground.Options.UseBackColor = True
        Me.NavBarGroupEI.Caption = "Einstellungen"
        Me.NavBarGroupEI.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Small
        Me.NavBarGroupEI.GroupClientHeight = 60
        Me.NavBarGroupEI.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroupEI.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EI_ProgEinst), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem_EI_Wertpapiere), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItemWaehrungen)})
        Me.NavBarGroupEI.Name = "NavBarGroupEI"
        Me.NavBarGroupEI.SmallImageIndex = 10
        '
        'NavBarItem_EI_ProgEinst
        '
        Me.NavBarItem_EI_ProgEinst.Caption = "Programmeinstellungen"
        Me.NavBarItem_EI_ProgEinst.LargeImageIndex = 10
        Me.NavBarItem_EI_ProgEinst.Name = "NavBarItem_EI_ProgEinst"
        Me.NavBarItem_EI_ProgEinst.SmallImage = CType(resources.GetObject("NavBarItem_EI_ProgEinst.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_EI_ProgEinst.SmallImageIndex = 10
        '
        'NavBarItem_EI_Wertpapiere
        '
        Me.NavBarItem_EI_Wertpapiere.Caption = "Wertpapiere"
        Me.NavBarItem_EI_Wertpapiere.LargeImage = My.Resources.Resources.PropertiesHS
        Me.NavBarItem_EI_Wertpapiere.Name = "NavBarItem_EI_Wertpapiere"
        Me.NavBarItem_EI_Wertpapiere.SmallImage = My.Resources.Resources.PropertiesHS
        '
        'NavBarItemWaehrungen
        '
        Me.NavBarItemWaehrungen.Caption = "Währungen"
        Me.NavBarItemWaehrungen.LargeImage = My.Resources.Resources.money_dollar
        Me.NavBarItemWaehrungen.Name = "NavBarItemWaehrungen"
        Me.NavBarItemWaehrungen.SmallImage = My.Resources.Resources.money_dollar
        '
        'NavBarItem_HH_SparIdeen
        '
        Me.NavBarItem_HH_SparIdeen.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_HH_SparIdeen.Appearance.Options.UseFont = True
        Me.NavBarItem_HH_SparIdeen.Caption = "Sparideen"
        Me.NavBarItem_HH_SparIdeen.LargeImage = CType(resources.GetObject("NavBarItem_HH_SparIdeen.LargeImage"), System.Drawing.Image)
        Me.NavBarItem_HH_SparIdeen.Name = "NavBarItem_HH_SparIdeen"
        Me.NavBarItem_HH_SparIdeen.SmallImageIndex = 12
        Me.NavBarItem_HH_SparIdeen.Visible = False
        '
        'NavBarItem_EA_Einkommensentwicklung
        '
        Me.NavBarItem_EA_Einkommensentwicklung.Caption = "Einkommensentwicklung"
        Me.NavBarItem_EA_Einkommensentwicklung.Name = "NavBarItem_EA_Einkommensentwicklung"
        Me.NavBarItem_EA_Einkommensentwicklung.SmallImage = CType(resources.GetObject("NavBarItem_EA_Einkommensentwicklung.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_EA_Einkommensentwicklung.Visible = False
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Caption = "asdf"
        Me.NavBarItem3.Name = "NavBarItem3"
        Me.NavBarItem3.SmallImage = CType(resources.GetObject("NavBarItem3.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem_EI_VersAng
        '
        Me.NavBarItem_EI_VersAng.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_EI_VersAng.Appearance.Options.UseFont = True
        Me.NavBarItem_EI_VersAng.Caption = "Versicherungsangebote"
        Me.NavBarItem_EI_VersAng.LargeImage = My.Resources.Resources.shield
        Me.NavBarItem_EI_VersAng.Name = "NavBarItem_EI_VersAng"
        Me.NavBarItem_EI_VersAng.SmallImage = CType(resources.GetObject("NavBarItem_EI_VersAng.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_EI_VersAng.Visible = False
        '
        'NavBarItem_VV_Entwicklung
        '
        Me.NavBarItem_VV_Entwicklung.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_VV_Entwicklung.Appearance.Options.UseFont = True
        Me.NavBarItem_VV_Entwicklung.Caption = "Vermögensentwicklung"
        Me.NavBarItem_VV_Entwicklung.Name = "NavBarItem_VV_Entwicklung"
        Me.NavBarItem_VV_Entwicklung.SmallImage = CType(resources.GetObject("NavBarItem_VV_Entwicklung.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_VV_Entwicklung.Visible = False
        '
        'NavBarItem4
        '
        Me.NavBarItem4.Caption = "NavBarItem4"
        Me.NavBarItem4.Name = "NavBarItem4"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel6.Controls.Add(Me.PictureBoxLI)
        Me.Panel6.Controls.Add(Me.PictureBoxRE)
        Me.Panel6.Controls.Add(Me.Label_Auswahl_Menue)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(180, 40)
        Me.Panel6.TabIndex = 11
        '
        'PictureBoxLI
        '
        Me.PictureBoxLI.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxLI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxLI.Image = CType(resources.GetObject("PictureBoxLI.Image"), System.Drawing.Image)
        Me.PictureBoxLI.Location = New System.Drawing.Point(3, 5)
        Me.PictureBoxLI.Name = "PictureBoxLI"
        Me.PictureBoxLI.Size = New System.Drawing.Size(10, 10)
        Me.PictureBoxLI.TabIndex = 42
        Me.PictureBoxLI.TabStop = False
        Me.PictureBoxLI.Visible = False
        '
        'PictureBoxRE
        '
        Me.PictureBoxRE.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxRE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxRE.Image = CType(resources.GetObject("PictureBoxRE.Image"), System.Drawing.Image)
        Me.PictureBoxRE.Location = New System.Drawing.Point(3, 5)
        Me.PictureBoxRE.Name = "PictureBoxRE"
        Me.PictureBoxRE.Size = New System.Drawing.Size(10, 10)
        Me.PictureBoxRE.TabIndex = 41
        Me.PictureBoxRE.TabStop = False
        Me.PictureBoxRE.Visible = False
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "NavBarItem5"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem5.SmallImage = CType(resources.GetObject("NavBarItem5.SmallImage"), System.Drawing.Image)
        '
        'ToolTipController1
        '
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'NavBarItem_VV_Diagramme
        '
        Me.NavBarItem_VV_Diagramme.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem_VV_Diagramme.Appearance.Options.UseFont = True
        Me.NavBarItem_VV_Diagramme.Caption = "Diagramme"
        Me.NavBarItem_VV_Diagramme.Name = "NavBarItem_VV_Diagramme"
        Me.NavBarItem_VV_Diagramme.SmallImage = CType(resources.GetObject("NavBarItem_VV_Diagramme.SmallImage"), System.Drawing.Image)
        Me.NavBarItem_VV_Diagramme.SmallImageIndex = 24
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Blue"
        Me.DefaultLookAndFeel1.LookAndFeel.UseWindowsXPTheme = True
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem6.Appearance.Options.UseFont = True
        Me.NavBarItem6.Caption = "Dokument erstellen"
        Me.NavBarItem6.LargeImage = CType(resources.GetObject("NavBarItem6.LargeImage"), System.Drawing.Image)
        Me.NavBarItem6.LargeImageIndex = 37
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem6.SmallImageIndex = 37
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarItem1.Appearance.Options.UseFont = True
        Me.NavBarItem1.Caption = "Verwendungszweck"
        Me.NavBarItem1.Name = "NavBarItem1"
        Me.NavBarItem1.SmallImage = CType(resources.GetObject("NavBarItem1.SmallImage"), System.Drawing.Image)
        Me.NavBarItem1.SmallImageIndex = 8
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 706)
        Me.Controls.Add(Me.PanelF)
        Me.Controls.Add(Me.Panel_NavControl)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel_blau2)
        Me.Controls.Add(Me.Panel_blau1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1028, 499)
        Me.Name = "Form_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELRADOR - Vermögensbilanz "
        Me.ToolTipController1.SetToolTipIconType(Me, DevExpress.Utils.ToolTipIconType.Hand)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel_NavControl.ResumeLayout(False)
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
